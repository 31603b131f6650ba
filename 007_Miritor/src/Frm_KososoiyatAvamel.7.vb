' Deletes the currently selected grid row's record when a context-menu item is clicked, then
' reloads the grid. The value of Combobox_fensaro1 selects which table family is cleared. The
' form-level fields code_a, code_sh, code_b, code_da and code_dy, together with te1.Text, limit
' the delete to the current context. Dbshow must run afterwards so the grid reflects the removed
' rows.
Imports System.Data
Imports System.Data.SqlClient
Imports Miritor.set_data
Imports Calriro.ClsCombo
Imports fensaro
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop
Imports ClassCollection
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The handler is empty, so the menu always opens without being cancelled.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening

    End Sub

    Private Sub حذفخصوصیاتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حذفخصوصیاتToolStripMenuItem.Click
        Try
            ' A missing current row throws here and is reported by the Catch below as a request to
            ' select a row.
            If DataGridView1.CurrentRow.RowIndex < 0 Then Exit Sub
            ' A disabled save button is used as the sign that the data is already registered,
            ' which blocks deletion.
            If SaveToolStripButton.Enabled = False Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Column 2 being NoEdit is treated as the row already being in use elsewhere, which
            ' also blocks deletion.
            If DataGridView1.RootTable.Columns(2).EditType = EditType.NoEdit Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات ردیف فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The indexes pick the tables: 0 is karkard, 1 is mazaya, 2 is kosorat and 3 is
            ' taahodat. Any other index deletes nothing, but the grid is still refreshed.
            If Combobox_fensaro1.SelectedIndex = 0 Then
                ' Val on cell 19 keeps only the leading number, so "12abc" becomes 12 and text
                ' with no leading digits becomes 0. In the cell 0 name, single quotes are doubled
                ' so the value stays inside the N'...' literal.
                objDbfunctions.FunQry(" delete from p_av_karkard_khososiat  where code_makhfi='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_karkard = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If
            If Combobox_fensaro1.SelectedIndex = 1 Then
                ' For indexes 1 to 3 a second delete clears the matching mohasebat rows. Their
                ' code_khososiat is matched to the same cell 19 value that identifies the
                ' khososiat row.
                objDbfunctions.FunQry(" delete from p_av_mazaya_khososiat  where code_makhfi='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_mazaya = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from p_avmazaya_mohasebat  where code_khososiat='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_mazaya = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            End If
            If Combobox_fensaro1.SelectedIndex = 2 Then
                objDbfunctions.FunQry(" delete from p_av_kosorat_khososiat  where code_makhfi='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_kosorat = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from p_avkosorat_mohasebat  where code_khososiat='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_kosorat = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            End If
            If Combobox_fensaro1.SelectedIndex = 3 Then
                objDbfunctions.FunQry(" delete from p_av_taahodat_khososiat  where code_makhfi='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_taahodat = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry(" delete from p_avtaahodat_mohasebat  where code_khososiat='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_taahodat = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            End If
            ' Dbshow runs only if every delete above completes; an exception skips it.
            Dbshow()

        Catch ex As Exception
            ' Every exception lands here, including database failures, and each shows the same
            ' select-a-row message.
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
