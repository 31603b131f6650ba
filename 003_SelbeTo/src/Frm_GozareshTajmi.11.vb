' Builds and displays a two-sided budget report for the selected fiscal year and village filter,
' with income and expense data sharing the rows of one "tafrig" table. Each query filters on
' set_data.id_salmali plus the fragment from ClsFunction.SetSelectDeh. Print8_3 first fills the
' income side: one row per item, then a total row and two adjustment rows. It then writes expense
' functions and development items into rows that already exist, by index, and appends a row only
' when the table is still too short. After that it binds the table to the report, sets the report
' parameters and hands the report to the shared viewer.
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form



    Public Sub Print8_3()
        Dim adp As New DataTable
        Dim dt As New DataTable
        ' Running totals of the income columns, written into the summary row after the loop.
        Dim jam_kol, jam_jari, jam_omrani As Double
        ' Row number stored in column 8; it grows by one for every appended row, on either side of
        ' the report.
        Dim radif As Integer = 1
        Dim dss As New amar
        ' Clears the table so each run starts from an empty table, because later steps address
        ' rows by absolute index.
        dss.Tables("tafrig").Rows.Clear()
        ' Each item is split by its current-budget percentage and rounded per row, e.g. amount
        ' 1000 at 30 gives 300 current and 700 development. Replace turns every "and" in the
        ' filter fragment into " where ", because this query has no WHERE of its own; the year
        ' test sits in HAVING, which works because salmali is grouped.
        adp = objDbfunctions.FunQry("SELECT      name_m , SUM(mab_boje_motamem_p) AS jam_d," &
                                    "    SUM(ROUND(mab_boje_motamem_p * sahm_jarie_motamem_p / 100, 0)) AS sahm_jar, SUM(ROUND(mab_boje_motamem_p * (100 - sahm_jarie_motamem_p) / 100, 0)) AS sahm_omrani,code_hm    FROM  budje_pishnahadi_daramad_show " & ClsFunction.SetSelectDeh("budje_pishnahadi_daramad_show").Replace("and", " where ") &
                                    " GROUP BY name_m, code_g, code_k, code_m,salmali,code_hm  HAVING         salmali=" & Val(set_data.id_salmali) &
                                       "  ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)

        Dim i As Integer = 0
        Dim jamayedat_kol_daramad As Decimal

        If adp.Rows.Count > 0 Then

            For i = 0 To adp.Rows.Count - 1
                ' Columns 0–3 hold name, total, current share and development share, and column 9
                ' holds code_hm. Columns 4–7 are zeroed here so the expense side can overwrite
                ' them later. Val on a null cell's empty text yields 0.
                dss.Tables("tafrig").Rows.Add(Trim(adp.Rows(i).Item(0).ToString), Val(adp.Rows(i).Item(1).ToString), Val(adp.Rows(i).Item(2).ToString), Val(adp.Rows(i).Item(3).ToString), "", 0, 0, 0, radif, Trim(adp.Rows(i).Item(4).ToString), "")
                jam_kol += Val(adp.Rows(i).Item(1).ToString)
                jam_jari += Val(adp.Rows(i).Item(2).ToString)
                jam_omrani += Val(adp.Rows(i).Item(3).ToString)
                radif += 1
                jamayedat_kol_daramad += Val(adp.Rows(i).Item(1).ToString)
            Next i
            ' Summary row of all income; it is the only row written in Arabic-script text for the
            ' left side besides the adjustments below.
            dss.Tables("tafrig").Rows.Add("جمع درآمدهاي عمومي دهياري", jam_kol, jam_jari, jam_omrani, "", 0, 0, 0, radif, "", "")
            radif += 1
            ' Although named vam, this is the sum of all current expenses for the year under the
            ' filter.
            adp = objDbfunctions.FunQry("select sum (mab_motamem_p) from budje_pishnahadi_hazinejari_show where   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & "", ClsFunction.DataType.DataTable)
            Dim vam As Double = 0
            If adp.Rows.Count > 0 Then vam = Val(adp.Rows(0).Item(0).ToString)

            ' This is the total current share of income, rounded once after summing, so it can
            ' differ slightly from jam_jari, which rounds each row.
            adp = objDbfunctions.FunQry("select round(sum(mab_boje_motamem_p*sahm_jarie_motamem_p)/100,0) from budje_pishnahadi_daramad_show where  salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_daramad_show") & "", ClsFunction.DataType.DataTable)

            Dim mostamar_j As Double = 0
            If adp.Rows.Count > 0 Then mostamar_j = Val(adp.Rows(0).Item(0).ToString)

            '##########  batpardakht_vam
            adp = objDbfunctions.FunQry("select sum (mab_motamem_p) from budje_pishnahadi_hazinejari_show where code_g='7' and (code_k='1' or code_k='2') and code_m='4' and code_t='3' and  salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & "", ClsFunction.DataType.DataTable)
            ' Loan repayments are the current expenses under codes 7, 1 or 2, 4 and 3.
            Dim vam_kol As Double = 0
            If adp.Rows.Count > 0 Then vam_kol = Val(adp.Rows(0).Item(0).ToString)
            ' The row adds the repayment to the current column and subtracts it from development.
            dss.Tables("tafrig").Rows.Add("بازپرداخت وام", 0, vam_kol, -vam_kol, "", 0, 0, 0, radif, "", "")
            radif += 1
            ' Moves the current-income surplus to development, e.g. current income 500 and current
            ' expenses 400 give -100 current and +100 development.
            dss.Tables("tafrig").Rows.Add("كمك اعتبارات جاري به عمراني", 0, -mostamar_j + vam, mostamar_j - vam, "", 0, 0, 0, radif, "", "")
            radif += 1

        End If


        ' The administrative function is the current expense total under code_g 7 and code_k 1;
        ' with no matching rows it stays 0.
        adp = objDbfunctions.FunQry("select sum (mab_motamem_p) from budje_pishnahadi_hazinejari_show where code_g='7' and code_k='1'  and   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & "  group by code_g,code_k,salmali ", ClsFunction.DataType.DataTable)

        Dim eadi As Double = 0
        If adp.Rows.Count > 0 Then eadi = Val(adp.Rows(0).Item(0).ToString)

        ' If income rows exist, the expense side is written into row 0 beside them; otherwise a
        ' row with a blank income side is appended. Rows 1–3 below follow the same pattern.
        If dss.Tables("tafrig").Rows.Count > 0 Then
            dss.Tables("tafrig").Rows(0).Item(4) = "وظيفه خدمات اداري"
            dss.Tables("tafrig").Rows(0).Item(5) = eadi
            dss.Tables("tafrig").Rows(0).Item(7) = eadi
        Else
            dss.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات اداري", eadi, 0, eadi, radif, "", "")
            radif += 1
        End If
        adp = objDbfunctions.FunQry("select sum (mab_motamem_p) from budje_pishnahadi_hazinejari_show where code_g='7' and code_k='2'  and   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & "  group by code_g,code_k,salmali  ", ClsFunction.DataType.DataTable)

        Dim khademat_rostaei As Double = 0
        If adp.Rows.Count > 0 Then khademat_rostaei = Val(adp.Rows(0).Item(0).ToString)

        If dss.Tables("tafrig").Rows.Count > 1 Then
            dss.Tables("tafrig").Rows(1).Item(4) = "وظيفه خدمات روستائي"
            dss.Tables("tafrig").Rows(1).Item(5) = khademat_rostaei
            dss.Tables("tafrig").Rows(1).Item(7) = khademat_rostaei
        Else
            dss.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات روستائي", khademat_rostaei, 0, khademat_rostaei, radif, "", "")
            radif += 1
        End If

        ' Row 2 holds the total of both current expense functions. Column 6 is explicitly zeroed.
        If dss.Tables("tafrig").Rows.Count > 2 Then
            dss.Tables("tafrig").Rows(2).Item(4) = "جمع اعتبارات جاري روستائي"
            dss.Tables("tafrig").Rows(2).Item(5) = khademat_rostaei + eadi
            dss.Tables("tafrig").Rows(2).Item(6) = 0
            dss.Tables("tafrig").Rows(2).Item(7) = khademat_rostaei + eadi
        Else
            dss.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع اعتبارات جاري روستائي", khademat_rostaei + eadi, 0, khademat_rostaei + eadi, radif, "", "")
            radif += 1
        End If


        ' Row 3 only gets a label and a zero in column 5. Column 7 keeps whatever value the row
        ' already holds.
        If dss.Tables("tafrig").Rows.Count > 3 Then
            dss.Tables("tafrig").Rows(3).Item(4) = "وظيفه عمران روستائي"
            dss.Tables("tafrig").Rows(3).Item(5) = 0
        Else
            dss.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه عمران روستائي", 0, 0, 0, radif, "", "")
            radif += 1
        End If
        Dim rep_fish_gozaresh_my As New bodje_p_8

        chap_samat = True
        Dim sql = ""
        ' Gets the funded development amounts per item under codes 7/3, with columns sum, code_hm,
        ' name_m and code_m.
        sql = "SELECT     SUM(p_mt_etabar_pishnahadi),code_hm,name_m,code_m  FROM budje_pishnahadi_hazineomrani_manabetamin_show " & _
                  "  where   salmali=" & Val(set_data.id_salmali) & "   and code_g='7'  and code_k='3' " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazineomrani_manabetamin_show") & " GROUP BY code_g, code_k, code_m, salmali ,code_hm,name_m         "

        ' The union adds every catalogue item under 7/3 that has no funded row, with amount '0',
        ' so all items appear. The NOT IN match compares the text key "g/k/m".
        sql = sql & "  union select DISTINCT  '0' ,code_hm , name_m ,code_m from serch_hasab" & _
                                     " where code_g='7' and code_k='3' and    salmali=" & Val(set_data.id_salmali) & "" & _
                                     "  and  (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/'+ cast(code_m as nvarchar(10)) ) not in (select  " & _
                                     "(cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/' + cast(code_m as nvarchar(10)) )" & _
                                      " from budje_pishnahadi_hazineomrani_manabetamin_show where  salmali=" & Val(set_data.id_salmali) & "" & ClsFunction.SetSelectDeh("budje_pishnahadi_hazineomrani_manabetamin_show") & "" & _
                                     "  )  ORDER BY  code_m "
        adp = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        Dim jam_eatbar_omrani_rosta As Double = 0
        If adp.Rows.Count > 0 Then
            For i = 0 To adp.Rows.Count - 1
                ' Only items with a positive code_m are placed.
                If Val(adp.Rows(i).Item(3).ToString) > 0 Then
                    ' Development items start at row 4, below the four fixed expense-function
                    ' rows. The slot is i+4 by loop position, so a skipped item leaves its slot
                    ' unwritten.
                    If dss.Tables("tafrig").Rows.Count > i + 4 Then
                        dss.Tables("tafrig").Rows(i + 4).Item(4) = Trim(adp.Rows(i).Item(2).ToString)
                        dss.Tables("tafrig").Rows(i + 4).Item(6) = Val(adp.Rows(i).Item(0).ToString)
                        dss.Tables("tafrig").Rows(i + 4).Item(7) = Val(adp.Rows(i).Item(0).ToString)
                        dss.Tables("tafrig").Rows(i + 4).Item(10) = Trim(adp.Rows(i).Item(1).ToString)
                    Else
                        dss.Tables("tafrig").Rows.Add("", 0, 0, 0, Trim(adp.Rows(i).Item(2).ToString), 0, Val(adp.Rows(i).Item(0).ToString), Val(adp.Rows(i).Item(0).ToString), radif, "", Trim(adp.Rows(i).Item(1).ToString))
                        radif += 1
                    End If
                    jam_eatbar_omrani_rosta += Val(adp.Rows(i).Item(0).ToString)
                End If
            Next i
            ' After the loop, i equals adp.Rows.Count. The total therefore targets row Count+4,
            ' the slot after the last item. When it is appended instead, it follows
            ' directly.
            If dss.Tables("tafrig").Rows.Count > i + 4 Then
                dss.Tables("tafrig").Rows(i + 4).Item(4) = "جمع كل اعتبارات عمراني روستا"
                dss.Tables("tafrig").Rows(i + 4).Item(6) = jam_eatbar_omrani_rosta
                dss.Tables("tafrig").Rows(i + 4).Item(7) = jam_eatbar_omrani_rosta
            Else
                dss.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع كل اعتبارات عمراني روستا", 0, jam_eatbar_omrani_rosta, jam_eatbar_omrani_rosta, radif, "", "")
                radif += 1
            End If
        End If

        ' The filled dataset must be attached before parameters are set and before the viewer
        ' receives the report. chap_samat is True only around this binding and the rep_set.seting
        ' call.
        rep_fish_gozaresh_my.SetDataSource(dss)
        rep_set.seting(rep_fish_gozaresh_my)
        chap_samat = False
        ' Takes the latest amendment date among the villages that match the filter. When no date
        ' exists, the title parameter is set to an empty string.
        dt = objDbfunctions.FunQry("select max(date_motamem_p) as date_motamem_p from budje_date where salmali=" & Val(set_data.id_salmali) & " and code_dy in (select code_dy from dehyariShow where budje_date.code_dy=code_dy " & ClsFunction.SetSelectDeh("dehyariShow") & ") group by salmali", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            rep_fish_gozaresh_my.SetParameterValue("tatarikh", "اصلاح و متمم پيشنهادي بودجه مورخه : " & Trim(dt.Rows(0).Item("date_motamem_p").ToString))
        Else
            rep_fish_gozaresh_my.SetParameterValue("tatarikh", "")
        End If

        ' jamayedat_kol_daramad holds the same sum as jam_kol, but as Decimal. It stays 0 when no
        ' income rows exist.
        rep_fish_gozaresh_my.SetParameterValue("sum_k_daramad", jamayedat_kol_daramad)
        ' Current-expense total, equal to the value written in row 2.
        rep_fish_gozaresh_my.SetParameterValue("sum_j", eadi + khademat_rostaei)
        rep_fish_gozaresh_my.SetParameterValue("sum_o", jam_eatbar_omrani_rosta)
        rep_fish_gozaresh_my.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
        rep_fish_gozaresh_my.SetParameterValue("noe", 1)

        ' Assigning the report here makes the shared viewer on Form_gozaresh show this report in
        ' place of any earlier one.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep_fish_gozaresh_my
    End Sub


End Class
