' Two menu handlers print a slip for the grid row under the current cell, using print_fish or
' print_fishA5 with mode "taki". Each checks the selection before printing and shows both
' validation failures and exceptions through Pmsgbox rather than letting them propagate.
Partial Public Class Frm_M_gozaresh_Hogog_MKol
    Inherits System.Windows.Forms.Form

    Private Sub یکپرسنلکارکناندائمیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یکپرسنلکارکناندائمیToolStripMenuItem.Click
        Try
            ' Printing needs exactly one selected row, more than two rows in the grid, and a
            ' current cell that is not on the last row; with 3 rows, indices 0 and 1 pass and
            ' index 2 is refused.
            If (DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2) AndAlso DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then
                print_fish(DataGridView1.CurrentCell.RowIndex, "taki", True)
            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub یکپرسنلA5ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles یکپرسنلA5ToolStripMenuItem.Click
        Try
            If (DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2) AndAlso DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then
                print_fishA5(DataGridView1.CurrentCell.RowIndex, "taki", False)
            ElseIf DataGridView1.Rows.Count > 0 And Not (Me.Visible) Then
                print_fishA5(1, "taki", False)
            Else
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            ' Exceptions from the check or from the print call end here and are shown in the same
            ' error dialog.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
