' Makes entering any grid cell select its whole row, and empties either text box once its trimmed
' text is "0".
Option Compare Text

Partial Public Class Form_shomaregozari_asnad1
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellEnter(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' CurrentRow can be Nothing, so any exception here is swallowed.
            Me.DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub


    Private Sub TextBox1_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox1.TextChanged
        ' Clearing raises TextChanged again with empty text, which fails the test, so it stops
        ' there.
        If Trim(TextBox1.Text) = "0" Then TextBox1.Clear()
    End Sub

    Private Sub TextBox2_TextChanged(sender As Object, e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "0" Then TextBox2.Clear()
    End Sub

End Class
