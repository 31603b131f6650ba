' Builds a Crystal Reports document for the row selected in DataGridView2, belonging to the person
' selected in DataGridView1, and shows it in Form_gozaresh. The handler first copies its key
' values into form-level fields (code_Ph, code_Sh, DateSodor, dateEjra, saat_roz). It hands rows
' whose employment code is 3 to printMali2 instead. For all other rows it reads an hour base, the
' amzakonadegan entries, education and vazhiet_nazam text, a TedadFarzand value and each
' p_Ev_Ahkam_Hogog amount, prorating the amounts by the NoeKar work-type code, and then fills one
' of two report classes chosen by set_data.code_a. Each query is scoped by the set_data codes
' code_a, code_sh, code_b, code_da and code_dy. The report is shown modally and released after the
' dialog closes.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Click handler that prints the selected decree row. The order matters: the key fields are
    ''' read first, and the printMali2 branch is taken before any query runs. The hour base
    ''' (saat_roz, ratio, Ekk, Ekkk) must be settled before the amount queries, because each amount
    ''' is scaled with those values as soon as it is read.
    ''' </summary>
    Private Sub فرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Clears the shared fields first, so that if reading the grid fails part-way, no value
        ' from an earlier click survives into printMali2 or other code that reads them.
        code_Ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""


        ' If either grid has no current row, CurrentRow is Nothing; an empty cell's Value also
        ' fails on ToString. In both cases the catch shows the selection message and the handler
        ' stops before any query runs.
        Try
            code_Ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


        ' Cell 5 of the decree row also serves as code_estekhdam in the calendar query below. When
        ' it equals 3, the whole print is delegated to printMali2, which can rely on the four
        ' fields just filled.
        If DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim = 3 Then
            printMali2()
            Exit Sub
        End If


        ' Default hours per day, kept when no calendar row matches. Every prorating step below
        ' divides by saat_roz.
        saat_roz = 7.33

        Dim dt_saat As New DataTable(), Tarikh As String
        ' Looks up the calendar entry for this employment code and for the month of DateSodor,
        ' which is read as yyyy/mm/dd so that Mid(…,6,2) is the month. For example, "1402/05/10"
        ' gives mah 5. The fiscal year is the p_sal_mali row whose shoro and payan bracket a
        ' year/month/01 string built from the same date, with the month passed through
        ' G_Frm_M_gozaresh_Hogog_M0A.set_mah.
        dt_saat = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & SqlText(Trim(Mid(DateSodor, 1, 4))) & "/" & SqlText(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2))) & "/01'       and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and  payan>='" & SqlText(Trim(Mid(DateSodor, 1, 4))) & "/" & SqlText(G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2))) & "/01' )", ClsFunction.DataType.DataTable)
        ' Converts saat plus dagige into decimal hours rounded to two places; for example, 7 and
        ' 20 give 7 + 20/60 = 7.33. Only the first matching row is used.
        If dt_saat.Rows.Count > 0 Then saat_roz = System.Math.Round(Val(dt_saat.Rows(0).Item(0).ToString) + Val(dt_saat.Rows(0).Item(1).ToString) / 60, 2)

        Dim amzakonade As String = ""
        Dim amzakonade2 As String = ""
        Dim amzakonade5 As String = ""

        Dim namee1 As String = ""
        Dim namee2 As String = ""
        Dim namee5 As String = ""

        Dim dt_Ep As New DataTable
        Tarikh = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & DateFunction.set_mah(CStr(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1)).ToString & "/01"
        ' The three amzakonadegan lookups below use this date, keeping only rows whose date_as to
        ' date_ta range contains it.
        Tarikh = set_data.date_roze

        ' The three lookups differ only in the amzakonade value, and each keeps just its first
        ' row. When none matches, the matching samat and name parameters are printed empty.
        dt_Ep = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & SqlText(Tarikh) & "' and date_ta>='" & SqlText(Tarikh) & "' and amzakonade=N'سوم'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_Ep.Rows.Count > 0 Then
            amzakonade = Trim(dt_Ep.Rows(0).Item(0).ToString)
            ' For this first lookup the name is cells 3 and 4 of the person row joined with a
            ' space, not the query's name column. The other two lookups take both values from the
            ' query.
            namee1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim & " " & DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If

        dt_Ep = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & SqlText(Tarikh) & "' and date_ta>='" & SqlText(Tarikh) & "' and amzakonade=N'دوم'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_Ep.Rows.Count > 0 Then
            amzakonade2 = Trim(dt_Ep.Rows(0).Item(0).ToString)
            namee2 = Trim(dt_Ep.Rows(0).Item(1).ToString)
        End If

        dt_Ep = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & SqlText(Tarikh) & "' and date_ta>='" & SqlText(Tarikh) & "' and amzakonade=N'پنجم'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_Ep.Rows.Count > 0 Then
            amzakonade5 = Trim(dt_Ep.Rows(0).Item(0).ToString)
            namee5 = Trim(dt_Ep.Rows(0).Item(1).ToString)
        End If

        Dim nameMadrak As String = ""
        Dim nameReshte As String = ""


        ' Only the record flagged balatarin='1' is read. With no match, both education parameters
        ' stay empty.
        dt_Ep = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & SqlText(code_Ph) & "' and balatarin='1'   and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_Ep.Rows.Count > 0 Then
            nameMadrak = dt_Ep.Rows(0).Item(0).ToString.Trim
            nameReshte = dt_Ep.Rows(0).Item(1).ToString.Trim
        End If

        dt_Ep = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        Dim vazhietnazam As String = ""
        If dt_Ep.Rows.Count > 0 Then
            ' Maps the stored code 0 to 6 to a fixed label. Any other value, or a missing
            ' p_Ep_sayer row, leaves vazhietnazam empty. Val returns 0 for empty or non-numeric
            ' text, so such a value gets the label for 0.
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 0 Then vazhietnazam = "غیر مشمول"
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 1 Then vazhietnazam = "انجام داده"
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 2 Then vazhietnazam = "انجام نداده"
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 3 Then vazhietnazam = "معافیت پزشکی"
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 4 Then vazhietnazam = "سایر معافیت ها"
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 5 Then vazhietnazam = "آماده به خدمت"
            If Val(dt_Ep.Rows(0).Item(0).ToString) = 6 Then vazhietnazam = "خرید خدمت"
        End If

        Dim jam As New DataTable
        Dim st_jam As Integer = 0
        Dim str_jam As String

        ' One query supplies three values used later: date_ejra (str_jam) is the cut-off for the
        ' insurance lookups, NoeKar (st_jam) is the work-type code that drives all prorating, and
        ' date_atabar feeds the mahb parameter. With no row, st_jam stays 0, which takes the
        ' full-time path.
        jam = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & SqlText(code_Sh) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If jam.Rows.Count > 0 Then
            str_jam = Trim(jam.Rows(0).Item(0).ToString)
            st_jam = Val(jam.Rows(0).Item(1).ToString)
        End If


        Dim dt_bime As New DataTable
        Dim temos As String = ""

        ' Picks the p_ep_bime_Ejtemai row with the latest tarikh_ejra not after str_jam, using a
        ' correlated max subquery. The dates are compared as text, so the ordering depends on a
        ' fixed yyyy/mm/dd layout. Only when no such row exists does the query below read tabai2
        ' from p_ep_bime_darmani under the same date rule.
        dt_bime = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   and a.tarikh_ejra <= '" & SqlText(str_jam) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and b.tarikh_ejra <= '" & SqlText(str_jam) & "' )  ", ClsFunction.DataType.DataTable)
        If dt_bime.Rows.Count > 0 Then
            ' temos is a String, so the Val result is stored as text, for example "2". With no row
            ' in either table it stays empty.
            temos = Val(dt_bime.Rows(0).Item(0).ToString)
        Else
            dt_bime = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and     code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   and a.tarikh_ejra <= '" & SqlText(str_jam) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  and b.tarikh_ejra <= '" & SqlText(str_jam) & "' )  ", ClsFunction.DataType.DataTable)
            If dt_bime.Rows.Count > 0 Then
                temos = Val(dt_bime.Rows(0).Item(0).ToString)
            End If
        End If

        ' Amounts ending in 8 (plus a8m) are scaled on the 30-day base Ekk. a8Kh, a81 and the
        ' amounts ending in 7 use the 31-day base Ekkk.
        Dim a8 As Decimal = 0, a8Kh As Decimal = 0, b8 As Decimal = 0, c8 As Decimal = 0, d8 As Decimal = 0, e8 As Decimal = 0, f8 As Decimal = 0, g8 As Decimal = 0, h8 As Decimal = 0, k8 As Decimal = 0, a8m As Decimal = 0
        Dim a81 As Decimal = 0, a7 As Decimal = 0, b7 As Decimal = 0, d7 As Decimal = 0, e7 As Decimal = 0, h7 As Decimal = 0, i7 As Decimal = 0, j7 As Decimal = 0, k7 As Decimal = 0
        Dim dt_j As New DataTable
        Dim troz As Decimal = 0
        ' Troz is used only by work-type codes 12 and 13. VB names are case-insensitive, so Troz
        ' and troz below are the same variable, and a missing row leaves it at 0.
        dt_j = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & SqlText(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)) & "'  and  sh_hokm =N'" & SqlText(code_Sh) & "'      and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_j.Rows.Count > 0 Then
            troz = Val(dt_j.Rows(0).Item(0).ToString)
        End If
        Dim dt_dovom95 As DataTable
        ' ratio is the hours credited per day for the work type. The value 7.33 with the default
        ' label is the full-time case, which applies when st_jam is 0 or any code outside 1 to 13.
        Dim ratio As Double = 7.33

        Dim noekar As String = "نوع کار : تمام وقت"
        ' Codes 1 to 11 each set a daily hour count and the matching label. The checks are
        ' separate Ifs, and because st_jam holds a single value, at most one of them applies.
        If st_jam = 1 Then
            ratio = 4
            noekar = "نوع کار : روزانه 4 ساعت"
        End If
        If st_jam = 2 Then
            ratio = 3.5
            noekar = "نوع کار : روزانه 3.5 ساعت"
        End If
        If st_jam = 3 Then
            ratio = 3
            noekar = "نوع کار : روزانه 3 ساعت"
        End If
        If st_jam = 4 Then
            ratio = 2.5
            noekar = "نوع کار : روزانه 2.5 ساعت"
        End If
        If st_jam = 5 Then
            ratio = 2
            noekar = "نوع کار : روزانه 2 ساعت"
        End If
        If st_jam = 6 Then
            ratio = 1.5
            noekar = "نوع کار : روزانه 1.5 ساعت"
        End If
        If st_jam = 7 Then
            ratio = 1
            noekar = "نوع کار : روزانه 1 ساعت"
        End If
        If st_jam = 8 Then
            ratio = 0.5
            noekar = "نوع کار : روزانه 0.5 ساعت"
        End If
        If st_jam = 9 Then
            ratio = 3.66
            noekar = "نوع کار : روزانه 3.66 ساعت"
        End If
        If st_jam = 10 Then
            ratio = 1.16
            noekar = "نوع کار : روزانه 1.16 ساعت"
        End If
        If st_jam = 11 Then
            ratio = 1.66
            noekar = "نوع کار : روزانه 1.66 ساعت"
        End If

        ' Day bases for prorating: Ekk (30) is used for the amounts ending in 8, and Ekkk (31) for
        ' the other set. Only code 12 replaces them.
        Dim Ekk As Integer = 30
        Dim Ekkk As Integer = 31

        ' Code 12 switches to a monthly day count. With saat_roz and ratio set to 1, the factor
        ' (Ekk / saat_roz) * ratio reduces to Troz; for example, 300000 with Troz 20 becomes
        ' 300000 / 30 * 20 = 200000. This also overwrites the form-level saat_roz.
        If st_jam = 12 Then
            Ekk = Troz
            Ekkk = Troz
            saat_roz = 1
            ratio = 1
            noekar = " نوع کار : ماهانه " & Troz & " روز "

        End If

        ' Code 13 uses Troz as the daily hours, so the factor becomes 30 / saat_roz * Troz on the
        ' 30-day base.
        If st_jam = 13 Then
            ratio = troz
            noekar = "نوع کار : روزانه " & Troz & " ساعت"
        End If

        ' This item sums all matching rows, while the later items read only their first row. A SUM
        ' over no rows still returns one row with an empty value, which Val turns into 0.
        dt_dovom95 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            a8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            ' Full-time value on the 31-day base: (Ekkk / saat_roz) * saat_roz rounds back to 31,
            ' so 300000 gives 300000 / 30 * 31 = 310000. CInt rounds the result to a whole number.
            a8Kh = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            ' For any non-zero work type, both amounts are prorated by hours; when st_jam is 0, a8
            ' keeps the stored amount. Worked example with saat_roz 7.33, code 1 (ratio 4) and
            ' 300000: Round(30 / 7.33 * 4, 2) = 16.37 gives 163700. On the 31-day base, Round(31 /
            ' 7.33 * 4, 2) = 16.92 gives 169200.
            If st_jam <> 0 Then
                a8 = CInt(a8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                a8Kh = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If

        End If

        ' Each item below follows the same pattern as the one above: it keeps the raw amount,
        ' computes the 31-day full-time value, and replaces both with hour-prorated values when
        ' st_jam is non-zero.
        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            b8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            a81 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            If st_jam <> 0 Then
                b8 = CInt(b8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                a81 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            c8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            a7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            If st_jam <> 0 Then
                c8 = CInt(c8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                a7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            d8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            b7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            If st_jam <> 0 Then
                d8 = CInt(d8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                b7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            f8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            d7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            If st_jam <> 0 Then
                f8 = CInt(f8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                d7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            e8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            e7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            If st_jam <> 0 Then
                e8 = CInt(e8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                e7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            g8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            ' Here, and for i7 below, the full-time value is the stored amount itself rather than
            ' the 31-day value. Only a non-zero work type prorates them.
            h7 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            If st_jam <> 0 Then
                g8 = CInt(g8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                h7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            h8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            i7 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            If st_jam <> 0 Then
                h8 = CInt(h8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                i7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
        End If

        dt_dovom95 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & SqlText(code_Sh) & "' and  code_p='" & SqlText(code_Ph) & "'    and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt_dovom95.Rows.Count > 0 Then
            k8 = Val(dt_dovom95.Rows(0).Item(0).ToString)
            k7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * saat_roz), 2)))
            If st_jam <> 0 Then
                k8 = CInt(k8 / 30 * (System.Math.Round(((Ekk / saat_roz) * ratio), 2)))
                k7 = CInt(Val(dt_dovom95.Rows(0).Item(0).ToString) / 30 * (System.Math.Round(((Ekkk / saat_roz) * ratio), 2)))
            End If
        End If


        ' A code_a of "04" selects the AzGrep_hokmB report class, and any other value selects
        ' rep_hokmB. Both branches set the same parameter names from the same values and apply the
        ' same selection formula.
        If set_data.code_a = "04" Then

            Dim rep As New AzGrep_hokmB, dt As DataTable


            ' rep_set.seting is applied to the new report before any parameter is set.
            rep_set.seting(rep)
            dt = New DataTable
            ' Region names come from cells 9, 10 and 11 of the person row, not from set_data.
            ' Rows(0) is read directly, so a code with no matching row raises an exception here,
            ' outside the earlier Try.
            dt = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("namea", dt.Rows(0).Item(0).ToString.Trim)

            dt = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlText(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("namesh", dt.Rows(0).Item(0).ToString.Trim)

            dt = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlText(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlText(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("nameb", dt.Rows(0).Item(0).ToString.Trim)
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)

            rep.SetParameterValue("TedadFarzand", temos)
            rep.SetParameterValue("samat1", amzakonade)
            rep.SetParameterValue("name1", namee1)

            rep.SetParameterValue("samat2", amzakonade2)
            rep.SetParameterValue("name2", namee2)

            rep.SetParameterValue("samat3", amzakonade5)
            rep.SetParameterValue("name3", namee5)

            rep.SetParameterValue("name_madrak", nameMadrak)
            rep.SetParameterValue("name_reshte", nameReshte)
            rep.SetParameterValue("vazhiet_nazam", vazhietnazam)

            ' Parameter order does not follow the variable letters: p4 receives f8 and p5 receives
            ' e8.
            rep.SetParameterValue("p1", a8)
            rep.SetParameterValue("p2", b8)
            rep.SetParameterValue("p3", c8)
            rep.SetParameterValue("p4", f8)
            rep.SetParameterValue("p5", e8)
            rep.SetParameterValue("p6", g8)
            rep.SetParameterValue("p7", h8)
            rep.SetParameterValue("p8", a8m)
            rep.SetParameterValue("p9", k8)


            rep.SetParameterValue("s1", a8Kh)
            rep.SetParameterValue("s2", a81)
            rep.SetParameterValue("s3", a7)
            rep.SetParameterValue("s4", d7)
            rep.SetParameterValue("s5", e7)
            rep.SetParameterValue("s6", h7)
            rep.SetParameterValue("s7", i7)
            rep.SetParameterValue("s8", j7)
            rep.SetParameterValue("s9", k7)

            ' maha and DateEjra both come from cell 3 of the decree row; maha is trimmed and
            ' DateEjra is not.
            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' mahb takes date_atabar when a jam row exists and its text passes IsDate after
            ' shamsi_to_miliadi.tabdil. Otherwise it uses the year from cell 2 with 12/30, or with
            ' 12/29 when the 30th does not pass; for example, year 1402 gives 1402/12/30 only if
            ' that string converts to a valid date. AndAlso keeps jam.Rows(0) from being read when
            ' jam is empty.
            If jam.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(jam.Rows(0).Item(2).ToString.Trim)) Then
                rep.SetParameterValue("mahb", jam.Rows(0).Item(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)


            ' The selection formula limits report records to this person and this decree within
            ' the region codes in cells 9 to 13, inserting the trimmed values as they are.
            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_Ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            ' Setting ReportSource here lets the shared code after the If show and release either
            ' report class in the same way.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep


        Else

            Dim rep As New rep_hokmB, dt As DataTable


            rep_set.seting(rep)
            dt = New DataTable
            ' Same region lookups as the other branch, with the same exception when a code has no
            ' row.
            dt = objDbfunctions.FunQry("select name_a from astan where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("namea", dt.Rows(0).Item(0).ToString.Trim)

            dt = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlText(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'  ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("namesh", dt.Rows(0).Item(0).ToString.Trim)

            dt = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & SqlText(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and  code_sh='" & SqlText(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "'   and  code_b='" & SqlText(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            rep.SetParameterValue("nameb", dt.Rows(0).Item(0).ToString.Trim)
            rep.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)

            rep.SetParameterValue("name_madrak", nameMadrak)
            rep.SetParameterValue("name_reshte", nameReshte)
            rep.SetParameterValue("vazhiet_nazam", vazhietnazam)
            rep.SetParameterValue("TedadFarzand", temos)

            rep.SetParameterValue("samat1", amzakonade)
            rep.SetParameterValue("name1", namee1)

            rep.SetParameterValue("samat2", amzakonade2)
            rep.SetParameterValue("name2", namee2)

            rep.SetParameterValue("samat3", amzakonade5)
            rep.SetParameterValue("name3", namee5)


            rep.SetParameterValue("p1", a8)
            rep.SetParameterValue("p2", b8)
            rep.SetParameterValue("p3", c8)
            rep.SetParameterValue("p4", f8)
            rep.SetParameterValue("p5", e8)
            rep.SetParameterValue("p6", g8)
            rep.SetParameterValue("p7", h8)
            rep.SetParameterValue("p8", a8m)
            rep.SetParameterValue("p9", k8)


            rep.SetParameterValue("s1", a8Kh)
            rep.SetParameterValue("s2", a81)
            rep.SetParameterValue("s3", a7)
            rep.SetParameterValue("s4", d7)
            rep.SetParameterValue("s5", e7)
            rep.SetParameterValue("s6", h7)
            rep.SetParameterValue("s7", i7)
            rep.SetParameterValue("s8", j7)
            rep.SetParameterValue("s9", k7)

            rep.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            ' Same mahb fallback as in the other branch.
            If jam.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(jam.Rows(0).Item(2).ToString.Trim)) Then
                rep.SetParameterValue("mahb", jam.Rows(0).Item(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    rep.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            rep.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

            rep.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_Ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep

        End If

        ' ShowDialog blocks until the viewer form is closed, so everything after it runs only once
        ' the user has finished with the report.
        Form_gozaresh.ShowDialog()
        ' TryCast yields Nothing for any source that is not a ReportDocument, in which case the
        ' disposal below is skipped.
        Dim shownRpt As CrystalDecisions.CrystalReports.Engine.ReportDocument = TryCast(Form_gozaresh.CrystalReportViewer1.ReportSource, CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' Detaches the report from the viewer before it is closed and disposed, so the viewer no
        ' longer points at a released document on its next use.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        If shownRpt IsNot Nothing Then
            shownRpt.Close()
            shownRpt.Dispose()
        End If
    End Sub


End Class
