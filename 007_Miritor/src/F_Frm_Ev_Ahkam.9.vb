' Builds and shows the printed pay statement for the decree selected in the two grids. printMali2
' reads the person code from DataGridView1 and the decree number and dates from DataGridView2. It
' then runs a chain of queries, each filtered by the set_data location codes, to gather daily
' working hours, signer titles and names, education, service status, child count and the amount of
' each pay item. Each amount becomes two figures: a p value scaled to 30 days and an s value
' scaled to 31 days, with part-time and day-based work types shrinking both by the share of a full
' day they pay for. The values go as parameters to one of two report layouts, chosen by
' set_data.code_a, which is shown modally in Form_gozaresh and released after the dialog closes.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Ahkam
    Inherits Form

    ''' <summary>
    ''' Every value is re-read from the grids and database on each call. The only state kept outside
    ''' the method is the shared code_ph, code_Sh, DateSodor, dateEjra and saat_roz fields, which
    ''' later steps here read back.
    ''' </summary>
    Private Sub printMali2()
        ' The shared fields are cleared first so that, if reading the grids fails below, no values
        ' from the previous print remain in them.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""

        Try
            ' CurrentRow is Nothing when a grid has no selected row, and Value is Nothing on an
            ' empty cell, so either case throws here. The Catch shows an error message and leaves
            ' before any query runs.
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' Default full-time daily hours, kept when the work calendar has no row for this
        ' employment code and month.
        saat_roz = 7.33
        Dim dtsat As New DataTable
        ' Looks up the calendar hours for the employment code in cell 5, the month of DateSodor
        ' and the fiscal year containing that month. With DateSodor 1402/05/10, Mid(6,2) gives
        ' "05" so mah is 5, and Mid(1,4) gives 1402. That year, joined with the month text from
        ' set_mah and day 01, is compared against shoro and payan to pick the salmali codes.
        dtsat = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)


        If dtsat.Rows.Count > 0 Then
            ' Converts hours and minutes to decimal hours. Division binds before addition, so saat
            ' 7 and dagige 20 give 7 + 0.333 = 7.33 after rounding to two places. Only the first
            ' returned row is read.
            saat_roz = Math.Round(Val(dtsat.Rows(0)(0).ToString()) + Val(dtsat.Rows(0)(1).ToString()) / 60, 2)
        End If


        Dim semat1 As String = ""
        Dim semat2 As String = ""
        Dim semat3 As String = ""
        Dim n1 As String = ""
        Dim n2 As String = ""
        Dim n3 As String = ""
        Dim dt1 As New DataTable
        Dim date_moaser As String = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"

        ' date_moaser ends up as set_data.date_roze. It picks the signers whose date_as to date_ta
        ' range covers that date.
        date_moaser = set_data.date_roze
        ' The first signer title comes from the decree's name_shogl when that is non-empty. In
        ' this branch and the fallback, n1 is the selected person's name from grid cells 3 and 4,
        ' not a name returned by the query.
        dt1 = objDbfunctions.FunQry("SELECT name_shogl FROM p_Ev_Ahkam_Moshakhasat_show where name_shogl<>'' and name_shogl is not null and code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            semat1 = Trim(dt1.Rows(0)(0).ToString)
            n1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        Else
            ' Fallback when the decree has no job name: the title comes from the signer table for
            ' the covering date, yet n1 still comes from the grid. When neither query returns a
            ' row, semat1 and n1 both stay empty.
            dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_moaser & "' and date_ta>='" & date_moaser & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                semat1 = Trim(dt1.Rows(0)(0).ToString)
                n1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
            End If
        End If
        ' The second signer's title and name use the same filter as the fallback above, so after
        ' that fallback semat1 and semat2 hold the same title.
        dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_moaser & "' and date_ta>='" & date_moaser & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            semat2 = Trim(dt1.Rows(0)(0).ToString)
            n2 = Trim(dt1.Rows(0)(1).ToString)
        End If
        ' The third signer uses another amzakonade value. A missing row leaves semat3 and n3
        ' empty, and the report receives them that way.
        dt1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & date_moaser & "' and date_ta>='" & date_moaser & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            semat3 = Trim(dt1.Rows(0)(0).ToString)
            n3 = Trim(dt1.Rows(0)(1).ToString)
        End If
        Dim name_madrak As String = ""
        Dim name_reshte As String = ""
        ' Only the education record flagged balatarin='1' is wanted. If several match, the first
        ' returned row wins; if none match, both names stay empty.
        dt1 = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            name_madrak = dt1.Rows(0)(0).ToString.Trim
            name_reshte = dt1.Rows(0)(1).ToString.Trim
        End If

        dt1 = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim vazhiet As String = ""
        If dt1.Rows.Count > 0 Then
            ' Maps vazhiet_nazam codes 0 to 6 to their labels; any other value leaves vazhiet
            ' empty. Val of an empty field is 0, so a blank code gets the code-0 label.
            If Val(dt1.Rows(0)(0).ToString) = 0 Then vazhiet = "غیر مشمول"
            If Val(dt1.Rows(0)(0).ToString) = 1 Then vazhiet = "انجام داده"
            If Val(dt1.Rows(0)(0).ToString) = 2 Then vazhiet = "انجام نداده"
            If Val(dt1.Rows(0)(0).ToString) = 3 Then vazhiet = "معافیت پزشکی"
            If Val(dt1.Rows(0)(0).ToString) = 4 Then vazhiet = "سایر معافیت ها"
            If Val(dt1.Rows(0)(0).ToString) = 5 Then vazhiet = "آماده به خدمت"
            If Val(dt1.Rows(0)(0).ToString) = 6 Then vazhiet = "خرید خدمت"

        End If
        Dim dt As New DataTable
        ' If the decree row is missing, noeKar stays 0, which the scaling below treats as full
        ' time, and date_ejra stays empty.
        Dim noeKar As Integer = 0
        Dim date_ejra As String = ""
        ' dt is kept to the end. Column 0 (date_ejra) bounds the child-count queries, column 1
        ' picks the work type, and column 2 (date_atabar) feeds the mahb report parameter.
        dt = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            date_ejra = Trim(dt.Rows(0)(0).ToString)
            noeKar = Val(dt.Rows(0)(1).ToString)
        End If

        Dim dt2 As New DataTable
        Dim TedadFarzand As String = ""
        ' The correlated subquery keeps only the p_ep_bime_Ejtemai row whose tarikh_ejra is the
        ' latest one on or before the decree's date_ejra. Records dated after the decree are
        ' therefore ignored.
        dt2 = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & date_ejra & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & date_ejra & "' )  ", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            ' Val keeps only the leading number, and the result is stored back as text, e.g. "2"
            ' for a value of 2.
            TedadFarzand = Val(dt2.Rows(0)(0).ToString)
        Else
            ' When p_ep_bime_Ejtemai has no row, the same latest-on-or-before lookup is tried on
            ' the tabai2 column of p_ep_bime_darmani. If that also finds nothing, the count stays
            ' empty.
            dt2 = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & date_ejra & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & date_ejra & "' )  ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                TedadFarzand = Val(dt2.Rows(0)(0).ToString)
            End If
        End If

        ' Each p variable holds a pay item scaled to a 30-day month, and the matching s variable
        ' holds the same item scaled to a 31-day month. An item with no row stays 0.
        Dim p1 As Decimal = 0
        Dim p2 As Decimal = 0
        Dim p3 As Decimal = 0
        Dim p4 As Decimal = 0
        Dim p5 As Decimal = 0
        Dim p6 As Decimal = 0
        Dim p7 As Decimal = 0
        Dim p8 As Decimal = 0
        Dim p9 As Decimal = 0
        Dim p10 As Decimal = 0
        Dim p11 As Decimal = 0

        Dim s1 As Decimal = 0
        Dim s2 As Decimal = 0
        Dim s3 As Decimal = 0
        Dim s4 As Decimal = 0
        Dim s5 As Decimal = 0
        Dim s6 As Decimal = 0
        Dim s7 As Decimal = 0
        Dim s8 As Decimal = 0
        Dim s9 As Decimal = 0
        Dim s10 As Decimal = 0
        Dim s11 As Decimal = 0
        Dim Troz As Decimal = 0
        Dim dt_Troz As New DataTable

        ' Troz is read from p_Ev_Ahkam_Moshakhasat itself rather than the _show view, and only
        ' work types 12 and 13 use it.
        dt_Troz = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_Troz.Rows.Count > 0 Then
            ' Val yields 0 for a NULL or empty Troz, so work type 12 would then scale every amount
            ' to 0.
            Troz = Val(dt_Troz.Rows(0)(0).ToString)
        End If

        ' SaatMah is the number of daily hours the work type pays for. Work type 0, or any value
        ' not listed below, keeps the full-time 7.33 hours and label.
        Dim SaatMah As Double = 7.33
        Dim noekar1 As String = "نوع کار : تمام وقت"
        ' Each listed type sets both the paid daily hours and the printed label; types 9, 10 and
        ' 11 use fractional hours such as 3.66.
        If noeKar = 1 Then SaatMah = 4 : noekar1 = "نوع کار : روزانه 4 ساعت"
        If noeKar = 2 Then SaatMah = 3.5 : noekar1 = "نوع کار : روزانه 3.5 ساعت"
        If noeKar = 3 Then SaatMah = 3 : noekar1 = "نوع کار : روزانه 3 ساعت"
        If noeKar = 4 Then SaatMah = 2.5 : noekar1 = "نوع کار : روزانه 2.5 ساعت"
        If noeKar = 5 Then SaatMah = 2 : noekar1 = "نوع کار : روزانه 2 ساعت"
        If noeKar = 6 Then SaatMah = 1.5 : noekar1 = "نوع کار : روزانه 1.5 ساعت"
        If noeKar = 7 Then SaatMah = 1 : noekar1 = "نوع کار : روزانه 1 ساعت"
        If noeKar = 8 Then SaatMah = 0.5 : noekar1 = "نوع کار : روزانه 0.5 ساعت"
        If noeKar = 9 Then SaatMah = 3.66 : noekar1 = "نوع کار : روزانه 3.66 ساعت"
        If noeKar = 10 Then SaatMah = 1.16 : noekar1 = "نوع کار : روزانه 1.16 ساعت"
        If noeKar = 11 Then SaatMah = 1.66 : noekar1 = "نوع کار : روزانه 1.66 ساعت"
        ' roz is the day count behind every p value, and roz2 the day count behind every s value.
        Dim roz As Integer = 30
        Dim roz2 As Integer = 31
        ' Type 12 is paid by days: roz and roz2 become Troz, while saat_roz and SaatMah become 1,
        ' so the hour ratio cancels. With Troz 20 and an amount of 3,000,000, p is 3,000,000 / 30
        ' * 20 = 2,000,000. Setting saat_roz here overrides the calendar value for the rest of the
        ' method.
        If noeKar = 12 Then roz = CInt(Troz) : roz2 = CInt(Troz) : saat_roz = 1 : SaatMah = 1 : noekar1 = " نوع کار : ماهانه " & Troz & " روز "
        ' Type 13 takes its daily hours from Troz, so Troz 6 against a 7.33-hour day pays 6/7.33
        ' of a full day.
        If noeKar = 13 Then SaatMah = CDbl(Troz) : noekar1 = "نوع کار : روزانه " & Troz & " ساعت"

        ' A sum() without GROUP BY returns one row even when no rows match, and that row holds
        ' NULL, which Val turns into 0. The Count check therefore passes for this query and the
        ' next even when the item is absent.
        dt1 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p11 = Val(dt1.Rows(0)(0).ToString)
            ' For full time, roz2 / saat_roz * saat_roz rounds back to 31, so s is the amount
            ' times 31/30: an amount of 3,000,000 gives 3,100,000.
            s11 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round(roz2 / saat_roz * saat_roz, 2))
            If noeKar <> 0 Then
                ' Any non-zero work type cuts the monthly amount to the paid share of a full day.
                ' With noeKar 1 (4 hours) and saat_roz 7.33, 30 / 7.33 * 4 rounds to 16.37, so
                ' 3,000,000 gives p = 100,000 * 16.37 = 1,637,000. With 31 days the factor is
                ' 16.92, so s = 1,692,000. CInt rounds to a whole amount, sending halves to the
                ' even neighbour.
                p11 = CInt((p11 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s11 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If

        ' Same two-figure pattern as above for another pay item. The following blocks repeat it,
        ' each with its own name_mazaya and its own p/s pair.
        dt1 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p1 = Val(dt1.Rows(0)(0).ToString)
            s1 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p1 = CInt((p1 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s1 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If

        ' Unlike the sum queries, this one selects the raw mablag. When the item has no row the
        ' block is skipped and the pair stays 0; when several rows exist, only the first counts.
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p2 = Val(dt1.Rows(0)(0).ToString)
            s2 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p2 = CInt((p2 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s2 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p3 = Val(dt1.Rows(0)(0).ToString)
            s3 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p3 = CInt((p3 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s3 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p10 = Val(dt1.Rows(0)(0).ToString)
            s10 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p10 = CInt((p10 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s10 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p4 = Val(dt1.Rows(0)(0).ToString)
            s4 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p4 = CInt((p4 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s4 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p5 = Val(dt1.Rows(0)(0).ToString)
            s5 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p5 = CInt((p5 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s5 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p6 = Val(dt1.Rows(0)(0).ToString)
            ' For this item and the next, full-time s keeps the stored amount instead of scaling
            ' it to 31 days. p and s are therefore equal unless the work type is non-zero.
            s6 = Val(dt1.Rows(0)(0).ToString)
            If noeKar <> 0 Then
                p6 = CInt((p6 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s6 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p7 = Val(dt1.Rows(0)(0).ToString)
            s7 = Val(dt1.Rows(0)(0).ToString)
            If noeKar <> 0 Then
                p7 = CInt((p7 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s7 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
        End If

        dt1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            p9 = Val(dt1.Rows(0)(0).ToString)
            s9 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * saat_roz, 2))
            If noeKar <> 0 Then
                p9 = CInt((p9 / 30) * Math.Round((roz / saat_roz) * SaatMah, 2))
                s9 = CInt(Val(dt1.Rows(0)(0).ToString) / 30 * Math.Round((roz2 / saat_roz) * SaatMah, 2))
            End If

        End If
        ' A code_a of "04" prints with the AzGrep_hokmMali layout and any other value with
        ' rep_hokmMaliAsli. Both branches pass the same parameters and the same record filter.
        If set_data.code_a = "04" Then
            Dim elam As New AzGrep_hokmMali
            ' seting is applied to the new report before any parameter is set.
            seting(elam)
            Dim dtastan As New DataTable
            ' Names for the location codes come from grid cells 9, 10 and 11 of the selected
            ' person. Each is read from row 0 without a count check, so those codes must exist in
            ' astan, shahrastan and bakhsh.
            dtastan = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            elam.SetParameterValue("namea", dtastan.Rows(0)(0).ToString.Trim)
            dtastan = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            elam.SetParameterValue("namesh", dtastan.Rows(0)(0).ToString.Trim)
            dtastan = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            elam.SetParameterValue("nameb", dtastan.Rows(0)(0).ToString.Trim)
            elam.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            elam.SetParameterValue("name_madrak", name_madrak)
            elam.SetParameterValue("name_reshte", name_reshte)
            elam.SetParameterValue("vazhiet_nazam", vazhiet)
            elam.SetParameterValue("TedadFarzand", TedadFarzand)
            elam.SetParameterValue("samat1", semat1)
            elam.SetParameterValue("name1", n1)
            elam.SetParameterValue("samat2", semat2)
            elam.SetParameterValue("name2", n2)
            elam.SetParameterValue("samat3", semat3)
            elam.SetParameterValue("name3", n3)
            elam.SetParameterValue("p1", p1)
            elam.SetParameterValue("p2", p2)
            elam.SetParameterValue("p3", p3)
            elam.SetParameterValue("p4", p4)
            elam.SetParameterValue("p5", p5)
            elam.SetParameterValue("p6", p6)
            elam.SetParameterValue("p7", p7)
            elam.SetParameterValue("p8", p8)
            elam.SetParameterValue("p9", p9)
            elam.SetParameterValue("s1", s1)
            elam.SetParameterValue("s2", s2)
            elam.SetParameterValue("s3", s3)
            elam.SetParameterValue("s4", s4)
            elam.SetParameterValue("s5", s5)
            elam.SetParameterValue("s6", s6)
            elam.SetParameterValue("s7", s7)
            elam.SetParameterValue("s8", s8)
            elam.SetParameterValue("s9", s9)
            ' maha and DateEjra both receive the text of cell 3 of the selected decree.
            elam.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' mahb is the decree's date_atabar when that converts to a valid date. Otherwise the
            ' last day of the decree's year is used: day 30 of month 12 is tried first, with 29 as
            ' the fallback, because the last month of the Solar Hijri year has 30 days only in
            ' leap years.
            If dt.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt.Rows(0)(2).ToString.Trim)) Then
                elam.SetParameterValue("mahb", dt.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    elam.SetParameterValue("mahb", (Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30"))
                Else
                    elam.SetParameterValue("mahb", (Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29"))
                End If
            End If
            ' Any exception from setting this parameter, or the next one, is swallowed, so the
            ' remaining parameters, the filter and the display still run.
            Try
                elam.SetParameterValue("p11", p11)
            Catch ex As Exception

            End Try
            Try
                elam.SetParameterValue("s11", s11)
            Catch ex As Exception

            End Try
            elam.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)


            ' Limits the report's records to the selected person and decree. The location codes
            ' here come from grid cells 9 to 13 rather than from set_data.
            elam.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            ' The shared Form_gozaresh viewer takes this report as its source; the dialog is
            ' opened after the branch ends.
            Form_gozaresh.CrystalReportViewer1.ReportSource = elam
        Else

            ' Same parameters, date choice and filter as the "04" branch, applied to the
            ' rep_hokmMaliAsli layout.
            Dim elam As New rep_hokmMaliAsli
            seting(elam)
            Dim dtastan As New DataTable
            dtastan = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            elam.SetParameterValue("namea", dtastan.Rows(0)(0).ToString.Trim)
            dtastan = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            elam.SetParameterValue("namesh", dtastan.Rows(0)(0).ToString.Trim)
            dtastan = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            elam.SetParameterValue("nameb", dtastan.Rows(0)(0).ToString.Trim)
            elam.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)
            elam.SetParameterValue("name_madrak", name_madrak)
            elam.SetParameterValue("name_reshte", name_reshte)
            elam.SetParameterValue("vazhiet_nazam", vazhiet)
            elam.SetParameterValue("TedadFarzand", TedadFarzand)
            elam.SetParameterValue("samat1", semat1)
            elam.SetParameterValue("name1", n1)
            elam.SetParameterValue("samat2", semat2)
            elam.SetParameterValue("name2", n2)
            elam.SetParameterValue("samat3", semat3)
            elam.SetParameterValue("name3", n3)
            elam.SetParameterValue("p1", p1)
            elam.SetParameterValue("p2", p2)
            elam.SetParameterValue("p3", p3)
            elam.SetParameterValue("p4", p4)
            elam.SetParameterValue("p5", p5)
            elam.SetParameterValue("p6", p6)
            elam.SetParameterValue("p7", p7)
            elam.SetParameterValue("p8", p8)
            elam.SetParameterValue("p9", p9)
            elam.SetParameterValue("s1", s1)
            elam.SetParameterValue("s2", s2)
            elam.SetParameterValue("s3", s3)
            elam.SetParameterValue("s4", s4)
            elam.SetParameterValue("s5", s5)
            elam.SetParameterValue("s6", s6)
            elam.SetParameterValue("s7", s7)
            elam.SetParameterValue("s8", s8)
            elam.SetParameterValue("s9", s9)
            elam.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            If dt.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt.Rows(0)(2).ToString.Trim)) Then
                elam.SetParameterValue("mahb", dt.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    elam.SetParameterValue("mahb", (Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30"))
                Else
                    elam.SetParameterValue("mahb", (Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29"))
                End If
            End If
            Try
                elam.SetParameterValue("p11", p11)
            Catch ex As Exception

            End Try
            Try
                elam.SetParameterValue("s11", s11)
            Catch ex As Exception

            End Try
            elam.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)


            elam.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "

            Form_gozaresh.CrystalReportViewer1.ReportSource = elam
        End If
        ' ShowDialog blocks until the viewer window closes, so the cleanup below runs only after
        ' the user is done with the report.
        Form_gozaresh.ShowDialog()
        ' The report is detached from the shared viewer before Close and Dispose. This way the
        ' viewer holds no disposed document the next time Form_gozaresh is shown.
        Dim shownRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(Form_gozaresh.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        If shownRpt IsNot Nothing Then
            shownRpt.Close()
            shownRpt.Dispose()
        End If
    End Sub
End Class
