Option Compare Text

Partial Public Class Form_entakhab_hasab_vabaste11

    ''' <summary>
    ''' Loads into dtab (and the grid) the linked sub-groups of an account: the rows of
    ''' ertabat_zirgroh_vabaste in force for the fiscal year and organisation, narrowed by the
    ''' caller's shart (" and (code_g=... and code_t2=...)"), with each sub-group's name. Callers
    ''' test dtab.Rows.Count to learn whether the account has linked sub-groups.
    ''' </summary>
    Public Sub db_goroh_show()
        Dim sql As String = "select code_v, name_m, code_groh, code_zirgroh, code_m1, code_m2, code_m3, code_g, code_k, code_m, code_t, code_t2 from (" &
            "select e.code_v, x.name_m, e.code_groh, e.code_zirgroh, e.code_m1, e.code_m2, e.code_m3, e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.ertabat," &
            " e.salmali, e.code_a, e.code_sh, e.code_b, e.code_da, e.code_dy from ertabat_zirgroh_vabaste as e left join zirgroh_vabaste as x on x.code_groh=e.code_groh" &
            " and x.code_m=e.code_zirgroh and x.code_m1=e.code_m1 and x.code_m2=e.code_m2 and x.code_m3=e.code_m3 and x.salmali=e.salmali and x.code_a=e.code_a" &
            " and x.code_sh=e.code_sh and x.code_b=e.code_b and x.code_da=e.code_da and x.code_dy=e.code_dy) as a" &
            " where ertabat>0 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & shart &
            " order by code_groh, code_zirgroh, code_m1, code_m2, code_m3"
        dtab = New DataTable
        Try
            Using cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd.Parameters.AddWithValue("@code_a", code_a & "")
                cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
                cmd.Parameters.AddWithValue("@code_b", code_b & "")
                cmd.Parameters.AddWithValue("@code_da", code_da & "")
                cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
                Using da As New SqlClient.SqlDataAdapter(cmd)
                    da.Fill(dtab)
                End Using
            End Using
        Catch ex As Exception
        End Try
        DataGridView1.DataSource = dtab
    End Sub

End Class
