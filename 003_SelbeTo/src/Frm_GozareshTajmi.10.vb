' Builds and shows the bodje_p_8 Crystal report for the selected fiscal year (set_data.id_salmali)
' by filling the "tafrig" table of a new amar dataset. The table is two-sided. Columns 0–3 and 9
' list income items and their split between the sahm_jari_m share and the remainder. Columns 4–7
' and 10 list expenditure figures and reuse the same rows by index, adding rows only when the
' income side ran out. Every query is narrowed by ClsFunction.SetSelectDeh. chap_samat is True
' only while the report object is built and bound, and the finished report goes into
' Form_gozaresh.CrystalReportViewer1.
Imports SelbeTo.modPublic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Sub Print8_2()
        Dim dt As New DataTable, dt1 As New DataTable, radif_t As Integer

        ' radif_t goes into column 8 and is incremented only when a row is added, so rows are
        ' numbered 1, 2, 3… in creation order.
        radif_t = 1
        Dim rp As New amar
        rp.Tables("tafrig").Rows.Clear()

        Dim jam_kol As Double, jam_jari As Double, jam_omrani As Double, ob_8 As bodje_p_8

        Dim sql As String = "", sum_daramad As Decimal

        ' Per-row split inside the SQL, for example mab_boje_m=1000 with sahm_jari_m=30 gives
        ' sahm_jar=ROUND(300,0)=300 and sahm_omrani=ROUND(1000*70/100,0)=700; these are then
        ' summed per group, and HAVING keeps only the selected year.
        dt = objDbfunctions.FunQry("SELECT      name_m , SUM(mab_boje_m) AS jam_d, " & _
                                     "   SUM(ROUND(mab_boje_m * sahm_jari_m / 100, 0)) AS sahm_jar, SUM(ROUND(mab_boje_m * (100 - sahm_jari_m) / 100, 0)) AS sahm_omrani,code_hm " & _
                                     "   FROM  budje_pishnahadi_daramad_show " & ClsFunction.SetSelectDeh("budje_pishnahadi_daramad_show").Replace("and", " where ") & _
                                 " GROUP BY name_m, code_g, code_k, code_m,salmali,code_hm  HAVING         salmali=" & Val(set_data.id_salmali) & "  ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)


        Dim j As Integer = 0
        sum_daramad = 0
        If (dt.Rows.Count > 0) Then
            For j = 0 To dt.Rows.Count - 1
                ' Column 9 carries code_hm of the income item; columns 4–8 and 10 start empty or
                ' zero so the expenditure side can overwrite them later.
                rp.Tables("tafrig").Rows.Add(Trim(dt.Rows(j).Item(0).ToString), Val(dt.Rows(j).Item(1).ToString), _
                                             Val(dt.Rows(j).Item(2).ToString), Val(dt.Rows(j).Item(3).ToString), "", 0, 0, 0, radif_t, Trim(dt.Rows(j).Item(4).ToString), "")
                jam_kol = jam_kol + Val(dt.Rows(j).Item(1).ToString)
                jam_jari = jam_jari + Val(dt.Rows(j).Item(2).ToString)
                jam_omrani = jam_omrani + Val(dt.Rows(j).Item(3).ToString)
                radif_t = radif_t + 1
                ' sum_daramad accumulates the same column as jam_kol, but as Decimal, for the
                ' sum_k_daramad parameter.
                sum_daramad = sum_daramad + Val(dt.Rows(j).Item(1).ToString)
            Next

            ' The income total row follows the detail rows, so it shifts down as the number of
            ' income items grows.
            rp.Tables("tafrig").Rows.Add("جمع درآمدهاي عمومي دهياري", jam_kol, jam_jari, jam_omrani, "", 0, 0, 0, radif_t, "", "")
            radif_t = radif_t + 1
            ' A SUM over no rows returns NULL, which ToString makes empty and Val turns into 0.
            dt = objDbfunctions.FunQry("select sum (mab_mosavab) from budje_pishnahadi_hazinejari_show where   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show"), ClsFunction.DataType.DataTable)
            Dim mab_oml As Double = 0
            If (dt.Rows.Count > 0) Then mab_oml = Val(dt.Rows(0).Item(0).ToString)
            ' This share is summed first and rounded once, so it can differ slightly from
            ' jam_jari, which sums per-group rounded values.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_m*sahm_jari_m)/100,0) from budje_pishnahadi_daramad_show where  salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_daramad_show"), ClsFunction.DataType.DataTable)
            Dim sahm_jari As Double = 0
            If (dt.Rows.Count > 0) Then sahm_jari = Val(dt.Rows(0).Item(0).ToString)

            dt = objDbfunctions.FunQry("select sum (mab_mosavab) from budje_pishnahadi_hazinejari_show where code_g='7' and (code_k='1' or code_k='2') and code_m='4' and code_t='3' and  salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show"), ClsFunction.DataType.DataTable)
            Dim bz_vam As Double = 0
            If (dt.Rows.Count > 0) Then bz_vam = Val(dt.Rows(0).Item(0).ToString)

            ' Column 1 is 0 and columns 2 and 3 are opposite, so this row moves the loan amount
            ' between the two shares without changing the total.
            rp.Tables("tafrig").Rows.Add("بازپرداخت وام", 0, bz_vam, -bz_vam, "", 0, 0, 0, radif_t, "", "")
            radif_t = radif_t + 1
            ' Transfers the gap between the expense total and the computed share. For example,
            ' sahm_jari=500 and mab_oml=800 put 300 in column 2 and -300 in column 3.
            rp.Tables("tafrig").Rows.Add("كمك اعتبارات جاري به عمراني", 0, -sahm_jari + mab_oml, sahm_jari - mab_oml, "", 0, 0, 0, radif_t, "", "")
            radif_t = radif_t + 1
        End If


        ' With GROUP BY and no matching rows the result is empty, so etebar stays 0 rather than
        ' reading NULL.
        dt = objDbfunctions.FunQry("select sum (mab_mosavab) from budje_pishnahadi_hazinejari_show where code_g='7' and code_k='1'  and   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & " group by code_g,code_k,salmali ", ClsFunction.DataType.DataTable)
        Dim etebar As Double = 0
        If (dt.Rows.Count > 0) Then etebar = Val(dt.Rows(0).Item(0).ToString)

        ' If the income side produced rows, the right-hand label and amounts are written into row
        ' 0; otherwise a row is added that has only right-hand values. Rows 1, 2 and 3 follow the
        ' same pattern.
        If (rp.Tables("tafrig").Rows.Count > 0) Then
            rp.Tables("tafrig").Rows(0).Item(4) = "وظيفه خدمات اداري"
            rp.Tables("tafrig").Rows(0).Item(5) = etebar
            rp.Tables("tafrig").Rows(0).Item(7) = etebar
        Else
            rp.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات اداري", etebar, 0, etebar, radif_t, "", "")
            radif_t = radif_t + 1
        End If

        dt = objDbfunctions.FunQry("select sum (mab_mosavab) from budje_pishnahadi_hazinejari_show where  code_g='7' and code_k='2'  and   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & "  group by code_g,code_k,salmali  ", ClsFunction.DataType.DataTable)
        Dim etebar2 As Double = 0
        If (dt.Rows.Count > 0) Then etebar2 = Val(dt.Rows(0).Item(0).ToString)
        If (rp.Tables("tafrig").Rows.Count > 1) Then
            rp.Tables("tafrig").Rows(1).Item(4) = "وظيفه خدمات روستائي"
            rp.Tables("tafrig").Rows(1).Item(5) = etebar2
            rp.Tables("tafrig").Rows(1).Item(7) = etebar2
        Else
            rp.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات روستائي", etebar2, 0, etebar2, radif_t, "", "")
            radif_t = radif_t + 1
        End If

        If (rp.Tables("tafrig").Rows.Count > 2) Then
            rp.Tables("tafrig").Rows(2).Item(4) = "جمع اعتبارات جاري روستائي"
            ' Row 2 holds the sum of the two figures above it, and column 6 is forced to 0 on this
            ' row.
            rp.Tables("tafrig").Rows(2).Item(5) = etebar2 + etebar
            rp.Tables("tafrig").Rows(2).Item(6) = 0
            rp.Tables("tafrig").Rows(2).Item(7) = etebar2 + etebar
        Else
            rp.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع اعتبارات جاري روستائي", etebar2 + etebar, 0, etebar2 + etebar, radif_t, "", "")
            radif_t = radif_t + 1
        End If


        ' Row 3 only gets a label and zero; its column 7 keeps whatever the row was created with.
        If (rp.Tables("tafrig").Rows.Count > 3) Then
            rp.Tables("tafrig").Rows(3).Item(4) = "وظيفه عمران روستائي"
            rp.Tables("tafrig").Rows(3).Item(5) = 0
        Else
            rp.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه عمران روستائي", 0, 0, 0, radif_t, "", "")
            radif_t = radif_t + 1
        End If

        ob_8 = New bodje_p_8
        chap_samat = True
        sql = ""
        ' Sums the proposed amount per code_m for code_k='3' of the year.
        sql = "SELECT     SUM(ms_etabar_pishnahadi),code_hm,name_m,code_m  FROM budje_pishnahadi_hazineomrani_manabetamin_show " & _
              " where   salmali=" & Val(set_data.id_salmali) & "  and code_g='7' and code_k='3' " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazineomrani_manabetamin_show") & _
                                     " GROUP BY code_g, code_k, code_m, salmali ,code_hm,name_m          "
        ' The UNION adds code_m entries from serch_hasab that have no amount row, each with amount
        ' '0', so they still get a labelled line; the whole result is ordered by code_m.
        sql &= "  union select DISTINCT '0' ,code_hm , name_m ,code_m from serch_hasab where code_g='7' and code_k='3' and    salmali=" & Val(set_data.id_salmali) & "  and  " & _
               "(cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/'+ cast(code_m as nvarchar(10)) ) not in (select " & _
               " (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/' + cast(code_m as nvarchar(10)) ) from budje_pishnahadi_hazineomrani_manabetamin_show where  salmali=" & Val(set_data.id_salmali) & ClsFunction.SetSelectDeh("budje_pishnahadi_hazineomrani_manabetamin_show") & "   ) " & _
               " ORDER BY  code_m "

        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        Dim jam_oml As Double = 0
        If (dt.Rows.Count > 0) Then
            For j = 0 To dt.Rows.Count - 1
                ' Only rows with a positive code_m are placed; a skipped row leaves its slot j+4
                ' untouched.
                If (Val(dt.Rows(j).Item(3).ToString) > 0) Then

                    ' Expenditure rows start at index 4, after the four fixed rows above.
                    If (rp.Tables("tafrig").Rows.Count > j + 4) Then
                        rp.Tables("tafrig").Rows(j + 4).Item(4) = Trim(dt.Rows(j).Item(2).ToString)
                        rp.Tables("tafrig").Rows(j + 4).Item(6) = Val(dt.Rows(j).Item(0).ToString)
                        rp.Tables("tafrig").Rows(j + 4).Item(7) = Val(dt.Rows(j).Item(0).ToString)
                        rp.Tables("tafrig").Rows(j + 4).Item(10) = Trim(dt.Rows(j).Item(1).ToString)
                    Else
                        rp.Tables("tafrig").Rows.Add("", 0, 0, 0, Trim(dt.Rows(j).Item(2).ToString), 0, Val(dt.Rows(j).Item(0).ToString), Val(dt.Rows(j).Item(0).ToString), radif_t, "", Trim(dt.Rows(j).Item(1).ToString))
                        radif_t = radif_t + 1
                    End If
                    ' jam_oml totals only the placed rows and feeds both the total row and the
                    ' sum_o parameter.
                    jam_oml = jam_oml + Val(dt.Rows(j).Item(0).ToString)
                End If
            Next

            ' After the For loop j equals dt.Rows.Count, so with 3 result rows the total is
            ' written at index 7, right after the last possible detail slot.
            If (rp.Tables("tafrig").Rows.Count > j + 4) Then
                rp.Tables("tafrig").Rows(j + 4).Item(4) = "جمع كل اعتبارات عمراني روستا"
                rp.Tables("tafrig").Rows(j + 4).Item(6) = jam_oml
                rp.Tables("tafrig").Rows(j + 4).Item(7) = jam_oml
            Else
                rp.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع كل اعتبارات عمراني روستا", 0, jam_oml, jam_oml, radif_t, "", "")
                radif_t = radif_t + 1
            End If

        End If

        ' The dataset is bound before the parameters are set.
        ob_8.SetDataSource(rp)
        rep_set.seting(ob_8)

        chap_samat = False

        ' Takes the latest approval date for the year among the dehyari codes matching
        ' SetSelectDeh. With no row the heading parameter is set to an empty string.
        dt1 = objDbfunctions.FunQry("select max(date_mosavab) as date_mosavab from budje_date where salmali=" & Val(set_data.id_salmali) & " and code_dy in (select code_dy from dehyariShow where budje_date.code_dy=code_dy " & ClsFunction.SetSelectDeh("dehyariShow") & ") group by salmali", ClsFunction.DataType.DataTable)
        If (dt1.Rows.Count > 0) Then
            ob_8.SetParameterValue("tatarikh", "بودجه مصوب مورخه : " & Trim(dt1.Rows(0)("date_mosavab").ToString))
        Else
            ob_8.SetParameterValue("tatarikh", "")
        End If
        ob_8.SetParameterValue("sum_k_daramad", sum_daramad)
        ' sum_j repeats the value written to column 5 of row 2.
        ob_8.SetParameterValue("sum_j", etebar + etebar2)
        ob_8.SetParameterValue("sum_o", jam_oml)

        ob_8.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
        ob_8.SetParameterValue("noe", 1)
        Form_gozaresh.CrystalReportViewer1.ReportSource = ob_8

    End Sub

End Class
