' Edits one document stored as a header row in factor_forosh1 and line rows in factor_forosh2,
' found by code_f_f within the salmali value codesalmali, through the shared connection
' Form_voroda.con. Key handlers limit fields to digits and reformat amounts with thousands
' separators. A chain of TextChanged handlers puts TextBox4 minus TextBox10 into TextBox11, and
' then puts a TextBox23 percentage of that into TextBox24. factor_forosh1_show and db_show load
' the header and the lines only when TextBox1 equals TextBox27, and db_show also renumbers the
' stored r column and totals the lines into TextBox5 and TextBox4. ne() and FormClosing both
' refuse to leave a document that has a number and grid rows while TextBox9 is blank.
Imports System.Data.SqlClient
Partial Public Class Form_factor_forosh_a
    Inherits System.Windows.Forms.Form

    Dim con As SqlConnection
    ''' <summary>
    ''' Both are set to -1 whenever ne() clears the form for a new entry.
    ''' </summary>
    Dim j, k As Integer

    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox


    ''' <summary>
    ''' Accepts only digits and backspace. When the whole text is selected and a digit is typed, the
    ''' box is emptied first, so the digit starts a new number.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If (Trim(TextBox1.SelectedText) = Trim(TextBox1.Text) And (IsNumeric(e.KeyChar))) Then
            TextBox1.Clear()
        End If
        If (Not (IsNumeric(e.KeyChar)) And Not e.KeyChar = Chr(8)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub


    ''' <summary>
    ''' Shared digit-and-backspace filter for TextBox7, TextBox6 and TextBox21; any other key is
    ''' swallowed by turning KeyChar into ChrW(0).
    ''' </summary>
    Private Sub TextBox1_KeyPress_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox6.KeyPress, TextBox21.KeyPress

        If (Not (IsNumeric(e.KeyChar)) And Not e.KeyChar = Chr(8)) Then
            e.KeyChar = ChrW(0)
        End If
    End Sub


    ''' <summary>
    ''' Masks the digits as ####/##/## on every edit, so typing 14020105 gives 1402/01/05. Assigning
    ''' Text raises TextChanged again, but the second pass yields the same string and the formatting
    ''' settles. The caret is moved to the end because the assignment resets it.
    ''' </summary>
    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub



    ''' <summary>
    ''' Filter for TextBox10 and TextBox24 that also lets the point and the comma through, because
    ''' these boxes hold separator-formatted amounts.
    ''' </summary>
    Private Sub TextBox10_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress, TextBox24.KeyPress

        If (Not (IsNumeric(e.KeyChar)) And Not e.KeyChar = "." And Not e.KeyChar = Chr(8) And Not e.KeyChar = ",") Then
            e.KeyChar = ChrW(0)
        End If
    End Sub


    ''' <summary>
    ''' Reformats the amount with thousands separators, then writes TextBox4 minus this amount into
    ''' TextBox11, which fires TextBox11_TextChanged. Example: with TextBox4 = 1500000, typing
    ''' 250000 shows 250,000 here and 1,250,000 in TextBox11. The pattern has no decimal places, so
    ''' a fraction is rounded away, and a value of zero formats to an empty string.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,###,###")
        TextBox10.SelectionStart = Len(TextBox10.Text)
        TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
    End Sub


    ''' <summary>
    ''' Keeps TextBox12 between 0 and 100. A lone "." becomes "0." so that it parses, and any value
    ''' above 100, such as 100.5, empties the box.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        TextBox12.SelectionStart = Len(TextBox12.Text)
        If TextBox12.Text = "." Then
            TextBox12.Text = "0."
            TextBox12.SelectionStart = Len(TextBox12.Text)
        End If
        If Val(TextBox12.Text) > 100 Then
            TextBox12.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Commas are stripped before Val so that an already formatted value parses again; without
    ''' that, Val("1,200,000") would give 1.
    ''' </summary>
    Private Sub TextBox20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox20.TextChanged
        TextBox20.Text = Format(Val(Replace(TextBox20.Text, ",", "")), "###,###,###,###,###,###")
        TextBox20.SelectionStart = Len(TextBox20.Text)
    End Sub

    ''' <summary>
    ''' Same separator formatting as TextBox20.
    ''' </summary>
    Private Sub TextBox18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox18.TextChanged
        TextBox18.Text = Format(Val(Replace(TextBox18.Text, ",", "")), "###,###,###,###,###,###")
        TextBox18.SelectionStart = Len(TextBox18.Text)
    End Sub

    ''' <summary>
    ''' Reformats the difference that TextBox10_TextChanged wrote here and empties it when TextBox4
    ''' is blank. When TextBox23 is positive, it also sets TextBox24 to that percentage of the
    ''' difference.
    ''' </summary>
    Private Sub TextBox11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###")
        TextBox11.SelectionStart = Len(TextBox11.Text)
        If Trim(TextBox4.Text) = "" Then
            TextBox11.Clear()
        End If

        ' Example: 1,250,000 with TextBox23 = 9 gives 112500. Math.Round on a Double rounds halves
        ' to the nearest even number, so 12.5 becomes 12.
        If Val(TextBox23.Text) > 0 Then
            TextBox24.Text = Math.Round(Val(Replace(TextBox11.Text, ",", "")) * Val(TextBox23.Text) / 100)
        End If
    End Sub


    ''' <summary>
    ''' F1 opens Form_list_hasab_kola modally. Enter or Down moves on to TextBox7 and calls sabt1
    ''' only when TextBox8 holds a name; otherwise the code is cleared after the error message.
    ''' </summary>
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            Form_list_hasab_kola.ShowDialog()
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            If Trim(TextBox8.Text) <> "" Then
                ActiveControl = TextBox7
                TextBox7.SelectAll()
                Call sabt1()
            Else
                Pmsgbox.ShowMessage(1, "کد کل موجود نمی باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox6.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up returns to CheckBox1 and Right returns to TextBox6. Enter or Down needs both TextBox8 and
    ''' TextBox7 filled; it then moves to TextBox17 and calls sabt1, and otherwise clears TextBox7
    ''' and shows an error. F1 opens Form_code_moein_302_a modally.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then
            ActiveControl = CheckBox1
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            If Trim(TextBox8.Text) <> "" And Trim(TextBox7.Text) <> "" Then
                ActiveControl = TextBox17
                TextBox17.SelectAll()
                Call sabt1()
            Else
                TextBox7.Text = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
        If e.KeyCode = Windows.Forms.Keys.F1 Then
            Form_code_moein_302_a.ShowDialog()
        End If
        If e.KeyCode = Windows.Forms.Keys.Right Then
            ActiveControl = TextBox6
            TextBox6.SelectAll()
        End If


    End Sub

    ''' <summary>
    ''' Navigation keys for the number field. Enter moves to TextBox2, End shows the highest stored
    ''' number, Home shows the lowest, and PageUp and PageDown call min() and max().
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If
        If e.KeyCode = Windows.Forms.Keys.End Then
            ' max_code returns the next free number, so subtracting 1 gives the highest existing
            ' one, or 0 when there are no rows.
            TextBox1.Text = max_code() - 1
        End If
        If e.KeyCode = Windows.Forms.Keys.Home Then
            TextBox1.Text = min_code()
        End If
        If e.KeyCode = Windows.Forms.Keys.PageUp Then
            Call min()
        End If
        If e.KeyCode = Windows.Forms.Keys.PageDown Then
            Call max()
        End If

    End Sub

    ''' <summary>
    ''' Returns one more than the largest code_f_f for codesalmali, which is the next free number,
    ''' or 1 when there are none. MAX yields exactly one row, holding NULL when nothing matches, so
    ''' Rows(0) is present in every case.
    ''' </summary>
    Private Function max_code() As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT max(code_f_f) as [max] FROM  factor_forosh1 " & " where salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh1")
        If Not (IsDBNull(ds.Tables("factor_forosh1").Rows(0).Item(0))) Then
            max_code = ds.Tables("factor_forosh1").Rows(0).Item(0) + 1
        Else
            max_code = 1
        End If
        ds = Nothing

    End Function
    ''' <summary>
    ''' Returns the smallest code_f_f for codesalmali, or 1 when MIN yields NULL because no rows
    ''' match.
    ''' </summary>
    Private Function min_code() As Integer
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT min(code_f_f) as [min] FROM  factor_forosh1 " & " where salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh1")
        If Not (IsDBNull(ds.Tables("factor_forosh1").Rows(0).Item(0))) Then
            min_code = CType(ds.Tables("factor_forosh1").Rows(0).Item(0), Integer)

        Else
            min_code = 1
        End If
        ds = Nothing
    End Function
    ''' <summary>
    ''' Starts a new entry only if TextBox9 is filled, TextBox1 is blank or the grid has no rows.
    ''' Otherwise it shows the not-registered message for the current number and leaves every field
    ''' as it is.
    ''' </summary>
    Private Sub ne()
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            TextBox2.Text = RTrim(Form_main.data1)
            ActiveControl = TextBox2
            TextBox1.Clear()
            TextBox28.Clear()
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            TextBox17.Clear()
            TextBox18.Clear()
            TextBox20.Clear()
            TextBox26.Clear()
            TextBox21.Clear()
            TextBox23.Clear()
            TextBox22.Clear()
            TextBox24.Clear()

            CheckBox1.Checked = False
            DataGridView1.DataSource = Nothing
            TextBox21.BackColor = Color.White
            TextBox23.BackColor = Color.White
            TextBox26.BackColor = Color.White

            k = -1
            j = -1
            ' New entries start with code 105, and the name for that code is looked up into
            ' TextBox8 below.
            TextBox6.Text = "105"
            TextBox2.SelectAll()
            Try
                ' With no TextBox7 code, the name comes from hasab_kol and accepts rows of the
                ' current salmali or id 1. With a TextBox7 code, it comes from hasab_moein for the
                ' code pair. Both codes pass through Val, so a number is what goes into the SQL
                ' text.
                If Val(TextBox7.Text) = 0 Then
                    TextBox8.Text = Trim(objDbfunctions.FunQry("SELECT name FROM hasab_kol where code=" & Val(TextBox6.Text) & "   and (salmali='" & codesalmali & "' or id=1 )", ClsFunction.DataType.String).ToString)
                Else
                    TextBox8.Text = Trim(objDbfunctions.FunQry(" SELECT name2 FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=" & Val(TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.String).ToString)
                End If
            Catch ex As Exception
                ' If the lookup fails in any way, the name stays blank, and a blank TextBox8 makes
                ' Enter in TextBox6_KeyDown show an error.
                TextBox8.Text = ""
            End Try
        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' Runs on both paths, so focus returns to TextBox2 even when the reset is refused.
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Uses the same test as ne(): a document with a number and grid rows but a blank TextBox9
    ''' shows the message and cancels the close.
    ''' </summary>
    Private Sub Form_factor_forosh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If


    End Sub
    ''' <summary>
    ''' Sets the alternating row colour. If no number is loaded when the form appears, it resets the
    ''' form through ne().
    ''' </summary>
    Private Sub Form20_f_forosh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Dim STY As New DataGridViewCellStyle()
        STY.Alignment = DataGridViewContentAlignment.BottomRight

        Dim DataGridViewCellStyle6 As New DataGridViewCellStyle
        DataGridViewCellStyle6.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6

        Dim DataGridViewCellStyle1 As New DataGridViewCellStyle
        DataGridViewCellStyle1.Format = "c"
        DataGridViewCellStyle1.Alignment = DataGridViewContentAlignment.MiddleRight



        If Trim(TextBox1.Text) = "" Then
            ne()
        End If

    End Sub
    ''' <summary>
    ''' Deletes the line rows of the current number whose mablag_k, code_a or code_k is zero or
    ''' NULL. It then deletes the header if no line with that number is left in the salmali. The
    ''' lines are deleted first so that the second statement sees the purge.
    ''' </summary>
    Private Sub del_k()
        Dim cm As New SqlCommand
        cm.Connection = Form_voroda.con
        cm.CommandText = " delete from  factor_forosh2 " & " where code_f_f=" & Val(TextBox1.Text) & " and " & _
         " ((  mablag_k=0 or mablag_k is null) or ((code_a=0 or code_a is null) " & _
         " or (code_k=0 or code_k is null) ) )  and salmali=@salmali   "
        cm.Parameters.AddWithValue("@salmali", codesalmali)
        cm.CommandType = CommandType.Text
        cm.ExecuteNonQuery()
        ' Reuses the @salmali parameter already in cm.Parameters. SqlClient lets a named parameter
        ' appear more than once in one statement.
        cm.CommandText = " delete from  factor_forosh1 where code_f_f=" & Val(TextBox1.Text) & " and code_f_f not in (select code_f_f from factor_forosh2 where   salmali=@salmali) " & "and salmali=@salmali "
        cm.CommandType = CommandType.Text
        cm.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Clearing the number makes the Shown handler call ne() if this same form instance is shown
    ''' again.
    ''' </summary>
    Private Sub Form20_f_forosh_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TextBox1.Text = ""

    End Sub


    ''' <summary>
    ''' Loads the header of the number in TextBox1 into the fields, but only when TextBox1 equals
    ''' TextBox27. Columns are read by their position in SELECT *, so a change in the table's column
    ''' order would shift every field. When no header exists, the fields go back to new-entry
    ''' defaults while TextBox1 keeps the typed number.
    ''' </summary>
    Private Sub factor_forosh1_show()
        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then Exit Sub
        Dim da As New SqlDataAdapter

        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  factor_forosh1 where code_f_f=@code_f_f and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "factor_forosh1")
        If (ds.Tables("factor_forosh1").Rows.Count > 0) Then
            TextBox7.Clear()
            TextBox6.Clear()
            CheckBox1.Checked = ds.Tables("factor_forosh1").Rows(0).Item(3)
            TextBox2.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(2).ToString)
            TextBox6.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(4).ToString)
            TextBox7.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(5).ToString)
            TextBox5.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(7).ToString)
            ' TextBox4 is filled before TextBox10 so that TextBox10_TextChanged computes TextBox11
            ' from this header's total. TextBox24 is set after both, so its stored value replaces
            ' anything that chain computed.
            TextBox4.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(8).ToString)
            TextBox17.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(6).ToString)
            TextBox12.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(9).ToString)
            TextBox9.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(11).ToString)
            TextBox10.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(10).ToString)
            TextBox21.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(14).ToString)
            TextBox24.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(16).ToString)
            TextBox23.Text = Trim(ds.Tables("factor_forosh1").Rows(0).Item(15).ToString)

        Else
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.SelectionStart = Len(TextBox2.Text)

            TextBox6.Text = "105"
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBox12.Clear()
            TextBox17.Clear()
            TextBox18.Clear()
            TextBox20.Clear()
            TextBox21.Clear()
            TextBox23.Clear()
            TextBox24.Clear()

            CheckBox1.Checked = False
            DataGridView1.DataSource = Nothing
        End If
        ds = Nothing

    End Sub


    ''' <summary>
    ''' Reloads the lines for TextBox1 and renumbers their r values to 1..n in the database. It then
    ''' rebinds the grid to the renumbered rows and totals tadad and mablag_k into TextBox5 and
    ''' TextBox4.
    ''' </summary>
    Sub db_show()

        Try
            ' Commits any cell still being edited. A failure here is ignored so that the reload
            ' still runs.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        If Trim(TextBox1.Text) <> Trim(TextBox27.Text) Then Exit Sub
        DataGridView1.DataSource = Nothing

        Dim da As New SqlDataAdapter

        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text

        da.Fill(ds, "factor_kh22")
        DataGridView1.AutoGenerateColumns = False
        Dim dv11 As New DataView(ds.Tables("factor_kh22"))
        dv11.Sort = "r"
        DataGridView1.DataSource = dv11
        ' Column 0 must be bound to r at this point because the renumbering loop reads the old r
        ' values from Cells(0).
        DataGridView1.Columns(0).DataPropertyName = "r"
        If DataGridView1.Rows.Count > 0 Then
            ' Rows are visited in r order, and each update matches the row's old r value, so row i
            ' gets i + 1. Each update sets one row to the negative of its new number, so a
            ' renumbered row is never matched again and rows that share an r value get separate
            ' numbers. The signs are turned back after the loop.
            For i = 0 To DataGridView1.Rows.Count - 1
                Dim cm As New SqlCommand
                cm.Connection = Form_voroda.con
                ' The old r goes through Val into the SQL text. Example: old values 3, 3, 7 become
                ' -1, -2, -3, because the second update for 3 can no longer match the row already
                ' set to -1; the final flip then makes them 1, 2, 3.
                cm.CommandText = " update top (1) factor_forosh2 set r=@r " & " where code_f_f=@code_f_f and salmali=@salmali" & " and r=" & Val(DataGridView1.Rows(i).Cells(0).Value.ToString)
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@r", -(i + 1))
                cm.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
                cm.Parameters.AddWithValue("@salmali", codesalmali)

                cm.ExecuteNonQuery()
            Next
            Dim cm2 As New SqlCommand
            cm2.Connection = Form_voroda.con
            cm2.CommandText = " update factor_forosh2 set r=-r where code_f_f=@code_f_f and salmali=@salmali and r<0"
            cm2.CommandType = CommandType.Text
            cm2.Parameters.AddWithValue("@code_f_f", TextBox1.Text)
            cm2.Parameters.AddWithValue("@salmali", codesalmali)
            cm2.ExecuteNonQuery()
        End If

        ' The renumbered rows are read into a second table of the same DataSet and bound with
        ' columns mapped by name, because the first table still holds the old r values.
        da.SelectCommand.CommandText = "SELECT * FROM  factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_forosh2")
        DataGridView1.AutoGenerateColumns = False
        Dim dv3 As New DataView(ds.Tables("factor_forosh2"))
        dv3.Sort = "r"
        DataGridView1.DataSource = dv3
        DataGridView1.Columns(0).DataPropertyName = "r"
        DataGridView1.Columns(1).DataPropertyName = "code_k"
        DataGridView1.Columns(2).DataPropertyName = "name_k"
        DataGridView1.Columns(3).DataPropertyName = "code_a"
        DataGridView1.Columns(4).DataPropertyName = "name_a"
        DataGridView1.Columns(5).DataPropertyName = "vahad"
        DataGridView1.Columns(6).DataPropertyName = "tadad"
        DataGridView1.Columns(7).DataPropertyName = "mablag_v"
        DataGridView1.Columns(8).DataPropertyName = "mablag_k"
        DataGridView1.Columns(9).DataPropertyName = "code_k_g"
        DataGridView1.Columns(10).DataPropertyName = "code_k_k"
        ' Unselects the first cell so the reloaded grid opens with no highlighted cell.
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.Rows(0).Cells(0).Selected = False
        End If

        ' The aggregate returns one row even when there are no lines. Its NULL sums convert to
        ' empty strings, so TextBox5 and TextBox4 are left blank.
        da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_forosh2 where code_f_f=@code_f_f and salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh92")
        If (ds.Tables("factor_kh92").Rows.Count > 0) Then
            TextBox5.Text = ds.Tables("factor_kh92").Rows(0).Item(0).ToString
            TextBox4.Text = ds.Tables("factor_kh92").Rows(0).Item(1).ToString
        End If
        ds = Nothing

    End Sub

End Class
