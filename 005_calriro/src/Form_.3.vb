' Handles events on this Windows form: each CheckedChanged event raised by c1 calls the form's
' dbshow method.
Partial Public Class Form_ٍErsal
    Inherits System.Windows.Forms.Form

    Private Sub c1_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles c1.CheckedChanged
        Me.dbshow()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
    End Sub
End Class
