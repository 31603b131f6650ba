Option Compare Text

' Handlers of Form_sorataglam2 that nothing joined, written after the same controls of its sibling
' Form_soratvazyat and after this form's own key order (TextBox2, TIdBank, TextBoxX4, ComboBox19).
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Private Sub TIdBank_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TIdBank.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli_vabaste.noe = 1
            Form_entakhab_hasab_asli_vabaste.ShowDialog()
        End If
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX4.Focus()
    End Sub

    ' The voucher view reads this sheet's voucher number (t4) as it opens.
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If Val(t4.Text) > 0 Then
            If Not Form_sanad_ha1a.Visible Then
                Form_sanad_ha1a.ShowDialog()
            End If
        End If
    End Sub

    ' The sheet's attachments; Form_soratvazyat keeps its own under Noe 2, these sheets under Noe 1.
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Val(TextboxX_fensaro4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "برگه فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_zamayemS1.Noe = 1
            Form_zamayemS1.code_s = Val(TextBox1.Text)
            Form_zamayemS1.ShowDialog()
            Form_zamayemS1.Dispose()
        End If
    End Sub
End Class
