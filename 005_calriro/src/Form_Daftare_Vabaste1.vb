Option Compare Text

Partial Public Class Form_Daftare_Vabaste1
    Inherits System.Windows.Forms.Form

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Commas are stripped before CDec so the text can be re-parsed, e.g. "1234,567" becomes
        ' "1,234,567". Setting Text here raises TextChanged again, and the second pass yields the
        ' same string.
        TextBox7.Text = Format(CDec(Replace(TextBox7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end for continued typing.
        TextBox7.SelectionStart = Len(TextBox7.Text)
        TextBox8.Text = TextBox7.Text
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        TextBox8.Text = Format(CDec(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox8.SelectionStart = Len(TextBox8.Text)
    End Sub
    Private Sub Form_Daftare_Vabaste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If

        If e.KeyCode = Keys.F6 Then
            ' Printing requires a chosen account.
            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Form_Show_Dafater.print(False, False, "")
        End If
    End Sub
End Class
