Option Compare Text
' db_goroh_show of Form_entakhab_hasab_vabaste11, called by Form_Kh_Pardakht1 and
' Form_Kh_Daryaft2 before the form is shown: it fills dtab with the linked groups
' (ertabat_groh_vabaste, ertabat > 0) of the account that shart names, so a caller can tell
' whether that account has linked sub-accounts, and shows them in the grid.
Partial Public Class Form_entakhab_hasab_vabaste11

    Public Sub db_goroh_show()
        dtab = objDbfunctions.FunQry("select * from ertabat_groh_vabaste where salmali=" & Val(set_data.id_salmali) & " and ertabat > 0 " & shart &
                                     " and code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' order by code_groh", ClsFunction.DataType.DataTable)
        DataGridView1.DataSource = dtab
    End Sub

End Class
