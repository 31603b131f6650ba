Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form


    Public Function personel_motabar(ByVal sal As Integer, ByVal mah As String, ByVal code_estekhdam As Integer) As Boolean

        objDbfunctions.FunQry("ALTER FUNCTION [dbo].[personel_motabar_mahane](@date_shoro  char(10) ,@dat_payan char(10) )   RETURNS table  as  return (  SELECT        code_p,(select top(1) name_p + ' ' + family_p  from p_etlate_persnel where p_Ev_Ahkam_Moshakhasat_show.code_p=code_p and p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy    ) as name_k, olaviat,code_estakhdam code_estekhdam, sh_hokm,(select top(1) name_p from p_etlate_persnel where p_Ev_Ahkam_Moshakhasat_show.code_p=code_p  and p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy ) as name_p,(select top(1) family_p from p_etlate_persnel where p_Ev_Ahkam_Moshakhasat_show.code_p=code_p  and p_Ev_Ahkam_Moshakhasat_show.code_a=code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=code_dy ) as family_p, date_ejra, date_sodor, code_a, code_sh, code_b, code_da, code_dy  FROM            dbo.p_Ev_Ahkam_Moshakhasat as p_Ev_Ahkam_Moshakhasat_show where  code_p not in (select code_p from p_Ev_Ahkam_Moshakhasat_show as a where    p_Ev_Ahkam_Moshakhasat_show.code_a=a.code_a and   p_Ev_Ahkam_Moshakhasat_show.code_b=a.code_b  and p_Ev_Ahkam_Moshakhasat_show.code_sh=a.code_sh  and p_Ev_Ahkam_Moshakhasat_show.code_da=a.code_da and   p_Ev_Ahkam_Moshakhasat_show.code_dy=a.code_dy and   a.code_p=p_Ev_Ahkam_Moshakhasat_show.code_p and a.vaziat=N'پایان خدمت' and   a.date_ejra<=@date_shoro and (a.date_atabar>=@dat_payan or a.date_atabar = '' or a.date_atabar is null) and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy )  and code_p not in (select code_p from p_Ev_Ahkam_Moshakhasat_show as c where  p_Ev_Ahkam_Moshakhasat_show.code_p=c.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and (c.vaziat=N'مرخصی پزشکی' or c.vaziat=N'مرخصی بدون حقوق')  and c.date_ejra<= @date_shoro and c.code_p not in ( select code_p from p_Ev_Ahkam_Moshakhasat_show as d where  c.code_p=d.code_p  and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and d.vaziat=N'برگشت از مرخصی'and   d.date_ejra<=@dat_payan and d.olaviat>c.olaviat ) )  and  olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat_show as ol where  p_Ev_Ahkam_Moshakhasat_show.code_p=ol.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and ol.noe_hokm=N'حقوق' and    ol.date_ejra<=@dat_payan  and   ol.date_sodor<=@dat_payan  )  and  olaviat in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat_show as ol where  p_Ev_Ahkam_Moshakhasat_show.code_p=ol.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy and ol.noe_hokm=N'حقوق' and    ol.date_ejra<=@dat_payan and   ol.date_sodor<=@dat_payan and (ol.date_atabar>=@date_shoro  or ol.date_atabar = '' or ol.date_atabar is null))  and code_p  in (select code_p from p_etlate_persnel_show as ep where    g_fal<>'1' and    ep.code_p=p_Ev_Ahkam_Moshakhasat_show.code_p and code_a= p_Ev_Ahkam_Moshakhasat_show.code_a and code_sh= p_Ev_Ahkam_Moshakhasat_show.code_sh and code_b= p_Ev_Ahkam_Moshakhasat_show.code_b and code_da= p_Ev_Ahkam_Moshakhasat_show.code_da and code_dy= p_Ev_Ahkam_Moshakhasat_show.code_dy   ) )", ClsFunction.DataType.DataTable)

        set_mah()
        Dim s, s1 As String


        If Val(mah) < 10 Then mah = "0" & mah
        s1 = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/01")
        Select Case Val(mah)
            Case Is < 7
                s = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/31")
            Case 12
                s = DateFunction.date_rooz(Trim(sal.ToString), Trim(mah.ToString), "")
            Case Else
                s = Trim(Trim(sal.ToString) & "/" & Trim(mah.ToString) & "/30")
        End Select
        personel_motabar = False
        dt_p.Rows.Clear()

        Dim tedah1 As String
        tedah1 = ""
        If TDeh.Text.Trim <> "" Then
            tedah1 = " and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' "
        End If
        Dim dtuser As New DataTable
        dtuser = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & Replace(CStr(set_data.code_karbar), "'", "''") & "' and Sath>'0'  ", ClsFunction.DataType.DataTable)
        If dtuser.Rows.Count > 0 Then
            If Val(dtuser.Rows(0)(0).ToString) = 5 Then
                tedah1 = tedah1 + " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(set_data.code_karbar), "'", "''") & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy  ) "
            End If
            If Val(dtuser.Rows(0)(0).ToString) = 4 Then
                tedah1 = tedah1 + " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(set_data.code_karbar), "'", "''") & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da   ) "
            End If
            If Val(dtuser.Rows(0)(0).ToString) = 3 Then
                tedah1 = tedah1 + " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(set_data.code_karbar), "'", "''") & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b    ) "
            End If
            If Val(dtuser.Rows(0)(0).ToString) = 2 Then
                tedah1 = tedah1 + " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(set_data.code_karbar), "'", "''") & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh   ) "
            End If
            If Val(dtuser.Rows(0)(0).ToString) = 1 Then
                tedah1 = tedah1 + " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & Replace(CStr(set_data.code_karbar), "'", "''") & "' and  personel_motabar_mahane.code_a=code_a   ) "
            End If
        End If

        If set_narmafzar.NoeMali <> 3 Then
            tedah1 = ""
        End If

        Dim qry1 As String = ""
        qry1 = qry1 + " select code_p,name_k,olaviat,code_estekhdam,sh_hokm,date_sodor,date_ejra,(select name_dy from dehyari where personel_motabar_mahane.code_dy=code_dy and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_a=code_a) as name_dy,  code_a, code_sh, code_b, code_da, code_dy,'1' as Noe " & _
                              " from personel_motabar_mahane('" & Replace(s1, "'", "''") & "','" & Replace(s, "'", "''") & "') where code_estekhdam=" & code_estekhdam & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'   " & tedah1 & _
                              "  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & Replace(akhar_mah, "'", "''") & "'  and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy    " & tedah1 & "  )  " & s_code_p & s_name & NoeMohasebe & "   order by family_p  "

        If set_data.name_shercat = "سازمان نمونه" Then

            qry1 = " select code_p,name_k,olaviat,code_estekhdam,sh_hokm,date_sodor,date_ejra,(select name_dy from dehyari where personel_motabar_mahane.code_dy=code_dy and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_a=code_a) as name_dy,  code_a, code_sh, code_b, code_da, code_dy,'1' as Noe " & _
                              " from personel_motabar_mahane('" & Replace(s1, "'", "''") & "','" & Replace(s, "'", "''") & "') where code_estekhdam=" & code_estekhdam & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'   " & tedah1 & _
                               "  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & Replace(akhar_mah, "'", "''") & "'  and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy    " & tedah1 & "  )  " & s_code_p & s_name & NoeMohasebe & "     "

            Dim tedah2 As String = Replace(tedah1, "personel_motabar_mahane.", "personel_motabar_mahaneMorakhsi.")
            qry1 = qry1 & " union  select code_p,name_k,olaviat,code_estekhdam,sh_hokm,date_sodor,date_ejra,(select name_dy from dehyari where personel_motabar_mahaneMorakhsi.code_dy=code_dy and personel_motabar_mahaneMorakhsi.code_da=code_da and personel_motabar_mahaneMorakhsi.code_sh=code_sh and personel_motabar_mahaneMorakhsi.code_b=code_b and personel_motabar_mahaneMorakhsi.code_a=code_a) as name_dy,  code_a, code_sh, code_b, code_da, code_dy,'0' as Noe  from personel_motabar_mahaneMorakhsi('" & Replace(s1, "'", "''") & "','" & Replace(s, "'", "''") & "') where code_estekhdam=" & code_estekhdam & " and code_a='" & Replace(set_data.code_a, "'", "''") & "'   " & tedah2 & _
                "  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & Replace(akhar_mah, "'", "''") & "'  and personel_motabar_mahaneMorakhsi.code_a=code_a   and personel_motabar_mahaneMorakhsi.code_sh=code_sh and personel_motabar_mahaneMorakhsi.code_b=code_b and personel_motabar_mahaneMorakhsi.code_da=code_da and personel_motabar_mahaneMorakhsi.code_dy=code_dy    " & tedah2 & "  )  " & s_code_p & s_name & NoeMohasebe & " "


        End If

        dt_p = objDbfunctions.FunQry(qry1, ClsFunction.DataType.DataTable)

        If dt_p.Rows.Count > 0 Then
            personel_motabar = True
            date_sodor = Trim(dt_p.Rows(0)("date_sodor").ToString)
            date_ejra = Trim(dt_p.Rows(0)("date_ejra").ToString)
        Else
            date_sodor = ""
            date_ejra = ""
        End If
    End Function


    Public Sub dg_show()
        Try
            db_show = False
            add_avamel_toDG()
            set_sabt()
            db_show = True

            If DataGridView1.Rows.Count > 0 Then
                TextboxX_fensaroAll1.Text = DataGridView1.Rows.Count - 1
            Else
                TextboxX_fensaroAll1.Text = 0
            End If

        Catch ex As Exception

        End Try
    End Sub

End Class
