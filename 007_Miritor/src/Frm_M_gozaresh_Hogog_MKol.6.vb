' Clicking toolbar button ToolStripButton7 calls the form's print method.
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits Form

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        print()
    End Sub

End Class
