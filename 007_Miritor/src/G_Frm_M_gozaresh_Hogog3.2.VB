Imports System.Data.OleDb
Imports DevComponents.DotNetBar2
Imports Microsoft.Office.Interop

Partial Public Class G_Frm_M_gozaresh_Hogog3
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ButtonX1_Click(Nothing, Nothing)
    End Sub

End Class
