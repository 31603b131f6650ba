' Sends mouse clicks and Space-key releases on CheckBox4 to the shared CheckBox1_ClickA routine,
' so both kinds of input run the same handling.
Partial Public Class Frm_tarif_karbarDehyari1
    Inherits System.Windows.Forms.Form

    Private Sub CheckBox4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        CheckBox1_ClickA()
    End Sub

    Private Sub CheckBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox4.KeyUp
        If e.KeyCode = Keys.Space Then
            CheckBox1_ClickA()
        End If
    End Sub
End Class
