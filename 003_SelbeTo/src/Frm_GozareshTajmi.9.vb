' Builds the two-sided proposed-budget report: proposed revenues split into current and
' development shares on the left, current and development expense allocations on the right, all in
' one "tafrig" table of an amar dataset. Print8_1 first appends one row per revenue item, a
' revenue total and two balancing rows. It then writes expense labels and amounts into the same
' rows by position (rows 0 to 3 for current items, row 4 onward for development headings),
' appending new rows when the revenue side ran out. Every query is limited to the current fiscal
' year (set_data.id_salmali) and the village filter from ClsFunction.SetSelectDeh. The filled
' table is bound to a bodje_p_8 report, parameters are set and the report is shown in
' Form_gozaresh's viewer.
Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Sub Print8_1()

        Dim dt, dtCo As New DataTable
        ' i is the running sequence number written to column 8 of each row; it advances only when
        ' a row is appended, never when an existing row is overwritten.
        Dim i As Integer = 1
        Dim CoTafrigRep As New amar
        CoTafrigRep.Tables("tafrig").Rows.Clear()
        Dim jam_kol, jam_jari, jam_omrani As Double
        Dim j As Integer

        ' c1Sum and c2 are reused. Inside the revenue branch they hold the rounded current-revenue
        ' share and the total current expense. Afterwards they are reassigned to the
        ' administrative and rural current-expense totals.
        Dim k, c1Sum, c2, c3 As Double

        ' Each revenue item's amount is split by its sahm_jari percent, rounded per row. For
        ' example, 1000 at 30 percent gives 300 current and 700 development. Replacing "and" with
        ' " where " lets the village filter, appended after a condition in the other queries,
        ' stand as this query's WHERE clause.
        dt = objDbfunctions.FunQry("SELECT      name_m , SUM(mab_boje_p) AS jam_d,    SUM(ROUND(mab_boje_p * sahm_jari / 100, 0)) AS sahm_jar, SUM(ROUND(mab_boje_p * (100 - sahm_jari) / 100, 0)) AS sahm_omrani,code_hm" & _
                                   "    FROM  budje_pishnahadi_daramad_show  " & ClsFunction.SetSelectDeh("budje_pishnahadi_daramad_show").Replace("and", " where ") & " GROUP BY name_m, code_g, code_k, code_m,salmali,code_hm  HAVING         salmali=" & Val(set_data.id_salmali) & "  ORDER BY code_g, code_k, code_m", ClsFunction.DataType.DataTable)
        j = 0
        Dim sum_k_daramad As Decimal

        If dt.Rows.Count > 0 Then

            For j = 0 To dt.Rows.Count - 1
                ' Row layout: 0 revenue name, 1 amount, 2 current share, 3 development share, 4
                ' expense label, 5 current expense, 6 development expense, 7 expense total, 8
                ' sequence, 9 code_hm, 10 development code_hm. Expense columns start empty and are
                ' filled by position later.
                CoTafrigRep.Tables("tafrig").Rows.Add(Trim(dt.Rows(j)(0).ToString), Val(dt.Rows(j)(1).ToString), Val(dt.Rows(j)(2).ToString), Val(dt.Rows(j)(3).ToString), "", 0, 0, 0, i, Trim(dt.Rows(j)(4).ToString), "")
                jam_kol = jam_kol + Val(dt.Rows(j)(1).ToString)
                jam_jari = jam_jari + Val(dt.Rows(j)(2).ToString)
                jam_omrani = jam_omrani + Val(dt.Rows(j)(3).ToString)
                i = i + 1
                ' sum_k_daramad is summed from the same column as jam_kol.
                sum_k_daramad = sum_k_daramad + Val(dt.Rows(j)(1).ToString)

            Next
            CoTafrigRep.Tables("tafrig").Rows.Add("جمع درآمدهاي عمومي دهياري", jam_kol, jam_jari, jam_omrani, "", 0, 0, 0, i, "", "")
            i = i + 1

            dt = objDbfunctions.FunQry("select sum (mab_pishnadi) from budje_pishnahadi_hazinejari_show where   salmali=" & Val(set_data.id_salmali) & "  " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show"), ClsFunction.DataType.DataTable)
            c2 = 0
            If dt.Rows.Count > 0 Then
                c2 = Val(dt.Rows(0)(0).ToString)

            End If
            ' This current-revenue total is rounded once over all rows, so it can differ from jam_jari,
            ' which sums per-row rounded shares.
            dt = objDbfunctions.FunQry("select round(sum(mab_boje_p*sahm_jari)/100,0) from budje_pishnahadi_daramad_show where  salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_daramad_show"), ClsFunction.DataType.DataTable)
            c1Sum = 0
            If dt.Rows.Count > 0 Then
                c1Sum = Val(dt.Rows(0)(0).ToString)

            End If
            dt = objDbfunctions.FunQry("select sum (mab_pishnadi) from budje_pishnahadi_hazinejari_show where code_g='7' and (code_k='1' or code_k='2') and code_m='4' and code_t='3' and  salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show"), ClsFunction.DataType.DataTable)
            c3 = 0
            If dt.Rows.Count > 0 Then
                c3 = Val(dt.Rows(0)(0).ToString)

            End If
            ' Loan repayment is charged to the current column and credited back to the development
            ' column with the opposite sign, so the pair nets to zero in the amount column.
            CoTafrigRep.Tables("tafrig").Rows.Add("بازپرداخت وام", 0, c3, -c3, "", 0, 0, 0, i, "", "")
            i = i + 1
            ' The current column absorbs the gap between current expense and current revenue
            ' share. For example, c1Sum 5000 and c2 6000 put 1000 in current and -1000 in
            ' development.
            CoTafrigRep.Tables("tafrig").Rows.Add("كمك اعتبارات جاري به عمراني", 0, -c1Sum + c2, c1Sum - c2, "", 0, 0, 0, i, "", "")
            i = i + 1

        End If
        ' Because of the group by, no matching rows gives an empty result rather than a null sum,
        ' and c1Sum stays 0.
        dt = objDbfunctions.FunQry("select sum (mab_pishnadi) from budje_pishnahadi_hazinejari_show where code_g='7' and code_k='1'  and   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & " group by code_g,code_k, salmali ", ClsFunction.DataType.DataTable)
        c1Sum = 0
        If dt.Rows.Count > 0 Then
            c1Sum = Val(dt.Rows(0)(0).ToString)

        End If

        ' Current-expense lines go into rows 0 to 3 beside the revenue rows. A new row with empty
        ' revenue columns is appended only when the revenue side is shorter.
        If CoTafrigRep.Tables("tafrig").Rows.Count > 0 Then
            CoTafrigRep.Tables("tafrig").Rows(0).Item(4) = "وظيفه خدمات اداري"
            CoTafrigRep.Tables("tafrig").Rows(0).Item(5) = c1Sum
            CoTafrigRep.Tables("tafrig").Rows(0).Item(7) = c1Sum
            CoTafrigRep.Tables("tafrig").Rows(0).Item(10) = ""
        Else
            CoTafrigRep.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات اداري", c1Sum, 0, c1Sum, i, "", "")

            i = i + 1
        End If

        dt = objDbfunctions.FunQry("select sum (mab_pishnadi) from budje_pishnahadi_hazinejari_show  where  code_g='7' and code_k='2'  and   salmali=" & Val(set_data.id_salmali) & " " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazinejari_show") & " group by code_g,code_k,salmali", ClsFunction.DataType.DataTable)
        c2 = 0
        If dt.Rows.Count > 0 Then
            c2 = Val(dt.Rows(0)(0).ToString)

        End If
        If CoTafrigRep.Tables("tafrig").Rows.Count > 1 Then
            CoTafrigRep.Tables("tafrig").Rows(1).Item(4) = "وظيفه خدمات روستائي"
            CoTafrigRep.Tables("tafrig").Rows(1).Item(5) = c2
            CoTafrigRep.Tables("tafrig").Rows(1).Item(7) = c2
            CoTafrigRep.Tables("tafrig").Rows(1).Item(10) = ""
        Else
            CoTafrigRep.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات روستائي", c2, 0, c2, i, "", "")
            i = i + 1
        End If
        If CoTafrigRep.Tables("tafrig").Rows.Count > 2 Then
            CoTafrigRep.Tables("tafrig").Rows(2).Item(4) = "جمع اعتبارات جاري روستائي"
            CoTafrigRep.Tables("tafrig").Rows(2).Item(5) = c2 + c1Sum
            CoTafrigRep.Tables("tafrig").Rows(2).Item(6) = 0
            ' Column 6 is reset to 0 so this subtotal row carries no development amount.
            CoTafrigRep.Tables("tafrig").Rows(2).Item(7) = c2 + c1Sum
            CoTafrigRep.Tables("tafrig").Rows(2).Item(10) = ""

        Else
            CoTafrigRep.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع اعتبارات جاري روستائي", c2 + c1Sum, 0, c2 + c1Sum, i, "", "")
            i = i + 1
        End If
        If CoTafrigRep.Tables("tafrig").Rows.Count > 3 Then
            CoTafrigRep.Tables("tafrig").Rows(3).Item(4) = "وظيفه عمران روستائي"
            ' Rows from index 4 onward hold the development headings listed under this label, so
            ' its own amount is left at 0.
            CoTafrigRep.Tables("tafrig").Rows(3).Item(5) = 0
            CoTafrigRep.Tables("tafrig").Rows(3).Item(10) = ""

        Else
            CoTafrigRep.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه عمران روستائي", 0, 0, 0, i, "", "")
            i = i + 1
        End If

        Dim rptDocument_8 As New bodje_p_8
        ' chap_samat is set True only while the report is bound and configured through
        ' rep_set.seting, then set back to False.
        chap_samat = True
        Dim sql As String = ""
        sql = "SELECT     SUM(pi_etabar_pishnahadi),code_hm,name_m,code_m  FROM budje_pishnahadi_hazineomrani_manabetamin_show  where code_g='7'  and salmali=" & Val(set_data.id_salmali) & "  and code_k='3'  " & ClsFunction.SetSelectDeh("budje_pishnahadi_hazineomrani_manabetamin_show") & " GROUP BY code_g, code_k, code_m, salmali ,code_hm,name_m "
        ' The union adds each development heading (code_g 7, code_k 3) from serch_hasab that has
        ' no amount in the funding view, with amount '0', so every heading is listed. ORDER BY
        ' code_m orders the combined result.
        sql = sql & "  union   select DISTINCT '0' ,code_hm , name_m ,code_m from serch_hasab where code_g='7' and code_k='3' and    salmali=" & Val(set_data.id_salmali) & "  and  (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/'+ cast(code_m as nvarchar(10)) ) not in (select  (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/' + cast(code_m as nvarchar(10)) ) from budje_pishnahadi_hazineomrani_manabetamin_show where  salmali=" & Val(set_data.id_salmali) & ClsFunction.SetSelectDeh("budje_pishnahadi_hazineomrani_manabetamin_show") & "  )  ORDER BY  code_m "
        dt = objDbfunctions.FunQry(sql, ClsFunction.DataType.DataTable)
        k = 0
        If dt.Rows.Count > 0 Then
            For j = 0 To dt.Rows.Count - 1

                ' Rows whose code_m is not positive are neither placed nor added to k. Placed rows
                ' use slot j + 4, keeping rows 0 to 3 for the current-expense lines.
                If Val(dt.Rows(j)(3).ToString) > 0 Then
                    If CoTafrigRep.Tables("tafrig").Rows.Count > j + 4 Then
                        CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(4) = Trim(dt.Rows(j)(2).ToString)
                        CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(6) = Val(dt.Rows(j)(0).ToString)
                        CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(7) = Val(dt.Rows(j)(0).ToString)
                        CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(10) = Trim(dt.Rows(j)(1).ToString)
                    Else
                        CoTafrigRep.Tables("tafrig").Rows.Add("", 0, 0, 0, Trim(dt.Rows(j)(2).ToString), 0, Val(dt.Rows(j)(0).ToString), Val(dt.Rows(j)(0).ToString), i, "", Trim(dt.Rows(j)(1).ToString))
                        i = i + 1
                    End If
                    k = k + Val(dt.Rows(j)(0).ToString)
                End If
            Next
            ' After the For loop, j equals dt.Rows.Count, so the total lands at index Rows.Count +
            ' 4.
            If CoTafrigRep.Tables("tafrig").Rows.Count > j + 4 Then
                CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(4) = "جمع كل اعتبارات عمراني روستا"
                CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(6) = k
                CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(7) = k
                CoTafrigRep.Tables("tafrig").Rows(j + 4).Item(10) = ""
            Else
                CoTafrigRep.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع كل اعتبارات عمراني روستا", 0, k, k, i, "", "")
                i = i + 1
            End If
        End If

        rptDocument_8.SetDataSource(CoTafrigRep)

        rep_set.seting(rptDocument_8)
        chap_samat = False
        ' The report date is the latest date_pishnahadi among the villages passing the filter for
        ' the fiscal year. It is blank when none exists.
        dtCo = objDbfunctions.FunQry("select max(date_pishnahadi) as date_pishnahadi from budje_date where salmali=" & Val(set_data.id_salmali) & " and code_dy in (select code_dy from dehyariShow where budje_date.code_dy=code_dy " & ClsFunction.SetSelectDeh("dehyariShow") & ") group by salmali", ClsFunction.DataType.DataTable)
        If dtCo.Rows.Count > 0 Then
            rptDocument_8.SetParameterValue("tatarikh", "بودجه پيشنهادي مورخه : " & Trim(dtCo.Rows(0).Item("date_pishnahadi").ToString))
        Else
            rptDocument_8.SetParameterValue("tatarikh", "")
        End If
        ' sum_k_daramad is summed from the same column as jam_kol.
        rptDocument_8.SetParameterValue("sum_k_daramad", sum_k_daramad)
        ' sum_j is the administrative plus rural current expense; sum_o is the development total k
        ' accumulated above.
        rptDocument_8.SetParameterValue("sum_j", c1Sum + c2)
        rptDocument_8.SetParameterValue("sum_o", k)
        rptDocument_8.SetParameterValue("tarikh_gozaresh", set_data.date_roze)

        ' noe is 0 only when the c1 selector is on index 4 and 1 for any other selection.
        If Not (c1.SelectedIndex = 4) Then
            rptDocument_8.SetParameterValue("noe", 1)
        Else
            rptDocument_8.SetParameterValue("noe", 0)
        End If


        Form_gozaresh.CrystalReportViewer1.ReportSource = rptDocument_8

    End Sub
End Class
