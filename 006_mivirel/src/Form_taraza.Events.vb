' Handlers of Form_taraza that nothing joined.
Partial Public Class Form_taraza
    ''' <summary>بازگشت: closes the trial-balance window, as ToolStripButton2 does.</summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
End Class
