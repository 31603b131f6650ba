' Handles menu and toolbar clicks on this form by opening other forms as modal dialogs or
' exporting DataGridView1 to Excel; Option Compare Text makes string comparisons in this file
' case-insensitive.
Option Compare Text
Partial Public Class Form_Budget_Pishnahadi_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    Private Sub تنظیماتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیماتToolStripMenuItem.Click
        My.Forms.Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton15_Click(sender As Object, e As EventArgs) Handles ToolStripButton15.Click
        ' noe must be set before ShowDialog so the dialog has the value 2 when it opens.
        My.Forms.Form_entakhab_shand_aCopy.noe = 2
        My.Forms.Form_entakhab_shand_aCopy.ShowDialog()

    End Sub


    Private Sub ToolStripButton7_Click(sender As Object, e As EventArgs) Handles ToolStripButton7.Click
        ExportToExcelKoli(DataGridView1, "")
    End Sub

    Private Sub ToolStripButton10_Click(sender As Object, e As EventArgs) Handles ToolStripButton10.Click
        My.Forms.Form_Budget_Pishnahadi_Refresh.ShowDialog()
    End Sub
End Class
