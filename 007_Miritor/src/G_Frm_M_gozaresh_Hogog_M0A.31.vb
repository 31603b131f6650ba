' Handles one menu command that checks the grid selection and, if it passes, sends the current
' row's index to print_fish with "taki" and True; every exception raised along the way is shown in
' a right-aligned error box rather than propagated.
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports Microsoft.Office.Interop
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    Private Sub یکپرسنلکارکناندائمیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یکپرسنلکارکناندائمیToolStripMenuItem.Click
        Try
            ' Exactly one row must be selected, and the grid needs more than two rows; otherwise
            ' the same error is shown as for the last row.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                ' The last row index is refused, so with 3 rows only indices 0 and 1 reach
                ' print_fish.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
                Else
                    print_fish(DataGridView1.CurrentCell.RowIndex, "taki", True)
                End If
            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)
            End If
        Catch ex As Exception
            ' Exceptions from print_fish land here too.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbOKOnly)

        End Try
    End Sub

End Class
