Option Compare Text

' The date box's key handler: Enter or Down moves on to the next field (TextBoxX2, by TabIndex).
Partial Public Class Form_sanad_aftatahe
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX2.Focus()
    End Sub
End Class
