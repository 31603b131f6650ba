' Handlers for a personnel grid on a Windows form. A click or double-click copies five codes from
' the selected row (cells 9 to 13) into set_data and checks that the person in cell 2 still exists
' in p_etlate_persnel under those codes. If the person is gone, the user sees an error and the
' first grid is reloaded. If the person exists, a click goes on to dg2_show and a double-click
' goes on to reset_n. Enter, Up and Down call dg2_show directly, with no codes re-read and no
' existence check.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Click

        ' Stops before any cell access when DataGridView1.Row is negative.
        If DataGridView1.Row < 0 Then
            Exit Sub
        End If
        Try
            ' Any exception while reading cells 9 to 13 or calling setSalmali is swallowed, so
            ' set_data keeps whatever codes it already held and the lookup below runs with them.
            set_data.code_a = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)
            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception

        End Try

        ' Single quotes in each value are doubled so they stay inside the SQL string literals. All
        ' five codes plus the person code from cell 2 must match.
        Dim dr As DataTable = ObjDBfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" + Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") + "'      and code_a='" + Replace(set_data.code_a, "'", "''") + "'  and code_sh='" + Replace(set_data.code_sh, "'", "''") + "' and code_b='" + Replace(set_data.code_b, "'", "''") + "' and code_da='" + Replace(set_data.code_da, "'", "''") + "' and code_dy='" + Replace(set_data.code_dy, "'", "''") + "'     ", ClsFunction.DataType.DataTable)
        ' No matching row means the person was deleted by another user. After the error message,
        ' dg1_show reloads the grid and the method returns before dg2_show.
        If dr.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            dg1_show()
            Exit Sub
        End If

        dg2_show()

    End Sub

    '==============================================================================================================
    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        ' Because this runs on KeyUp, an arrow key has already moved the current row, so dg2_show
        ' works from the newly selected row.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Up Then

            dg2_show()

        End If

        If e.KeyCode = Keys.Right Then

            t1.Focus()

        End If

    End Sub

    '==============================================================================================================
    Private Sub DataGridView1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDoubleClick
        If DataGridView1.Row < 0 Then
            Exit Sub
        End If
        Try
            set_data.code_a = Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            set_data.code_sh = Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            set_data.code_b = Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString)
            set_data.code_da = Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString)
            set_data.code_dy = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)
            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception

        End Try

        ' Same lookup and existence check as the Click handler.
        Dim dr As DataTable = ObjDBfunctions.FunQry("select code_p FROM p_etlate_persnel where  code_p='" + Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") + "'      and code_a='" + Replace(set_data.code_a, "'", "''") + "'  and code_sh='" + Replace(set_data.code_sh, "'", "''") + "' and code_b='" + Replace(set_data.code_b, "'", "''") + "' and code_da='" + Replace(set_data.code_da, "'", "''") + "' and code_dy='" + Replace(set_data.code_dy, "'", "''") + "'     ", ClsFunction.DataType.DataTable)
        If dr.Rows.Count < 1 Then

            Pmsgbox.ShowMessage(1, " پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            dg1_show()
            Exit Sub
        End If

        ' Only a double-click on a person who still exists reaches reset_n.
        reset_n()

    End Sub

End Class
