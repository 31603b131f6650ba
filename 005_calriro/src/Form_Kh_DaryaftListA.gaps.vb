Option Compare Text
Imports System.Data.SqlClient
' DbShow1 of Form_Kh_DaryaftListA, called when Form_entakhab_hasab_asli has chosen the income
' account (code_*_daramad, t9/t10) and on every key in the name box TextboxX_chekad1.
Partial Public Class Form_Kh_DaryaftListA
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lists the people (linked sub-accounts, zirgroh_vabaste) tied to the income account, those
    ''' whose name holds the text of TextboxX_chekad1 (all when it is empty), in
    ''' the columns the print routines read:
    ''' 1 name, 6-10 account, 11 group, 12 sub-group, 13 the tick that picks rows to print.
    ''' </summary>
    Public Sub DbShow1()
        Dim cmd As New SqlCommand("SELECT 0 as r, z.name_m, ltrim(str(e.code_groh)) + ltrim(str(e.code_zirgroh)) as code_hv, e.code_v, e.code_h, e.DarsadMoharekat, e.code_g, e.code_k, e.code_m, e.code_t, e.code_t2, e.code_groh, e.code_zirgroh, cast(0 as bit) as En " &
                                  "FROM ertabat_zirgroh_vabaste as e LEFT OUTER JOIN zirgroh_vabaste as z ON z.salmali=e.salmali and z.code_groh=e.code_groh and z.code_m=e.code_zirgroh and z.code_a=e.code_a and z.code_sh=e.code_sh and z.code_b=e.code_b and z.code_da=e.code_da and z.code_dy=e.code_dy " &
                                  "where e.ertabat>0 and e.salmali=@salmali and e.code_g=@g and e.code_k=@k and e.code_m=@m and e.code_t=@t and e.code_t2=@t2 and e.code_a=@code_a and e.code_sh=@code_sh and e.code_b=@code_b and e.code_da=@code_da and e.code_dy=@code_dy " &
                                  "and (@name='' or z.name_m like '%' + @name + '%') order by e.code_groh, e.code_zirgroh", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@g", code_g_daramad)
        cmd.Parameters.AddWithValue("@k", code_k_daramad)
        cmd.Parameters.AddWithValue("@m", code_m_daramad)
        cmd.Parameters.AddWithValue("@t", code_t_daramad)
        cmd.Parameters.AddWithValue("@t2", code_t2_daramad)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.Parameters.AddWithValue("@name", Trim(TextboxX_chekad1.Text))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        For i As Integer = 0 To dt.Rows.Count - 1
            dt.Rows(i)("r") = i + 1
        Next
        GridEX1.DataSource = dt
    End Sub

End Class
