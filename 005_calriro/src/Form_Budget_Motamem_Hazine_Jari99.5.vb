' Lets the user edit a budget grid row through a modal dialog and keeps the grid's totals in step.
' A click on column 11 of a data row opens Form_Budget_M_Hazine_JariE99, reads its t2 amount back
' into column 5, and saves that cell. It then re-sums column 5 into the last row and TextBoxX4 and
' calls set_jammablag. Other handlers open a settings dialog and export the grid to Excel.
Option Compare Text
Imports System.Data.DataRowExtensions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient


Imports calriro.clsFunction
Imports Janus.Windows
Imports Janus.Windows.GridEX

Partial Public Class Form_Budget_Motamem_Hazine_Jari99
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        Try
            ' The last row holds the column 5 total written below, so clicking it opens nothing.
            If DataGridView1.CurrentRow.Index = DataGridView1.Rows.Count - 1 Then Exit Sub
            If DataGridView1.CurrentCell.ColumnIndex = 11 Then


                ' When NoeMali is 3, a row whose column 7 value is 1 gets an error message and no
                ' dialog.
                If NoeMali = 3 Then
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim) = 1 Then
                        Pmsgbox.ShowMessage(1, "حساب فوق در سطح وابسته نمی باشد", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                Form_Budget_M_Hazine_JariE99.Text = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim
                Form_Budget_M_Hazine_JariE99.OfficeFormAdorner1.DocumentName = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim & " _ " & DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim
                Form_Budget_M_Hazine_JariE99.Noe = 3

                ' The clicked row index is kept for the cell save and for restoring the selection
                ' at the end.
                Dim rowindex As Integer = DataGridView1.CurrentRow.Index
                Form_Budget_M_Hazine_JariE99.ShowDialog()
                Try
                    ' Both Latin and Arabic commas are stripped before Val, so "1,250،000" becomes
                    ' 1250000; any parse or save error is swallowed.
                    DataGridView1.CurrentRow.Cells(5).Value = Val(Form_Budget_M_Hazine_JariE99.t2.Text.Replace(",", "").Replace("،", ""))
                    BudgetGrid.SaveCell(DataGridView1, "budje_pishnahadi_hazinejari", rowindex, 5)
                Catch ex As Exception

                End Try
                Form_Budget_M_Hazine_JariE99.Dispose()

                Try
                    If DataGridView1.Rows.Count > 0 Then
                        Dim jam_mablag As Double = 0
                        ' This skips the totals row; data rows of 100 and 250 give 350 in both the
                        ' last row and TextBoxX4.
                        For i = 0 To DataGridView1.Rows.Count - 2
                            jam_mablag += Val(DataGridView1.Rows(i).Cells(5).Value.ToString)
                        Next
                        DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(5).Value = jam_mablag

                        TextBoxX4.Text = jam_mablag

                    End If
                Catch ex As Exception
                End Try

                set_jammablag()
                ' The focus returns to column 11 of the edited row.
                DataGridView1.CurrentCell = DataGridView1.Rows(rowindex).Cells(11)
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Form_Budget_Motamem_Hazine_Jari99_LocationChanged(sender As Object, e As EventArgs) Handles Me.LocationChanged

    End Sub


    Private Sub تنظیماتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        clsFunction.ExportToExcelKoli(DataGridView1, "")
    End Sub

End Class
