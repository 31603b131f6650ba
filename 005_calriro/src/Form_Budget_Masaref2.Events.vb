Option Compare Text

Partial Public Class Form_Budget_Masaref2

    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles Me.Load
        set_data.SetCodeBodje()
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LabelX28.Text = ArgaBe
        set_jammablag()
    End Sub

End Class
