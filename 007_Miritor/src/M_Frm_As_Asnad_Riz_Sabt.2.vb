' Posts a chosen voucher from this picker grid into the detail records of whichever calling form
' is open, once the user confirms and the accounts are not closed. The button click, a grid
' double-click and the Enter key all call entakab. entakab first checks for a selected row, then
' checks closure through test_bastan_hesab, asks for confirmation, and checks closure again. It
' then hands the first cell of the current row to the insert routine for each calling form that is
' visible. max_row works out the next row number in sanad2 for one voucher, using the same shared
' code fields that are used as filters.
Partial Public Class M_Frm_As_Asnad_Riz_Sabt
    Inherits System.Windows.Forms.Form

    Private Function max_row(ByVal code_s As Integer) As Integer
        Dim v As Integer = 1
        Dim Dt As New DataTable
        ' String codes have their apostrophes doubled so they can sit inside the quoted SQL
        ' literals; id_salmali and code_s are added as they stand.
        Dt = objDbfunctions.FunQry("select max(r) from sanad2 where salmali='" & id_salmali & "'      and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  and code_s='" & code_s & "'", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            ' The row number is one past the stored maximum. If the current maximum is 7, the
            ' result is 8. A null maximum becomes 0 through Val, which gives 1.
            v = Val(Dt.Rows(0).Item(0).ToString) + 1
        End If
        Return v
    End Function
    Private Function test_bastan_hesab() As Boolean
        Dim v As Boolean = True
        Dim Dt As New DataTable
        ' Any sanad_kol row with noe 1 or 2 for this fiscal year and these codes counts as a
        ' closed account, so posting is refused and an error is shown.
        Dt = objDbfunctions.FunQry("select  * from  sanad_kol where  (noe='1' or  noe='2') AND salmali='" & id_salmali & "'      and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If Dt.Rows.Count > 0 Then
            v = False
            ShowMessage(1, " حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Return v
    End Function
    Private Sub entakab()

        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        If test_bastan_hesab() = False Then
            Exit Sub
        End If
        If ShowMessage(1, "آیا می خواهید سند فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The closure check runs again after the dialog so that a closing entry made while the
        ' user was deciding still stops the insert.
        If test_bastan_hesab() = False Then
            Exit Sub
        End If
        ' More than one calling form can be visible at once, so several inserts may run. The ID
        ' comes from CurrentRow, not from SelectedRows.
        If M_Frm_As_Asnad_Riz.Visible = True Then
            insert_sanad2_Form_As_Asnad_Riz(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
        If M_Frm_As_Pardakht_Hogog1A.Visible = True Then
            insert_sanad2_Form_As_Pardakht_Hogog(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
        If M_Frm_As_Pardakht_Hogog1.Visible = True Then
            insert_sanad2_Form_As_Pardakht_HogogM(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
        If M_Frm_As_Pardakht_Vam.Visible = True Then
            insert_sanad2_Form_As_Pardakht_Vam(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
        If M_Frm_As_Pardakht_alalhasab.Visible = True Then
            insert_sanad2_Form_As_Pardakht_alalhasab(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
        If Form_P_Pardakhte_Maliat.Visible = True Then
            insert_sanad2_Form_p_pardakhtmaliat(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
        ' This form reuses the same insert routine as M_Frm_As_Pardakht_Vam.
        If D_Frm_Av_Vam_Fardi.Visible = True Then
            insert_sanad2_Form_As_Pardakht_Vam(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then entakab()
    End Sub

End Class
