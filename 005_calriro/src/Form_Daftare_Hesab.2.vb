' Handles the buttons and text boxes of an account ledger form: it opens selection dialogs with an
' optional SQL filter, checks a permission table before printing, resets the form and opens a help
' page. Before a dialog is shown, the code builds a filter from g1, k1, m1, t1 and t12 and puts it
' in the dialog's shart. It clears shart after ShowDialog returns, so the filter applies to that
' one showing only. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Janus.Data
Partial Public Class Form_Daftare_Hesab
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' noe stays 1 only while the modal dialog is open; it goes back to 0 after the dialog
        ' closes.
        noe = 1

        ' The year check picks the dialog. For example, NoeMali=1, salmali=1400 and g1=8 opens
        ' Form_entakhab_hasab_vabaste1, while NoeMali=3 and salmali=1401 falls to the outer Else
        ' and opens Form_entakhab_hasab_vabaste11.
        If (NoeMali = 1 And salmali >= 1399) Or (NoeMali = 3 And salmali >= 1402) Then
            If g1 = 8 Then
                If (g1 > 0) Then Form_entakhab_hasab_vabaste1.shart = "and (sanad2.code_g='" & g1 & "' and sanad2.code_k='" & k1 & "' and  sanad2.code_m='" & m1 & "' and  sanad2.code_t='" & t1 & "' and sanad2.code_t2='" & t12 & "' )"
                Form_entakhab_hasab_vabaste1.ShowDialog()
                ' Clearing shart here keeps a later opening of this dialog, made elsewhere without
                ' g1 > 0, from reusing the old filter.
                Form_entakhab_hasab_vabaste1.shart = ""
            Else
                If (g1 > 0) Then Form_entakhab_hasab_vabaste11.shart = "and (sanad2.code_g='" & g1 & "' and sanad2.code_k='" & k1 & "' and  sanad2.code_m='" & m1 & "' and  sanad2.code_t='" & t1 & "' and sanad2.code_t2='" & t12 & "' )"
                Form_entakhab_hasab_vabaste11.ShowDialog()
                Form_entakhab_hasab_vabaste11.shart = ""
            End If
        Else
            If (g1 > 0) Then Form_entakhab_hasab_vabaste11.shart = "and (sanad2.code_g='" & g1 & "' and sanad2.code_k='" & k1 & "' and  sanad2.code_m='" & m1 & "' and  sanad2.code_t='" & t1 & "' and sanad2.code_t2='" & t12 & "' )"
            Form_entakhab_hasab_vabaste11.ShowDialog()
            Form_entakhab_hasab_vabaste11.shart = ""
        End If

        noe = 0
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        ' Trim makes a text box holding only spaces count as empty, so printing stops.
        If Trim(TextBoxX2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim data2 As DataTable
        data2 = New DataTable
        ' The query looks up code_k rows for this user under several OR branches. The first two
        ' compare g and z with code_v1 and code_v2, and each later branch needs g1 > 0 and matches
        ' ever deeper codes up to code_t2.
        data2 = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  (('" & g & "'=code_v1 and '" & z & "'=code_v2   ) or ('" & g & "'=code_v1 and  code_v2=0 )  or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k  and code_m=0 ) or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m and code_t=0 ) or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m  and '" & t1 & "'=code_t and code_t>0 and code_t2=0 )or (  '" & g1 & "'>0 and  '" & g1 & "'=code_g   and '" & k1 & "'=code_k and '" & m1 & "'=code_m  and '" & t1 & "'=code_t and '" & t12 & "'=code_t2 and code_t2>0 ))", ClsFunction.DataType.DataTable)
        ' If any row matches, the code shows the message and returns; it prints only when no row
        ' is found.
        If data2.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_Show_Dafater.print(False, False, "")
    End Sub

    Private Sub TextBox5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        noe = 0
        reset()
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' An exception from Process.Start, such as a missing help file, is caught and ignored,
            ' so the user sees no message.
            System.Diagnostics.Process.Start(buffer & "\helpSh\" & "Help_Shahrdari_files\Page5010.htm")
        Catch ex As Exception

        End Try

    End Sub


    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Form_entakhab_hasab_asli_vabaste12.ShowDialog()
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        ' Editing this text clears g, z and the two linked text boxes, so a value picked earlier
        ' is not kept with the new text.
        g = 0
        z = 0
        TextBox5.Clear()
        TextBox6.Clear()
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' KeyDown fires for every key, so any key pressed here moves focus to TextBox5.
        TextBox5.Focus()
    End Sub
End Class
