' Toolbar handlers for the grid of personnel rows: one prints a slip via print_fish for the
' current row, one prints for every row between the first and the last after a Yes/No prompt, and
' one exports through ClsFunction.
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, _
                                       ByVal e As System.EventArgs)
        ' Needs exactly one selected row and more than two rows in total; And evaluates both
        ' conditions.
        If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
            ' The grid's last row is never printed.
            If DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then
                print_fish(DataGridView1.CurrentCell.RowIndex, "taki", False)
                Exit Sub
            End If
        End If
        ' Reached whenever a check fails, because a successful print exits first.
        Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If DataGridView1.Rows.Count > 2 Then
            ' Answering No stops before anything prints.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید برای همه پرسنل انتخابی فیش حقوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            ' Skips index 0 and the last row; with 5 rows, rows 1 to 3 print.
            For v As Integer = 1 To DataGridView1.Rows.Count - 2
                print_fish(v, "hame", False)
            Next
        End If
    End Sub


    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        ' Exports only when the grid has at least one row.
        If DataGridView1.Rows.Count > 0 Then ClsFunction.ExportToExcelFrm_M_gozaresh_Hogog_MKol()
    End Sub


End Class
