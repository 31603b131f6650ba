' Opens a dialog for the current record only once it is saved, passing its code and mode "5", then
' clearing both.
Imports Janus.Windows.GridEX
Imports mivirel.Pmsgbox

Partial Public Class Form_Havale_Anbar_riyali
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click

        ' A blank or "-1" TextBox9 means no saved record, so an error shows instead.
        If Not ((Trim(TextBox9.Text) <> "") And (Trim(TextBox9.Text) <> "-1")) Then
            ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_zamayemD1.code_sform = Val(TextBox1.Text)
        Form_zamayemD1.Noe = "5"
        Form_zamayemD1.ShowDialog()
        Form_zamayemD1.Dispose()
        ' Resetting keeps these values from carrying into a later opening.
        Form_zamayemD1.code_sform = "0"
        Form_zamayemD1.Noe = "0"
    End Sub

End Class
