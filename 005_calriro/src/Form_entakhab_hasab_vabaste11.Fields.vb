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
End Class
