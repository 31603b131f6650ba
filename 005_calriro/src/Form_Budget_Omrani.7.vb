' Handles a toolbar button click by handing DataGridView1 to the shared
' ClsFunction.ExportToExcelKoli helper.
Imports calriro.namfunction
Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports Janus.Data.v3
Imports Fensaro

Partial Public Class Form_Budget_Omrani
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' The grid is passed without any check, so an empty grid still goes to the helper.
        ClsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub
End Class
