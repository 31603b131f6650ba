' Toolbar handlers that print rows of DataGridView1. One prints the row holding the current cell
' through print_fishTashim2A; the other asks for Yes/No confirmation, then calls print_fish for
' each inner row. Both need more than two grid rows and never print the last row.
Option Strict Off
Option Explicit On
Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click

        Try

            ' Needs exactly one selected row and at least three rows. And evaluates both sides, so
            ' failing either shows the error message.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then

                ' If the current cell is on the last row, GoTo jumps into the Else branch to reuse
                ' its error message.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

                    GoTo dontprint

                End If


                ' The index comes from the current cell, not the selected row.
                print_fishTashim2A(DataGridView1.CurrentCell.RowIndex, "taki")


            Else
dontprint:
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click

        If DataGridView1.Rows.Count > 2 Then
            If Pmsgbox.ShowMessage(1, "آیا می خواهید برای همه پرسنل انتخابی فیش حقوق چاپ شود", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

            ' Skips row 0 and the last row. For example, with 5 rows, i runs from 1 to 3.
            For i = 1 To DataGridView1.Rows.Count - 2

                print_fish(i, "hame")

            Next
        End If
    End Sub

End Class
