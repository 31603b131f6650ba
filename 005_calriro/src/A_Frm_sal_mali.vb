Option Compare Text

Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBoxX1 As calriro.fensaroTexbox.TextboxX_fensaro

#Region "& delete_t_chek"

    Private Function delete_t_chek() As Boolean
        Dim k As Boolean = False
        Dim dt As New DataTable
        Dim str As String = ""
        Dim salmaliText As String = Trim(TextBoxX1.Text).Replace("'", "''")

        If DataGridView1.Rows.Count = 1 Then
            str = "SELECT code_g,'1' FROM p_shobe where " & _
                 "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                 "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'2' FROM p_shobe where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'3' FROM p_av_moarefi_mazaya where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'4' FROM p_mazaya_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'5' FROM p_av_moarefi_kosorat where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'6' FROM p_kosorat_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'7' FROM p_av_moarefi_taahodat where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'8' FROM p_taahodat_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'9' FROM p_av_moarefi_vam where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'10' FROM p_vam_estekhdam_hesab where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_g,'11' FROM p_av_vam_fardi where " & _
                "((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "


            str &= " union SELECT code_ghp,'12' FROM p_ep_hasab where " & _
                "((cast(code_ghp as char(10))+'/' + cast(code_khp as char(10))+'/' + cast(code_mhp as char(10))+'/' + cast(code_thp as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_ghp as char(10))+'/' + cast(code_khp as char(10))+'/' + cast(code_mhp as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_gep,'13' FROM p_ep_hasab where " & _
                "((cast(code_gep as char(10))+'/' + cast(code_kep as char(10))+'/' + cast(code_mep as char(10))+'/' + cast(code_tep as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_gep as char(10))+'/' + cast(code_kep as char(10))+'/' + cast(code_mep as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_galalhasabh,'14' FROM p_ep_hasab where " & _
                "((cast(code_galalhasabh as char(10))+'/' + cast(code_kalalhasabh as char(10))+'/' + cast(code_malalhasabh as char(10))+'/' + cast(code_talalhasabh as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_galalhasabh as char(10))+'/' + cast(code_kalalhasabh as char(10))+'/' + cast(code_malalhasabh as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "

            str &= " union SELECT code_galalhasabe,'15' FROM p_ep_hasab where " & _
                "((cast(code_galalhasabe as char(10))+'/' + cast(code_kalalhasabe as char(10))+'/' + cast(code_malalhasabe as char(10))+'/' + cast(code_talalhasabe as char(10)))  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + cast(code_t as char(10))) from tafsili_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) " & _
                "or  ((cast(code_galalhasabe as char(10))+'/' + cast(code_kalalhasabe as char(10))+'/' + cast(code_malalhasabe as char(10))+'/' + '0')  in  ( select (cast(code_g as char(10))+'/' + cast(code_k as char(10))+'/' + cast(code_m as char(10))+'/' + '0') from moein_hasab where salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ) ) "
        End If

        If str = "" Then
            str &= "  select code_g,'16' from sanad2 where noe_atf like 's%'  and  salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "
        Else
            str &= " union select code_g,'17' from sanad2 where noe_atf like 's%'  and  salmali='" & salmaliText & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    "
        End If

        If str <> "" Then
            Try
                dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
            Catch ex As Exception
            End Try

            If dt.Rows.Count > 0 Then

            End If
        End If

        k = True

        Return k
    End Function

#End Region

End Class
