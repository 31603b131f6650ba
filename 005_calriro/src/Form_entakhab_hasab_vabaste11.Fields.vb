Partial Public Class Form_entakhab_hasab_vabaste11
    ''' <summary>
    ''' The related parties (ertabat_zirgroh_vabaste_show) of this year and village that the caller's
    ''' condition (shart: the account's codes, optionally code_v) leaves; callers test dtab.Rows.Count.
    ''' </summary>
    Public Sub db_goroh_show()
        dtab = objDbfunctions.FunQry("select * from ertabat_zirgroh_vabaste_show where salmali=" & Val(set_data.id_salmali) & " and ertabat > 0 and code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & shart & " order by code_groh,code_zirgroh", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = dtab
    End Sub

    Private Sub Form_entakhab_hasab_vabaste11_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_goroh_show()
    End Sub

    ''' <summary>
    ''' Hands the chosen party (double click or Enter) to the cheque grid that asked for it, the
    ''' receipt's (Form_Kh_Daryaft2, F1 in column 9) or the income slip's (Form_Kh_Daramad1, a typed
    ''' code with several parties): the row's cells 9, 23 and 24 (11, 30 and 31 for the counter
    ''' account) take its code, group and party, as their single-match branch (test_h_v_1) sets them.
    ''' </summary>
    Private Sub entakhab()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRowView = CType(DataGridView1.CurrentRow.DataRow, DataRowView)
        Dim grid As DataGridView = If(Form_Kh_Daryaft2.Visible, Form_Kh_Daryaft2.DataGridView1, If(Form_Kh_Daramad1.Visible, Form_Kh_Daramad1.DataGridView1, Nothing))
        If grid IsNot Nothing AndAlso grid.CurrentCell IsNot Nothing Then
            Dim c As Integer = If(grid.CurrentCell.ColumnIndex = 11, 11, 9)
            grid.CurrentRow.Cells(c).Value = Trim(r("code_groh") & "") & Trim(r("code_zirgroh") & "")
            grid.CurrentRow.Cells(If(c = 11, 30, 23)).Value = Val(r("code_groh") & "")
            grid.CurrentRow.Cells(If(c = 11, 31, 24)).Value = Val(r("code_zirgroh") & "")
            If Form_Kh_Daryaft2.Visible Then Form_Kh_Daryaft2.sabt2()
            Close()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then e.Handled = True : entakhab()
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
