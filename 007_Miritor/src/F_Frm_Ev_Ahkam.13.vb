' Builds and shows a Crystal Reports printout for the order selected across two grids.
' DataGridView1 supplies the person code and the location codes, and DataGridView2 supplies the
' order number, its dates and a code in column 5. When that code is 3, the work is handed to
' printMali. Otherwise the handler collects signatories, education, family count and amount rows
' from the database, scales each amount by a work-time factor, and passes everything to rep_hokmA
' as parameters. Most queries are filtered by the five location codes held in set_data, and the
' report is shown modally and then released.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class F_Frm_Ev_Ahkam
    Inherits Form

    ''' <summary>
    ''' Runs from top to bottom with no loop. It reads the selection, picks the report path, runs
    ''' the lookups, computes the scaling inputs (saat_roz, sa, roz), applies them to each amount,
    ''' then fills and shows the report. The later steps read DataGridView1 and DataGridView2
    ''' CurrentRow again, so the selection must not change while the handler runs.
    ''' </summary>
    Private Sub فرمتجدیدToolStripMenuItem_Click(sender As Object, e As EventArgs)
        ' These are class-level values, so they are cleared first. A failed read below then leaves
        ' them empty instead of keeping values from an earlier selection.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""
        Try

            ' A missing current row or a null cell throws here. The Catch turns that into a
            ' "select an order" message and leaves the handler before any query runs.
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' The string cell is compared with the integer 3 by VB conversion, so a cell holding "3"
        ' routes the whole print to printMali. The same cell is read through Val as code_estekhdam
        ' in the calendar query below.
        If DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim = 3 Then
            printMali()
            Exit Sub
        End If
        Dim tahAfter As String
        Dim dtmoshkhasat As DataTable
        Dim dttedadikol As DataTable
        Dim dta As DataTable
        Dim dtkol As DataTable
        Dim dt As DataTable

        ' 7.33 is the fallback daily hours, used when the calendar query returns no row.
        saat_roz = 7.33
        Dim nkar As String
        dtmoshkhasat = New DataTable
        ' Mid(DateSodor, 1, 4) and Mid(DateSodor, 6, 2) assume the issue date is shaped
        ' yyyy/mm/dd. The month filters the rows by mah. The subquery keeps only fiscal years
        ' whose shoro..payan range contains the first day of that month.
        dtmoshkhasat = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & SqlText(Trim(Mid(DateSodor, 1, 4))) & "/" & SqlText(CStr(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)))) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & SqlText(Trim(Mid(DateSodor, 1, 4))) & "/" & SqlText(CStr(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)))) & "/01' )", ClsFunction.DataType.DataTable)
        If dtmoshkhasat.Rows.Count > 0 Then
            ' Division binds before addition, so this is saat + dagige/60. For example, saat 7 and
            ' dagige 20 give 7 + 0.333, rounded to 7.33. Only the first row is used.
            saat_roz = Math.Round(Val(dtmoshkhasat.Rows(0)(0).ToString()) + Val(dtmoshkhasat.Rows(0)(1).ToString()) / 60, 2)
        End If
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""

        Dim semat1 As String = ""
        Dim semat2 As String = ""
        Dim semat3 As String = ""

        Dim tarikh As String
        tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString + "/01"
        ' tarikh is reassigned to set_data.date_roze, so the signatory queries compare
        ' date_as/date_ta against that value, not against the string built on the previous line.
        tarikh = set_data.date_roze
        dt = New DataTable
        ' Each of the three signatory queries selects the row whose date_as..date_ta range
        ' contains tarikh for one amzakonade label. Only the first match is read. With no match,
        ' both strings stay empty.
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            semat1 = Trim(dt.Rows(0)(0).ToString)
            ' For this slot, the title comes from the query but the name is built from columns 3
            ' and 4 of the selected DataGridView1 row.
            name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim + " " + DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If

        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            semat2 = Trim(dt.Rows(0)(0).ToString)
            name2 = Trim(dt.Rows(0)(1).ToString)

        End If
        dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            semat3 = Trim(dt.Rows(0)(0).ToString)
            name3 = Trim(dt.Rows(0)(1).ToString)

        End If

        Dim name_madrak As String = ""
        Dim name_reshte As String = ""
        ' Only rows flagged balatarin='1' are considered, and the first one supplies both the
        ' madrak and reshte texts.
        dt = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & SqlText(code_ph) & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            name_madrak = dt.Rows(0)(0).ToString.Trim
            name_reshte = dt.Rows(0)(1).ToString.Trim
        End If
        dt = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim vazhiet_nazam As String = ""
        If dt.Rows.Count > 0 Then
            ' The checks are independent Ifs over the same value, and codes 0 to 6 each map to one
            ' label. Val of an empty or DBNull-derived string is 0, so a null column gets the
            ' label for 0. Any code above 6 leaves vazhiet_nazam empty.
            If Val(dt.Rows(0)(0).ToString) = 0 Then vazhiet_nazam = "غیر مشمول"
            If Val(dt.Rows(0)(0).ToString) = 1 Then vazhiet_nazam = "انجام داده"
            If Val(dt.Rows(0)(0).ToString) = 2 Then vazhiet_nazam = "انجام نداده"
            If Val(dt.Rows(0)(0).ToString) = 3 Then vazhiet_nazam = "معافیت پزشکی"
            If Val(dt.Rows(0)(0).ToString) = 4 Then vazhiet_nazam = "سایر معافیت ها"
            If Val(dt.Rows(0)(0).ToString) = 5 Then vazhiet_nazam = "آماده به خدمت"
            If Val(dt.Rows(0)(0).ToString) = 6 Then vazhiet_nazam = "خرید خدمت"
        End If
        dtkol = New DataTable
        dta = New DataTable
        Dim noekar As Integer = 0
        ' dta is kept for later: date_ejra feeds tahAfter here, NoeKar selects the scaling mode,
        ' and date_atabar is reused for the "mahb" parameter near the end.
        dta = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & SqlText(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dta.Rows.Count > 0 Then
            ' If dta has no row, tahAfter stays Nothing. SqlText then turns it into an empty
            ' string inside the family-count queries.
            tahAfter = Trim(dta.Rows(0)(0).ToString)
            noekar = Val(dta.Rows(0)(1).ToString)

        End If

        dttedadikol = New DataTable      ' تعداد فرزندان تحت تکفل
        Dim patedad As String = ""

        ' Takes the latest p_ep_bime_Ejtemai record whose tarikh_ejra is not after tahAfter, by
        ' matching tarikh_ejra to the per-person max.
        dttedadikol = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & SqlText(tahAfter) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & SqlText(tahAfter) & "' )  ", ClsFunction.DataType.DataTable)
        If dttedadikol.Rows.Count > 0 Then

            ' patedad is a String, so the numeric Val result is stored as its text form, for
            ' example "2".
            patedad = Val(dttedadikol.Rows(0)(0).ToString)

        Else

            ' This is a fallback used only when the first table has no qualifying record. It reads
            ' tabai2 from p_ep_bime_darmani with the same latest-not-after-tahAfter rule.
            dttedadikol = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & SqlText(tahAfter) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & SqlText(tahAfter) & "' )  ", ClsFunction.DataType.DataTable)
            If dttedadikol.Rows.Count > 0 Then

                patedad = Val(dttedadikol.Rows(0)(0).ToString)

            End If
        End If
        Dim meyhvareh_hogog As Decimal = 0
        Dim meyhvareh_poyeh_shoghl As Decimal = 0
        Dim meyhvareh_moslah As Decimal = 0
        Dim meyhvareh_omany As Decimal = 0
        Dim meyhvareh_masken As Decimal = 0
        Dim meyhvareh_sarparasti As Decimal = 0
        Dim meyhvareh_ezafeh_kar As Decimal = 0
        Dim meyhvareh_maskooniat_tahsili As Decimal = 0
        Dim eydi_baratari As Decimal = 0
        Dim EzafeKarMonasebVaPishobar As Decimal = 0
        Dim tatiline As Decimal
        Dim dtmah As New DataTable
        ' Troz is read from the base table rather than the _show view. tatiline drives the NoeKar
        ' 12 and 13 modes below. With no row, it stays 0.
        dtmah = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & SqlText(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtmah.Rows.Count > 0 Then
            tatiline = Val(dtmah.Rows(0)(0).ToString)
        End If
        ' sa is the hours-per-day for the selected NoeKar, and 7.33 is the default. Codes 1 to 11
        ' each set a fixed value and label. Code 0 and codes above 13 keep 7.33 and the full-time
        ' label.
        Dim sa As Double = 7.33
        nkar = "نوع کار : تمام وقت"
        If noekar = 1 Then
            sa = 4
            nkar = "نوع کار : روزانه 4 ساعت"
        End If
        If noekar = 2 Then
            sa = 3.5
            nkar = "نوع کار : روزانه 3.5 ساعت"
        End If
        If noekar = 3 Then
            sa = 3
            nkar = "نوع کار : روزانه 3 ساعت"
        End If
        If noekar = 4 Then
            sa = 2.5
            nkar = "نوع کار : روزانه 2.5 ساعت"
        End If
        If noekar = 5 Then
            sa = 2
            nkar = "نوع کار : روزانه 2 ساعت"
        End If
        If noekar = 6 Then
            sa = 1.5
            nkar = "نوع کار : روزانه 1.5 ساعت"
        End If
        If noekar = 7 Then
            sa = 1
            nkar = "نوع کار : روزانه 1 ساعت"
        End If
        If noekar = 8 Then
            sa = 0.5
            nkar = "نوع کار : روزانه 0.5 ساعت"
        End If
        If noekar = 9 Then
            sa = 3.66
            nkar = "نوع کار : روزانه 3.66 ساعت"
        End If
        If noekar = 10 Then
            sa = 1.16
            nkar = "نوع کار : روزانه 1.16 ساعت"
        End If
        If noekar = 11 Then
            sa = 1.66
            nkar = "نوع کار : روزانه 1.66 ساعت"
        End If
        ' roz is the day count used in the scaling factor Math.Round(roz / saat_roz * sa, 2). With
        ' the defaults (roz 30, sa 7.33, saat_roz 7.33), the factor is 30 and amounts are
        ' unchanged.
        Dim roz As Integer = 30

        Dim onvan As Integer = 31
        ' In monthly mode, the factor becomes tatiline itself, because saat_roz and sa are both
        ' set to 1. For example, Troz 20 turns an amount of 3,000,000 into 3,000,000 / 30 * 20 =
        ' 2,000,000. When Troz is 0, every scaled amount becomes 0.
        If noekar = 12 Then
            roz = Convert.ToInt32(tatiline)
            onvan = Convert.ToInt32(tatiline)
            saat_roz = 1
            sa = 1
            nkar = " نوع کار : ماهانه " & tatiline & " روز "
        End If
        ' In hourly mode, Troz is the daily hours. With tatiline 5 and saat_roz 7.33, the factor
        ' is Round(30 / 7.33 * 5, 2) = 20.46.
        If noekar = 13 Then
            sa = Convert.ToDouble(tatiline)
            nkar = "نوع کار : روزانه " & tatiline & " ساعت"

        End If


        ' SUM returns one row even when nothing matches, with a NULL that Val reads as 0. The row
        ' count check therefore always passes for this query, and the result is 0 in that case.
        dt = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_hogog = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                ' Scaling is skipped only when NoeKar is 0. With NoeKar 1 and saat_roz 7.33, the
                ' factor is Round(30 / 7.33 * 4, 2) = 16.37, so 3,000,000 becomes 100,000 * 16.37
                ' = 1,637,000. The factor scales with the calendar's saat_roz as well: NoeKar
                ' above 13 with saat_roz 8 gives Round(30 / 8 * 7.33, 2) = 27.49.
                meyhvareh_hogog = CInt(meyhvareh_hogog / 30 * Math.Round(roz / saat_roz * sa, 2))

            End If
        End If

        ' From here on, each amount query selects mablag without SUM. When several rows match,
        ' only the first one is read. With no row, the variable stays 0.
        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_poyeh_shoghl = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                meyhvareh_poyeh_shoghl = CInt(meyhvareh_poyeh_shoghl / 30 * Math.Round(roz / saat_roz * sa, 2))

            End If
        End If
        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_moslah = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                meyhvareh_moslah = CInt(meyhvareh_moslah / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If
        End If


        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_maskooniat_tahsili = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                meyhvareh_maskooniat_tahsili = CInt(meyhvareh_maskooniat_tahsili / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If
        End If

        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_sarparasti = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                meyhvareh_sarparasti = CInt(meyhvareh_sarparasti / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If
        End If

        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_omany = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                meyhvareh_omany = CInt(meyhvareh_omany / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If
        End If
        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_masken = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                meyhvareh_masken = CInt(meyhvareh_masken / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If
        End If
        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            meyhvareh_ezafeh_kar = Val(dt.Rows(0)(0).ToString)
            If noekar = 1 Then
                ' For NoeKar 1, this uses the literal factor Round(30 / saat_roz * 4, 2). That
                ' equals the general formula here, because that mode has roz 30 and sa 4.
                meyhvareh_ezafeh_kar = CInt(meyhvareh_ezafeh_kar / 30 * Math.Round(30 / saat_roz * 4, 2))
            ElseIf Not noekar = 0 Then
                meyhvareh_ezafeh_kar = CInt(meyhvareh_ezafeh_kar / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If
        End If


        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
        End If

        dt = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            eydi_baratari = Val(dt.Rows(0)(0).ToString)
            If Not noekar = 0 Then
                eydi_baratari = CInt(eydi_baratari / 30 * Math.Round(roz / saat_roz * sa, 2))
            End If

        End If
        ' All parameters must be set before the report is assigned to the viewer, which shows them
        ' as they stand at that point.
        Dim rp As New rep_hokmA
        rep_set.seting(rp)
        rp.SetParameterValue("TedadFarzand", patedad)
        rp.SetParameterValue("samat1", semat1)
        rp.SetParameterValue("name1", name1)
        rp.SetParameterValue("samat2", semat2)
        rp.SetParameterValue("name2", name2)
        rp.SetParameterValue("samat3", semat3)
        rp.SetParameterValue("name3", name3)
        ' Rows(0) is read without a count check, so the astan, shahrastan and bakhsh lookups must
        ' each find the codes in columns 9, 10 and 11 of the selected DataGridView1 row. An empty
        ' result throws here.
        dtkol = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
        rp.SetParameterValue("namea", dtkol.Rows(0)(0).ToString.Trim)
        dtkol = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlText(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", ClsFunction.DataType.DataTable)
        rp.SetParameterValue("namesh", dtkol.Rows(0)(0).ToString.Trim)
        dtkol = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlText(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlText(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
        rp.SetParameterValue("nameb", dtkol.Rows(0)(0).ToString.Trim)

        rp.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)


        rp.SetParameterValue("name_madrak", name_madrak)
        rp.SetParameterValue("name_reshte", name_reshte)
        rp.SetParameterValue("vazhiet_nazam", vazhiet_nazam)


        ' p1 to p9 carry the scaled amounts in a fixed order expected by rep_hokmA parameters.
        rp.SetParameterValue("p1", meyhvareh_hogog)
        rp.SetParameterValue("p2", meyhvareh_poyeh_shoghl)
        rp.SetParameterValue("p3", meyhvareh_moslah)
        rp.SetParameterValue("p4", meyhvareh_sarparasti)
        rp.SetParameterValue("p5", meyhvareh_omany)
        rp.SetParameterValue("p6", meyhvareh_masken)
        rp.SetParameterValue("p7", meyhvareh_ezafeh_kar)
        rp.SetParameterValue("p8", EzafeKarMonasebVaPishobar)
        rp.SetParameterValue("p9", eydi_baratari)

        ' "maha" receives column 3 of the selected order, the same value read into dateEjra at the
        ' start.
        rp.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)


        ' "mahb" uses date_atabar when it exists and shamsi_to_miliadi.tabdil turns it into
        ' something IsDate accepts. Otherwise it falls back to the /12/30 ending of the issue
        ' year, and to /12/29 when that ending fails the same test.
        If dta.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dta.Rows(0)(2).ToString.Trim)) Then
            rp.SetParameterValue("mahb", dta.Rows(0)(2).ToString.Trim)

        Else
            If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) + "/12/30")) Then
                rp.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) + "/12/30")
            Else
                rp.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) + "/12/29")
            End If
        End If
        rp.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)



        ' The report's own rows are filtered by person, order number and the five location codes
        ' taken from columns 9 to 13 of DataGridView1, not from set_data as in the queries above.
        rp.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
        Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        ' ShowDialog blocks until the viewer is closed. Clearing ReportSource before Close and
        ' Dispose leaves the viewer on Form_gozaresh holding no reference to the released report.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rp.Close()
        rp.Dispose()

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a '...' SQL literal. A Nothing input
    ''' becomes an empty string instead of throwing.
    ''' </summary>
    Private Shared Function SqlText(value As String) As String
        Return If(value, "").Replace("'", "''")
    End Function

End Class
