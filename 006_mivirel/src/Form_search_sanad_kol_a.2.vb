' Wires keyboard navigation, input filtering and live name lookups for a voucher search form. Up,
' Down and Return move focus through a fixed chain of boxes. F1 writes a digit into TextBox14 and
' then opens an account list dialog; F3 opens Form_yafte_sanad_kol_a. Several boxes come in pairs:
' TextBox6→TextBox13, TextBox7→TextBox12, TextBox5→TextBox4 and TextBox17→TextBox3. Editing the
' first box of a pair copies its value into the second, which can then be changed on its own. Code
' boxes look up names in hasab_kol and hasab_moein through the shared Form_voroda.con connection,
' filtered by codesalmali, while the radio buttons and the month combo fill either a code_s range
' or a date range.
Imports Janus.Windows.GridEX
Imports Janus.Windows.GridEX.EditControls
Imports System.Data.SqlClient
Partial Public Class Form_search_sanad_kol_a
    Inherits System.Windows.Forms.Form
#Region "kol"
    ''' <summary>
    ''' The If lines are independent rather than ElseIf, but each tests a different key, so at most
    ''' one branch runs per key press. TextBox14 is set before the modal dialog opens, so anything
    ''' reading it while the dialog is shown sees "3" here, "4" from TextBox12 and "2" from
    ''' TextBox13.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox13
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox12
        If e.KeyCode = Keys.F1 Then
            TextBox14.Text = "3"
            Form_list_hasab_moeina.ShowDialog()
        End If
    End Sub

    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox7
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox5
        If e.KeyCode = Keys.F1 Then
            TextBox14.Text = "4"
            Form_list_hasab_moeina.ShowDialog()
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox12
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox4
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox5
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox2
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown

        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox4
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox19
    End Sub
    ''' <summary>
    ''' Down opens the drop-down list instead of moving focus, so only Return advances from a combo
    ''' box in this chain.
    ''' </summary>
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Return Then Me.ActiveControl = ComboBox2
        If e.KeyCode = Keys.Down Then ComboBox3.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Together with the combo handlers, Return walks ComboBox1 → ComboBox3 → ComboBox2 → TextBox1
    ''' → TextBox18 → the navigator strip.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = ComboBox2
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox18
    End Sub


    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox6
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox7
        If e.KeyCode = Keys.F1 Then
            TextBox14.Text = "2"
            Form_list_hasab_kola.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Moves focus exactly as TextBox13 does; TextBox11 itself is the name display filled by
    ''' TextBox13_TextChanged.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox13
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox7
    End Sub


    ''' <summary>
    ''' Strips the commas, parses the text with Val and regroups it with thousands separators; for
    ''' example, "1234567" becomes "1,234,567". Val of "" or "0" is 0, and an all-# pattern formats
    ''' 0 as empty text. Reformatting an already formatted value yields the same string. Setting
    ''' Text moves the caret to the start, so it is put back at the end.
    ''' </summary>
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###")
        TextBox5.SelectionStart = Len(TextBox5.Text)
        ' Copying here fires TextBox4_TextChanged, so the second amount box always starts out
        ' equal to this one.
        TextBox4.Text = TextBox5.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Comparison operators are left-associative, so the second test reads as (KeyChar = vbBack) =
    ''' False, meaning "not backspace". Digits and backspace pass; setting KeyChar to Chr(0)
    ''' swallows every other character. Arrow and Return keys arrive through KeyDown, not KeyPress,
    ''' so navigation still works.
    ''' </summary>
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox12.KeyPress, TextBox5.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextBox2.KeyPress, TextBox19.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox13.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Runs on every change to TextBox6. Val turns the text into a number before it is spliced into
    ''' the SQL, so "" queries code 0. The binary If passes "" when codesalmali is Nothing. A row
    ''' matches if it has id=1 or the current salmali. Fill opens and closes the connection itself
    ''' when it finds it closed.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim dad As SqlDataAdapter = New SqlDataAdapter
        Dim dst As New DataSet
        dad.SelectCommand = New SqlCommand
        dad.SelectCommand.Connection = Form_voroda.con
        dad.SelectCommand.CommandText = "SELECT * FROM hasab_kol where code= " & Val(Me.TextBox6.Text) & " and ( id=1 or salmali=@salmali)"
        dad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        dad.SelectCommand.CommandType = CommandType.Text
        dad.Fill(dst, "hasab_kol")
        ' The query has no ORDER BY, so if both an id=1 row and a salmali row match, the name
        ' shown comes from whichever row the server returns first. Column 1 is the name column
        ' read by position.
        If dst.Tables("hasab_kol").Rows.Count > 0 Then
            Me.TextBox8.Text = Trim(dst.Tables("hasab_kol").Rows(0).Item(1))
        Else
            TextBox8.Text = ""
        End If
        dst = Nothing
        ' This order matters. Copying into TextBox13 first runs its lookup and clears TextBox12;
        ' clearing TextBox7 afterwards reruns the hasab_moein lookup and copies the now empty
        ' value into TextBox12.
        TextBox13.Text = TextBox6.Text
        TextBox7.Clear()
    End Sub

    ''' <summary>
    ''' The same lookup as TextBox6_TextChanged, but the name goes to TextBox11. Clearing TextBox12
    ''' then reruns its lookup, so TextBox10 is checked against the new TextBox13 code.
    ''' </summary>
    Private Sub TextBox13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        Dim dad As SqlDataAdapter = New SqlDataAdapter
        Dim dst As New DataSet
        dad.SelectCommand = New SqlCommand
        dad.SelectCommand.Connection = Form_voroda.con
        dad.SelectCommand.CommandText = "SELECT * FROM hasab_kol where code= " & Val(Me.TextBox13.Text) & " and ( id=1 or salmali=@salmali)"
        dad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        dad.SelectCommand.CommandType = CommandType.Text
        dad.Fill(dst, "hasab_kol")
        If dst.Tables("hasab_kol").Rows.Count > 0 Then
            Me.TextBox11.Text = Trim(dst.Tables("hasab_kol").Rows(0).Item(1))
        Else
            TextBox11.Text = ""
        End If
        dst = Nothing
        TextBox12.Clear()
    End Sub

    ''' <summary>
    ''' The sub-account lookup needs both codes: code1 from TextBox6 and code2 from this box. Unlike
    ''' the hasab_kol query, it matches only rows of the current salmali, with no id=1 alternative.
    ''' </summary>
    Private Sub TextBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        Dim dad As SqlDataAdapter = New SqlDataAdapter
        Dim dst As New DataSet
        dad.SelectCommand = New SqlCommand
        dad.SelectCommand.Connection = Form_voroda.con
        dad.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1= " & Val(Me.TextBox6.Text) & " and code2= " & Val(Me.TextBox7.Text) & " and (  salmali=@salmali)"
        dad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        dad.SelectCommand.CommandType = CommandType.Text
        dad.Fill(dst, "hasab_moein")
        If dst.Tables("hasab_moein").Rows.Count > 0 Then
            Me.TextBox9.Text = Trim(dst.Tables("hasab_moein").Rows(0).Item(0))
        Else
            TextBox9.Text = ""
        End If
        dst = Nothing
        ' Copying fires TextBox12_TextChanged, which looks the code up again against TextBox13
        ' rather than TextBox6.
        TextBox12.Text = TextBox7.Text
    End Sub

    ''' <summary>
    ''' Mirrors TextBox7_TextChanged for the second pair: code1 comes from TextBox13 and the name
    ''' goes to TextBox10.
    ''' </summary>
    Private Sub TextBox12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        Dim dad As SqlDataAdapter = New SqlDataAdapter
        Dim dst As New DataSet
        dad.SelectCommand = New SqlCommand
        dad.SelectCommand.Connection = Form_voroda.con
        dad.SelectCommand.CommandText = "SELECT name2 FROM hasab_moein where code1= " & Val(Me.TextBox13.Text) & " and code2= " & Val(Me.TextBox12.Text) & " and (  salmali=@salmali)"
        dad.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        dad.SelectCommand.CommandType = CommandType.Text
        dad.Fill(dst, "hasab_moein")
        If dst.Tables("hasab_moein").Rows.Count > 0 Then
            Me.TextBox10.Text = Trim(dst.Tables("hasab_moein").Rows(0).Item(0))
        Else
            TextBox10.Text = ""
        End If
        dst = Nothing
    End Sub

#End Region
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Return Then Me.ActiveControl = ComboBox3
        If e.KeyCode = Keys.Down Then ComboBox1.DroppedDown = True
    End Sub


    ''' <summary>
    ''' Attached to the KeyUp events of ComboBox1 and ComboBox3, so F3 opens the dialog only while
    ''' one of those two has focus.
    ''' </summary>
    Private Sub Button4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp, ComboBox3.KeyUp
        If e.KeyCode = Keys.F3 Then Form_yafte_sanad_kol_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Every typed character is swallowed, so ComboBox1, ComboBox4 and ComboBox5 can change only by
    ''' picking from the list or by code.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox5.KeyPress, ComboBox4.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox15.KeyPress, TextBox16.KeyPress, TextBox21.KeyPress, TextBox22.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar = vbBack = False Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Removes the slashes, parses the digits and reinserts the slashes; for example, "14020115"
    ''' becomes "1402/01/15". The formatting reruns on every keystroke, and the result is copied
    ''' into TextBox3, just as the amount pair is copied.
    ''' </summary>
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        TextBox17.Text = Format(Val(Replace(TextBox17.Text, "/", "")), "####/##/##")
        TextBox17.SelectionStart = Len(TextBox17.Text)
        TextBox3.Text = TextBox17.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
        TextBox3.SelectionStart = Len(TextBox3.Text)
    End Sub


    ''' <summary>
    ''' Switches to code-range mode. The date boxes are disabled and cleared, and the code boxes get
    ''' the lowest and highest code_s in sanad1 for the current year. If a query throws, the
    ''' exception is dropped and TextBox16 and TextBox15 keep whatever they held before. Focus then
    ''' goes to TextBox16 with its text selected, so typing replaces the default.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then
            TextBox16.Enabled = True
            TextBox15.Enabled = True
            TextBox17.Enabled = False
            TextBox3.Enabled = False
            TextBox3.Text = ""
            TextBox17.Text = ""
            Try
                TextBox16.Text = objDbfunctions.FunQry(("select min(code_s) from sanad1 where   salmali='" & codesalmali & "'"), ClsFunction.DataType.Int16)
                TextBox15.Text = objDbfunctions.FunQry(("select max(code_s) from sanad1 where   salmali='" & codesalmali & "'"), ClsFunction.DataType.Int16)
            Catch ex As Exception
            End Try
            Me.ActiveControl = TextBox16
            TextBox16.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Switches to date-range mode. The default min/max dates are loaded only while ComboBox5 is
    ''' hidden. When a month is chosen, ComboBox5_TextChanged checks this button first and then
    ''' writes the month's dates itself.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox17.Enabled = True
            TextBox3.Enabled = True
            TextBox16.Enabled = False
            TextBox15.Enabled = False
            TextBox16.Text = ""
            TextBox15.Text = ""
            If ComboBox5.Visible = False Then
                Try
                    TextBox17.Text = objDbfunctions.FunQry(("select min (date) from sanad1 where   salmali='" & codesalmali & "'"), ClsFunction.DataType.Int16)
                    TextBox3.Text = objDbfunctions.FunQry(("select max (date) from sanad1 where   salmali='" & codesalmali & "'"), ClsFunction.DataType.Int16)
                Catch ex As Exception
                End Try
            End If
            Me.ActiveControl = TextBox17
            TextBox17.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' In both range modes, Return on the second box continues to TextBox6.
    ''' </summary>
    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox15
    End Sub

    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox6
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox16
    End Sub

    Private Sub TextBox17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox3
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then Me.ActiveControl = TextBox6
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox17
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Return Then Me.ActiveControl = TextBox1
        If e.KeyCode = Keys.Down Then ComboBox2.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Focus moves to the navigator strip and ToolStripButton3 is selected inside it, which ends
    ''' the keyboard chain.
    ''' </summary>
    Private Sub TextBox18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = TextBox1
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Assumes ComboBox4 holds at least four items. Return on the item at index 3 leads to
    ''' ComboBox5; any other item skips straight to TextBox1.
    ''' </summary>
    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        If e.KeyCode = Keys.Return And ComboBox4.Text <> ComboBox4.Items(3) Then Me.ActiveControl = TextBox1
        If e.KeyCode = Keys.Return And ComboBox4.Text = ComboBox4.Items(3) Then Me.ActiveControl = ComboBox5
        If e.KeyCode = Keys.Down Then ComboBox4.DroppedDown = True
    End Sub

    ''' <summary>
    ''' Setting ComboBox5.Text to "1" fires ComboBox5_TextChanged, so switching to "سند ماهانه" at
    ''' once fills the dates for month 1. Clearing it gives Val("") = 0, which matches no Case, so
    ''' the dates stay as they are, although the sal_mali query still runs.
    ''' </summary>
    Private Sub ComboBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox4.TextChanged
        If Trim(ComboBox4.Text) = "سند ماهانه" Then
            Label18.Visible = True
            ComboBox5.Visible = True
            ComboBox5.Text = "1"
        Else
            Label18.Visible = False
            ComboBox5.Visible = False
            ComboBox5.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Needs a sal_mali row for codesalmali; if the query returns no rows, Rows(0) throws. The year
    ''' is the first four characters of shoro, and months 1–6 end on day 31, 7–11 on day 30 and 12
    ''' on day 29. For example, with shoro "1402/01/01" and month 8, the range is "1402/08/01" to
    ''' "1402/08/30".
    ''' </summary>
    Private Sub ComboBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox5.TextChanged
        Dim dt As DataTable = objDbfunctions.FunQry("SELECT shoro FROM sal_mali where code='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
        Dim st As String = Trim(dt.Rows(0)(0).ToString)
        Dim M As String = Trim(ComboBox5.Text)

        Select Case Val(M)

            Case 1
                RadioButton2.Checked = True
                ' The start date is written before the end date on purpose. TextBox17_TextChanged
                ' copies its value into TextBox3, so writing TextBox3 first would overwrite the
                ' end date with the start date.
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/01/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/01/31"
            Case 2
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/02/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/02/31"
            Case 3
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/03/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/03/31"
            Case 4
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/04/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/04/31"
            Case 5
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/05/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/05/31"
            Case 6
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/06/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/06/31"
            Case 7
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/07/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/07/30"
            Case 8
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/08/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/08/30"
            Case 9
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/09/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/09/30"
            Case 10
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/10/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/10/30"
            Case 11
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/11/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/11/30"
            Case 12
                RadioButton2.Checked = True
                TextBox17.Text = RTrim(Mid(st, 1, 4)) & "/12/01"
                TextBox3.Text = RTrim(Mid(st, 1, 4)) & "/12/29"
        End Select
    End Sub

    Private Sub ComboBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox5.KeyDown
        If e.KeyCode = Keys.Return Then Me.ActiveControl = TextBox1
        If e.KeyCode = Keys.Down Then ComboBox5.DroppedDown = True
    End Sub


End Class
