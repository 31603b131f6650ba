' Lets the user choose a span of records either by code_s (RadioButton1, TextBox1/TextBox2) or by
' date_s (RadioButton2, TextBox3/TextBox4), then prints each matching record through
' Form_sanad_ha1a. Choosing a radio button enables its pair of boxes, clears the other pair and
' fills in the lowest and highest values found in sanad1 for the current scope. Both print paths,
' print and ToolStripButton1, run the same selection query and push each code_s, one at a time,
' into Form_sanad_ha1a.TextBox1 before calling print_SanadHazine. The scope values id_salmali,
' code_da, code_dy and shart_bank are read from outside this class and are never changed here.
Option Compare Text
Imports calriro.modPublic
Public Class Form_chape_sanad_hazineh
    Dim dtab As New DataTable
    Public SabtKonandeh As String
    Dim dtFormatSanadhazine As New DataTable
    Dim ChapDarvaghSanadHazine As Integer

    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try
            ' CheckedChanged also fires when the button is unchecked, so work is done only when it
            ' becomes checked.
            If RadioButton1.Checked = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' Min must be assigned before max, because setting TextBox1 copies its text
                    ' into TextBox2 through TextBox1_TextChanged, and the max would otherwise be
                    ' overwritten. Any failure, such as no rows, is swallowed and focus still
                    ' moves.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception
                End Try
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                ' As with the code range, setting TextBox3 reformats it and copies it into
                ' TextBox4, so the max is written second to replace that copy.
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception
            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If
    End Sub

    ''' <summary>
    ''' Only digits and backspace reach TextBox1 and TextBox2. Any other key is blanked out.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = ""
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Slashes are removed before reformatting, so running this again on formatted text gives
        ' the same result. For example, typing 14020101 gives Val 14020101, shown as 1402/01/01.
        ' The caret is then moved to the end so typing continues after the last digit.
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
        TextBox3.SelectionStart = Len(TextBox3.Text)
        ' The end date follows the start date, so by default the span covers a single day until
        ' TextBox4 is edited.
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, "/", "")), "####/##/##")
        TextBox4.SelectionStart = Len(TextBox4.Text)
    End Sub

    ''' <summary>
    ''' Typing in ComboBox7 is suppressed, so its text changes only by choosing from the list or by
    ''' the Delete reset below.
    ''' </summary>
    Private Sub ComboBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox7.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox7_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Delete resets the combo to its first item. This needs at least one item, as does the
            ' Shown handler.
            ComboBox7.Text = Trim(ComboBox7.Items(0))
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If

    End Sub

    Private Sub Form_chape_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' RadioButton2 is checked first so that checking RadioButton1 always raises
        ' CheckedChanged, even if it starts out checked. The form therefore opens in code mode
        ' with the code range prefilled and the date boxes cleared.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        ComboBox7.Text = Trim(ComboBox7.Items(0))
        TextBox1.SelectAll()
    End Sub

    ''' <summary>
    ''' Enter moves from the From box to the To box, Up in the To box goes back, and Enter in the To
    ''' box goes on to ComboBox7.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox7.Focus()

        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox7.Focus()
        End If
    End Sub

    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        ' Enter jumps to the print button for every format.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            Me.PrintToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Prints each selected record after checking NextPrint before each one. A record qualifies if
    ''' it has sabt_m=1, matches id_salmali/code_da/code_dy, lies in the chosen span (between is
    ''' inclusive at both ends), and has at least one sanad2 row with the same code_s, scope and
    ''' shart_bank fragment and mab_bas&gt;0.
    ''' </summary>
    Private Sub print()
        Dim DtGetPrintList As New DataTable
        If RadioButton1.Checked = True Then
            ' Code bounds have single quotes doubled. shart_bank is added to the SQL as raw text,
            ' so it must be an empty string or begin with its own "and".
            DtGetPrintList = objDbfunctions.FunQry("select code_s from sanad1 where code_s in (select top(1) code_s from sanad2 where  sanad1.code_s=code_s and  salmali='" & id_salmali & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & shart_bank & " and mab_bas>0 ) and  sabt_m=1 and   salmali='" & id_salmali & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s between '" & Replace(TextBox1.Text, "'", "''") & "' and '" & Replace(TextBox2.Text, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        Else
            DtGetPrintList = objDbfunctions.FunQry("select code_s from sanad1 where  code_s in (select top(1) code_s from sanad2 where    sanad1.code_s=code_s and  salmali='" & id_salmali & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & shart_bank & " and mab_bas>0 ) and  sabt_m=1 and  salmali='" & id_salmali & "' and  code_da='" & code_da & "' and code_dy='" & code_dy & "' and date_s between '" & TextBox3.Text & "' and '" & TextBox4.Text & "' ", ClsFunction.DataType.DataTable)
        End If
        ' An empty result shows an error message and nothing is printed.
        If DtGetPrintList.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' NextPrint is set to True before the loop and checked again before each record, so once
        ' it becomes False all remaining records are skipped.
        NextPrint = True
        For i = 0 To DtGetPrintList.Rows.Count - 1
            If NextPrint = True Then
                My.Forms.Form_sanad_ha1a.TextBox1.Clear()
                ' Val turns the trimmed code into a number, for example " 0012 " becomes 12. The
                ' box is cleared before and after each print so no stale code stays in the other
                ' form.
                My.Forms.Form_sanad_ha1a.TextBox1.Text = Val(DtGetPrintList.Rows(i).Item(0).ToString.Trim)
                My.Forms.Form_sanad_ha1a.print_SanadHazine(False)
                My.Forms.Form_sanad_ha1a.TextBox1.Clear()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same routine as F6 in ComboBox7.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub


    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Mirroring From into To makes a single record the default span.
        TextBox2.Text = TextBox1.Text
    End Sub

    ''' <summary>
    ''' Uses the same selection as print, but calls print_SanadHazine with True and does not check
    ''' NextPrint, so every selected record is handed over.
    ''' </summary>
    Private Sub ToolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim DtGetPrintList As New DataTable
        If RadioButton1.Checked = True Then
            DtGetPrintList = objDbfunctions.FunQry("select code_s from sanad1 where  code_s in (select top(1) code_s from sanad2 where   sanad1.code_s=code_s and  salmali='" & id_salmali & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & shart_bank & " and mab_bas>0 ) and  sabt_m=1 and  salmali='" & id_salmali & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s between '" & Replace(TextBox1.Text, "'", "''") & "' and '" & Replace(TextBox2.Text, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        Else
            DtGetPrintList = objDbfunctions.FunQry("select code_s from sanad1 where  code_s in (select top(1) code_s from sanad2 where   sanad1.code_s=code_s and  salmali='" & id_salmali & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & shart_bank & " and mab_bas>0 ) and  sabt_m=1 and  salmali='" & id_salmali & "' and  code_da='" & code_da & "' and code_dy='" & code_dy & "' and date_s between '" & TextBox3.Text & "' and '" & TextBox4.Text & "' ", ClsFunction.DataType.DataTable)
        End If
        If DtGetPrintList.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "موردی یافت نشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        For i = 0 To DtGetPrintList.Rows.Count - 1
            My.Forms.Form_sanad_ha1a.TextBox1.Clear()
            My.Forms.Form_sanad_ha1a.TextBox1.Text = Val(DtGetPrintList.Rows(i).Item(0).ToString.Trim)
            My.Forms.Form_sanad_ha1a.print_SanadHazine(True)
            My.Forms.Form_sanad_ha1a.TextBox1.Clear()
        Next
    End Sub
End Class
