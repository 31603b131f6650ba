Partial Class Form_entakhab_hasab_pardakht
    ' from Form_entakhab_hasab_asli_vabaste.vb (twin form)
    Private Sub db_goroh_show()

        ' ShartCodeHesab is spliced directly in front of "salmali". For the SQL to parse, it must
        ' be empty or a complete condition that ends with a connector.
        dtab = objDbfunctions.FunQry("select * from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

        ' Unbinding first and turning off AutoGenerateColumns keeps the designer columns. Fields
        ' are then mapped by column position, so the hidden columns 6 to 10 carry the codes that
        ' dv_show filters on.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "code_h"
        DataGridView1.Columns(1).DataPropertyName = "name_h"

        DataGridView1.Columns(2).DataPropertyName = "code_hm"
        DataGridView1.Columns(3).DataPropertyName = "name_m"

        DataGridView1.Columns(4).DataPropertyName = "code_hk"
        DataGridView1.Columns(5).DataPropertyName = "name_k"

        DataGridView1.Columns(6).DataPropertyName = "code_g"
        DataGridView1.Columns(7).DataPropertyName = "code_k"
        DataGridView1.Columns(8).DataPropertyName = "code_m"
        DataGridView1.Columns(9).DataPropertyName = "code_t"
        DataGridView1.Columns(10).DataPropertyName = "code_t2"

        ' Leaves no row current after a reload, and a failure to clear is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

End Class
