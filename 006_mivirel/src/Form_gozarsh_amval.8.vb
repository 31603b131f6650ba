Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    ' "چاپ - F6": the asset register over the filled ranges (print).
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    ' "بازگشت -Esc"
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
End Class
