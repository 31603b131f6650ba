' Responds to clicks on ToolStripButton1 of the filter form by running nomayesh.
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Form_Kh_Odat_Filter
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
   Handles ToolStripButton1.Click
        ' The sender and event arguments are not passed on.
        nomayesh()

    End Sub

End Class
