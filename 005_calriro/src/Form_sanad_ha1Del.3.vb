' When the form closes, it resets shared counters, commits any pending grid edit, calls bar on
' Form_moro_asnad1 if that form is shown, and clears the text box.
Imports calriro.fensaroTexbox

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub Form_sanad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        set_data.code_s = 0
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Any exception is swallowed, so the TextBox1 clear and the shomare_sanad reset below
        ' still run.
        Try
            If Form_moro_asnad1.Visible Then Form_moro_asnad1.bar()
        Catch ex As Exception

        End Try
        TextBox1.Clear()
        Form_show.shomare_sanad = 0
    End Sub

    Private Sub Form_sanad_h_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F4 Then
            Exit Sub
        End If
    End Sub


End Class
