' Each print label on this form's toolstrip takes the grid row under the current cell and passes
' its index, with the fixed argument "taki", to one of five print_fishTashim routines. All five
' click handlers share one guard. Exactly one row must be selected, the grid must hold more than
' two rows, and the current cell must not sit on the last row. If any of these fails, the handler
' shows the same no-personnel-selected error dialog. Exceptions raised during the call are caught
' and their message is shown in that dialog style rather than propagated. A separate button
' exports the whole grid to Excel.
Partial Public Class G_Frm_M_gozaresh_Hogog_M3
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel1.Click


        Try
            ' And does not short-circuit, so both conditions are always evaluated. Rows.Count > 2
            ' demands at least three rows, so a grid with one or two rows is rejected even when a
            ' row is selected.
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                ' The last row is never passed on. For example, with three rows (indices 0 to 2),
                ' index 2 jumps to the error while 0 and 1 reach the print call.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

                    ' Jumps to the xx label inside the Else branch, so the last-row case reuses
                    ' the same error message instead of repeating it.
                    GoTo xx
                End If


                ' The row comes from the current cell, not from the SelectedRows collection
                ' checked above.
                print_fishTashim(DataGridView1.CurrentCell.RowIndex, "taki")


            Else
xx:
                ' Reached both when the guard fails and through the GoTo. It shows the error with
                ' right-aligned text for the Persian message.
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Catch ex As Exception
            ' Any failure in the guard or the print routine lands here. Only the exception message
            ' is shown, and nothing is rethrown.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripLabel2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel2.Click


        Try
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

                    GoTo xx
                End If


                ' Same guard and error path as the first handler; only the called routine differs.
                print_fishTashim2(DataGridView1.CurrentCell.RowIndex, "taki")


            Else
xx:
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripLabel5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel5.Click

        Try
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

                    GoTo xx
                End If


                ' Label 5 maps to routine 5. The handlers are not in label order, since labels 3
                ' and 4 appear further down.
                print_fishTashim5(DataGridView1.CurrentCell.RowIndex, "taki")


            Else
xx:
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripLabel3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel3.Click

        Try
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

                    GoTo xx
                End If


                print_fishTashim3(DataGridView1.CurrentCell.RowIndex, "taki")


            Else
xx:
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        'خروج به اکسل
        If DataGridView1.Rows.Count > 0 Then
            ' Exports only when the grid has at least one row. Unlike the print handlers, it needs
            ' no selection and has no Try block, so an export error is not caught here.
            ClsFunction.ExportToExceldgolde(DataGridView1)
        End If
    End Sub

    Private Sub ToolStripLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripLabel4.Click

        Try
            If DataGridView1.SelectedRows.Count = 1 And DataGridView1.Rows.Count > 2 Then
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then

                    GoTo xx
                End If


                ' Routine 4 follows the same guard and error path as the other four print
                ' handlers.
                print_fishTashim4(DataGridView1.CurrentCell.RowIndex, "taki")


            Else
xx:
                Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
