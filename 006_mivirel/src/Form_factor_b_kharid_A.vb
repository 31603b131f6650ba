' Edits a purchase invoice kept as one header row in factor_b_kharid1 and its line rows in
' factor_b_kharid2, both picked by the code in TextBox1 and the shared fiscal-year value
' codesalmali, over the connection Form_voroda.con. factor_b_kharid1_show loads the header into
' the controls or fills defaults. db_show renumbers and rebinds the lines and writes their totals
' into TextBox5 and TextBox4. The TextChanged handlers keep amounts comma-grouped and derive
' TextBox10 as a percentage of TextBox4. ne starts a blank invoice, and both ne and FormClosing
' refuse to leave an invoice that has a code and lines but a blank TextBox9; del_k purges
' incomplete lines and then a header left with none.
Imports System.Data.SqlClient
Imports System.Data.OleDb

Partial Public Class Form_factor_b_kharid_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A blank TextBox9 is what ne and FormClosing treat as an invoice not yet registered.
    ''' </summary>
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Holds the invoice code; every query reads it through Val, so text that is not numeric
    ''' becomes 0.
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' TextBox5 and TextBox4 receive the quantity and amount totals that db_show computes.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox

    Dim con As SqlConnection 'ارتباط با برنامه
    ''' <summary>
    ''' j and k are both reset to -1 by ne when a new invoice starts.
    ''' </summary>
    Dim j As Integer
    Dim k As Integer

    Private Sub TextBox10_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress

        ' Setting KeyChar to Chr(0) swallows the key, so typing lets through only digits,
        ' backspace (Chr(8)) and the comma used as group separator.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Chr(8) And Not e.KeyChar = "," Then
            e.KeyChar = Chr(0)
        End If

    End Sub
    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged

        ' A lone "." becomes "0.", with the caret at the end, so typing can go on as a fraction
        ' that Val reads.
        If TextBox12.Text = "." Then
            TextBox12.Text = "0."
            TextBox12.SelectionStart = Len(TextBox12.Text)
        End If
        ' TextBox10 is TextBox4 (commas stripped) times TextBox12 over 100: 1,000,000 and 9 give
        ' 90000, which TextBox10's own handler then shows as 90,000.
        TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100


    End Sub
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' Strips commas, reparses and regroups, so "1234567" becomes "1,234,567". Writing Text
        ' raises TextChanged again, but that pass produces the same string, so the event stops
        ' there. The pattern has no 0 digit and no decimals, so zero shows as empty text and
        ' fractions are rounded away. The caret goes to the end because reassigning Text moves it.
        TextBox10.Text = Format(Val(Replace(TextBox10.Text, ",", "")), "###,###,###,###,###,###")
        TextBox10.SelectionStart = Len(TextBox10.Text)

    End Sub
    Private Sub TextBox11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ' Same comma-grouping rule as TextBox10, with zero shown as empty text.
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, ",", "")), "###,###,###,###,###,###")
        TextBox11.SelectionStart = Len(TextBox11.Text)
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        ' A zero amount formats to empty text, so a total of 0 also clears the two amounts that
        ' depend on TextBox4.
        If Trim(TextBox4.Text) = "" Then
            TextBox10.Clear()
            TextBox11.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Reloads the current invoice's lines, renumbers their r values to 1..n in r order, rebinds
    ''' the grid to the renumbered rows and puts the quantity and amount sums into TextBox5 and
    ''' TextBox4. Any failure after EndEdit is shown in a message box and skips the remaining steps.
    ''' </summary>
    Sub db_show()

        Try
            ' A pending cell edit is committed first; if that fails, the error is ignored so the
            ' reload still runs.
            DataGridView1.EndEdit()

        Catch ex As Exception

        End Try
        Try
            DataGridView1.DataSource = Nothing
            Dim adapter As New SqlClient.SqlDataAdapter()
            Dim dataset As New DataSet()
            adapter.SelectCommand = New SqlCommand()
            adapter.SelectCommand.Connection = Form_voroda.con
            adapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ' This first load only supplies each line's old r value, which the renumbering below
            ' matches on.
            adapter.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid2 where code_f_b='" & Val(TextBox1.Text) & "' and salmali=@salmali"
            adapter.SelectCommand.CommandType = CommandType.Text
            adapter.Fill(dataset, "factor_kh22")
            DataGridView1.AutoGenerateColumns = False
            Dim view1 As New DataView(dataset.Tables("factor_kh22"))
            view1.Sort = "r"
            DataGridView1.DataSource = view1
            DataGridView1.Columns(0).DataPropertyName = "r"

            If DataGridView1.Rows.Count > 0 Then
                ' Every line first gets -1 - r (a missing r counts as 0), so no new number meets
                ' an old one. The view is sorted by r, and each grid row then renumbers one line
                ' still holding its old value. For example, 2, 5, 9 become 1, 2, 3, and 0, 1, 1
                ' become 1, 2, 3.
                Dim command0 As New SqlClient.SqlCommand()
                command0.Connection = Form_voroda.con
                command0.CommandText = " update factor_b_kharid2 set r=-1-isnull(r,0) where code_f_b=@code_f_b and salmali=@salmali"
                command0.CommandType = CommandType.Text
                command0.Parameters.AddWithValue("@code_f_b", CStr(Val(TextBox1.Text)))
                command0.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                command0.ExecuteNonQuery()
                ' Each grid row still shows the old r, so -1 minus it finds that line after the
                ' bulk update. TOP (1) lets lines that shared an old r each take their own new
                ' number.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1

                    Dim command As New SqlClient.SqlCommand()
                    command.Connection = Form_voroda.con
                    command.CommandText = " update top (1) factor_b_kharid2 set r=@r  where code_f_b='" & Val(TextBox1.Text) & "' and salmali=@salmali and r=@r_old"
                    command.CommandType = CommandType.Text
                    command.Parameters.AddWithValue("@r", i + 1)
                    command.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    command.Parameters.AddWithValue("@r_old", -1 - Val(DataGridView1.Rows(i).Cells(0).Value.ToString()))

                    command.ExecuteNonQuery()


                Next

            End If
            ' Reads the lines again into a second table of the same dataset, so the grid shows the
            ' new numbers.
            adapter.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid2 where code_f_b='" & Val(TextBox1.Text) & "' and salmali=@salmali"
            adapter.SelectCommand.CommandType = CommandType.Text
            adapter.Fill(dataset, "factor_b_kharid2")
            DataGridView1.AutoGenerateColumns = False
            Dim view As New DataView(dataset.Tables("factor_b_kharid2"))
            view.Sort = "r"
            DataGridView1.DataSource = view

            ' Columns are bound by position with AutoGenerateColumns off, so the grid's columns
            ' must stay in this order.
            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "code_f"
            DataGridView1.Columns(2).DataPropertyName = "code_k"
            DataGridView1.Columns(3).DataPropertyName = "name_k"
            DataGridView1.Columns(4).DataPropertyName = "code_a"
            DataGridView1.Columns(5).DataPropertyName = "name_a"
            DataGridView1.Columns(6).DataPropertyName = "vahad"
            DataGridView1.Columns(7).DataPropertyName = "tadad"
            DataGridView1.Columns(8).DataPropertyName = "mablag_v"
            DataGridView1.Columns(9).DataPropertyName = "mablag_k"
            DataGridView1.Columns(10).DataPropertyName = "code_k_g"
            DataGridView1.Columns(11).DataPropertyName = "code_k_k"

            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.Rows(0).Cells(0).Selected = False

            End If

            ' An aggregate query returns one row even for an invoice with no lines. Its null sums
            ' read as 0 through Val, and TextBox4's handler then shows 0 as empty text and clears
            ' the dependent boxes.
            adapter.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_b_kharid2 where code_f_b='" & Val(TextBox1.Text) & "' and salmali=@salmali"
            adapter.SelectCommand.CommandType = CommandType.Text

            adapter.Fill(dataset, "factor_kh921")
            If dataset.Tables("factor_kh921").Rows.Count > 0 Then
                TextBox5.Text = Val(dataset.Tables("factor_kh921").Rows(0).Item(0).ToString())
                TextBox4.Text = Val(dataset.Tables("factor_kh921").Rows(0).Item(1).ToString())
            End If
            dataset = Nothing
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Returns True unless some grid row has a column-1 value (code_f) above 0, and stops at the
    ''' first such row; an empty grid gives True.
    ''' </summary>
    Private Function chek_f() As Boolean
        chek_f = True
        If DataGridView1.Rows.Count > 0 Then
            For r As Integer = 0 To DataGridView1.Rows.Count - 1
                If Val(DataGridView1.Rows(r).Cells(1).Value.ToString()) > 0 Then
                    chek_f = False
                    Exit For
                End If
            Next
        End If
    End Function
    ''' <summary>
    ''' Fills the header controls from factor_b_kharid1 by column position, or sets up defaults when
    ''' no header exists for the code and year.
    ''' </summary>
    Private Sub factor_b_kharid1_show()

        Dim adapter As New SqlClient.SqlDataAdapter()
        Dim dataset As New DataSet()
        adapter.SelectCommand = New SqlCommand()
        adapter.SelectCommand.Connection = Form_voroda.con
        adapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        ' An empty code is searched as '0', so the defaults branch runs unless a header with code
        ' 0 exists.
        If Trim(TextBox1.Text) = "" Then
            adapter.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid1 where code_f_b='0' and salmali=@salmali"
        Else
            adapter.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid1 where code_f_b='" & Val(TextBox1.Text) & "' and salmali=@salmali"

        End If
        adapter.SelectCommand.CommandType = CommandType.Text
        adapter.Fill(dataset, "factor_b_kharid1")

        If dataset.Tables("factor_b_kharid1").Rows.Count > 0 Then
            ' Column 3 is converted implicitly to Boolean for the check box.
            CheckBox1.Checked = dataset.Tables("factor_b_kharid1").Rows(0).Item(3)
            TextBox2.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(2).ToString())
            TextBox6.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(4).ToString())
            TextBox7.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(5).ToString())
            TextBox5.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(6).ToString())

            TextBox17.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(8).ToString())
            TextBox10.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(10).ToString())
            ' TextBox12's handler recomputes TextBox10 from TextBox4 whenever TextBox12's text
            ' changes. The column-10 value written just above therefore stays only if TextBox12
            ' keeps the same text.
            TextBox12.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(9).ToString())
            TextBox9.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(11).ToString())
            ComboBox1.Text = Trim(dataset.Tables("factor_b_kharid1").Rows(0).Item(14).ToString())

        Else
            ' No header found: the text comes from Form_main.data1 and TextBox6 gets the default
            ' "302", while the other fields and the grid are cleared.
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox2.SelectionStart = Len(TextBox2.Text)

            TextBox6.Text = "302"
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

            CheckBox1.Checked = False

            DataGridView1.DataSource = Nothing
        End If


        dataset = Nothing
    End Sub
    ''' <summary>
    ''' Returns the next free header code for the fiscal year, so a maximum of 41 gives 42. With no
    ''' headers, MAX returns a single null row and the result is 1.
    ''' </summary>
    Private Function max_code() As Integer

        Dim adapter As New SqlClient.SqlDataAdapter()
        Dim dataset As New DataSet()
        adapter.SelectCommand = New SqlCommand()
        adapter.SelectCommand.Connection = Form_voroda.con
        adapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        adapter.SelectCommand.CommandText = "SELECT max(code_f_b) as [max] FROM  factor_b_kharid1  where salmali=@salmali"
        adapter.SelectCommand.CommandType = CommandType.Text
        adapter.Fill(dataset, "factor_b_kharid1")
        Dim code_f_b As Integer
        If Not IsDBNull(dataset.Tables("factor_b_kharid1").Rows(0).Item(0)) Then
            code_f_b = CInt(CStr(dataset.Tables("factor_b_kharid1").Rows(0).Item(0) + 1))

        Else
            code_f_b = 1
        End If
        dataset = Nothing
        Return code_f_b
    End Function

    ''' <summary>
    ''' Resets the form to a blank invoice, but only when the current one may be left. Otherwise it
    ''' shows a message that the invoice number is not registered and changes nothing.
    ''' </summary>
    Private Sub ne()

        ' Same condition as in FormClosing: TextBox9 filled, no code, or no lines.
        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then


            TextBox2.Enabled = True
            TextBox2.Text = RTrim(Form_main.data1)
            Me.ActiveControl = TextBox2

            TextBox1.Clear()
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
            CheckBox1.Checked = False

            DataGridView1.DataSource = Nothing
            DataGridView1.Rows.Clear()
            TextBox21.BackColor = Color.White

            TextBox6.Text = "302"
            j = -1
            k = -1
            TextBox23.Clear()
            ' Mid is 1-based, so the first 10 characters of the tool-strip text are dropped.
            ComboBox1.Text = Trim(Mid(Form_main.ToolStripTextBox5.Text, 11))

            Try
                ' TextBox7 was cleared above, so Val gives 0 and this path always looks up
                ' TextBox6's name in hasab_kol, either for this year or from the row with id 1.
                If Val(TextBox7.Text) = 0 Then

                    TextBox8.Text = Trim(objDbfunctions.FunQry("SELECT name FROM hasab_kol where code=" & Val(TextBox6.Text) & "   and (salmali='" & codesalmali & "' or id=1 )", ClsFunction.DataType.[string]).ToString())
                Else

                    TextBox8.Text = Trim(objDbfunctions.FunQry(" SELECT name2 FROM hasab_moein where code1=" & Val(TextBox6.Text) & " and code2=" & Val(TextBox7.Text) & " and salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString())
                End If
            Catch ex As Exception
                ' A failed or empty lookup leaves the name box blank instead of raising an error.
                TextBox8.Text = ""
            End Try
            TextBox2.Focus()

        Else

            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If


    End Sub
    ''' <summary>
    ''' Cancels closing after a message when the invoice has a code and lines but TextBox9 is blank;
    ''' in every other case the form closes.
    ''' </summary>
    Private Sub Form_factor_b_kharid_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing


        If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else

            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    Private Sub Form19_f_b_kharid_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

        Catch ex As Exception

        End Try

        Dim align_r As New DataGridViewCellStyle()
        align_r.Alignment = DataGridViewContentAlignment.BottomRight

        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        ' Only the alternating-row colour is applied to the grid.
        DataGridView1.AlternatingRowsDefaultCellStyle = style


        Dim naskh_b_d_c As New DataGridViewCellStyle()
        naskh_b_d_c.Format = "c"
        naskh_b_d_c.Alignment = DataGridViewContentAlignment.MiddleRight

        ' A form shown without an invoice code starts a blank invoice before the year list is
        ' loaded.
        If Trim(TextBox1.Text) = "" Then
            Call ne()

        End If

        Dim adapter As New SqlClient.SqlDataAdapter()
        Dim dataset As New DataSet()
        adapter.SelectCommand = New SqlCommand()
        adapter.SelectCommand.Connection = Form_voroda.con
        adapter.SelectCommand.CommandText = "SELECT name FROM sal_mali "
        adapter.SelectCommand.CommandType = CommandType.Text
        adapter.Fill(dataset, "sal_mali")
        ' The year list is rebuilt from every sal_mali name, with each name trimmed.
        ComboBox1.Items.Clear()
        If dataset.Tables("sal_mali").Rows.Count > 0 Then
            For r As Integer = 0 To dataset.Tables("sal_mali").Rows.Count - 1
                ComboBox1.Items.Add(Trim(dataset.Tables("sal_mali").Rows(r).Item(0)))
            Next

        End If
        dataset = Nothing
    End Sub
    ''' <summary>
    ''' Tidies the current invoice in two ordered steps, both limited to the fiscal year.
    ''' </summary>
    Private Sub del_k()

        Dim command As New SqlClient.SqlCommand()
        command.Connection = Form_voroda.con
        ' A line is deleted when any of code_a, code_k or mablag_k is zero or null.
        command.CommandText = " delete from  factor_b_kharid2  where code_f_b=" & Val(TextBox1.Text) & " and ((code_a=0 or code_a is null)  or (code_k=0 or code_k is null) or (mablag_k=0 or mablag_k is null)   )  and salmali=@salmali  "
        command.CommandType = CommandType.Text
        command.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        command.ExecuteNonQuery()

        Dim command1 As New SqlClient.SqlCommand()
        command1.Connection = Form_voroda.con
        ' Runs after the line purge, so a header whose lines were all removed is deleted too.
        command1.CommandText = " delete from  factor_b_kharid1 where code_f_b=" & Val(TextBox1.Text) & " and code_f_b not in (select code_f_b from factor_b_kharid2 where   salmali=@salmali) and salmali=@salmali"
        command1.CommandType = CommandType.Text
        command1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        command1.ExecuteNonQuery()

    End Sub
    ''' <summary>
    ''' Leaves the form with no invoice code, the state the Shown handler checks before calling ne.
    ''' </summary>
    Private Sub Form19_f_b_kharid_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        TextBox1.Text = ""

    End Sub


End Class
