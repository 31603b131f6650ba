' Builds and shows the financial printout for the decree chosen in the two grids. printMali reads
' the person from DataGridView1 and the decree from DataGridView2. It then looks up the
' signatories, highest education, service status, child count and each allowance amount of that
' decree, and scales the amounts by the decree's work type. Everything goes as parameters into a
' Crystal report shown in Form_gozaresh. Most queries are limited to the five scope codes held in
' set_data. The class-level fields code_ph, code_Sh, DateSodor and dateEjra are refilled on each
' call and read by the later steps, so the grid read has to come first.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs top to bottom with no early exit after the grid read. Each lookup that finds no row
    ''' leaves its value at the empty or zero default set here, and the report is still shown.
    ''' </summary>
    Private Sub printMali()

        ' These are shared class fields, cleared so that a failed read below cannot leave values
        ' from an earlier call.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""
        Try
            ' Reading CurrentRow or Value from a grid with no selection, or from an empty cell,
            ' throws here. The Catch turns that into a "select a decree" message. DateSodor is
            ' expected in yyyy/mm/dd form, because later steps cut the year and month out of it by
            ' position.
            code_ph = ((DataGridView1.CurrentRow.Cells(2).Value)).ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim

        Catch ex As Exception
            ' Exits before any query runs, so no report is built for an incomplete selection.
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Default hours per day, used as the divisor in every scaling formula below. It is
        ' replaced by the calendar value when one exists.
        saat_roz = 7.33
        Dim d_tagvim, d_ralrator As New DataTable
        ' Gets hours and minutes from the calendar row for the decree's employment code (grid 2,
        ' cell 5) and the month of DateSodor. For "1402/05/10", Mid(…, 6, 2) gives "05" and Val
        ' gives 5. The fiscal year is the one whose shoro..payan range contains
        ' year/set_mah(month)/01.
        d_tagvim = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & EscapeQuotes(Trim(Mid(DateSodor, 1, 4))) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & EscapeQuotes(Trim(Mid(DateSodor, 1, 4))) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)
        ' Only the first row is used. Hours plus minutes over 60 are rounded to two places, so
        ' saat 7 and dagige 20 give 7 + 0.333 = 7.33.
        If d_tagvim.Rows.Count > 0 Then saat_roz = Math.Round(Val(d_tagvim.Rows(0)(0).ToString) + Val(d_tagvim.Rows(0)(1).ToString) / 60, 2)
        Dim samat1, samat2, samat3, name1, name2, name3 As String
        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""

        Dim dt, d_madrak, d_Take_Self_Sufficiency, d_value, d_bime, d_madrat As New DataTable
        Dim tarikh_sodor_hokm As String

        tarikh_sodor_hokm = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) & "/" & set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString & "/01"

        ' This is the date used to pick signatories: a row of amzakonadegan counts only if its
        ' date_as..date_ta range contains it.
        tarikh_sodor_hokm = date_roze


        ' First signatory: the job name stored on the decree itself, if non-empty. In both
        ' branches name1 is the person's own name, joined from grid 1 cells 3 and 4 with a space,
        ' not a name from amzakonadegan.
        dt = objDbfunctions.FunQry("SELECT name_shogl FROM p_Ev_Ahkam_Moshakhasat_show where name_shogl<>'' and name_shogl is not null and code_p=N'" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(2).Value)).ToString)) & "'  and  sh_hokm =N'" & EscapeQuotes(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0)(0).ToString)
            name1 = ((DataGridView1.CurrentRow.Cells(3).Value)).ToString.Trim + " " + ((DataGridView1.CurrentRow.Cells(4).Value)).ToString.Trim
        Else
            ' With no job name on the decree, the title falls back to the amzakonadegan row of the
            ' second signer level valid on tarikh_sodor_hokm.
            dt = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh_sodor_hokm & "' and date_ta>='" & tarikh_sodor_hokm & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                samat1 = Trim(dt.Rows(0)(0).ToString)
                name1 = ((DataGridView1.CurrentRow.Cells(3).Value)).ToString.Trim + " " + ((DataGridView1.CurrentRow.Cells(4).Value)).ToString.Trim
            End If
        End If

        ' Second signatory: the same second-level query as the fallback above, but here both title
        ' and name come from the row. When both lookups hit, samat1 and samat2 may be equal.
        d_ralrator = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh_sodor_hokm & "' and date_ta>='" & tarikh_sodor_hokm & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_ralrator.Rows.Count > 0 Then
            samat2 = Trim(d_ralrator.Rows(0)(0).ToString)
            name2 = Trim(d_ralrator.Rows(0)(1).ToString)
        End If

        ' Third signatory comes from the fifth signer level. It stays empty when no row covers the
        ' date.
        d_ralrator = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & tarikh_sodor_hokm & "' and date_ta>='" & tarikh_sodor_hokm & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_ralrator.Rows.Count > 0 Then
            samat3 = Trim(d_ralrator.Rows(0)(0).ToString)
            name3 = Trim(d_ralrator.Rows(0)(1).ToString)
        End If

        Dim namemadrak As String = ""
        Dim name_reshte As String = ""
        ' Only the row flagged balatarin='1' is read. If several match, the first one the query
        ' returns wins.
        d_madrak = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & EscapeQuotes(code_ph) & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_madrak.Rows.Count > 0 Then
            namemadrak = d_madrak.Rows(0)(0).ToString.Trim
            name_reshte = d_madrak.Rows(0)(1).ToString.Trim
        End If

        d_Take_Self_Sufficiency = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim vazhiet_nazam As String = ""

        If d_Take_Self_Sufficiency.Rows.Count > 0 Then
            ' Maps stored codes 0 to 6 to their Persian labels. Any other value, or no row at all,
            ' leaves vazhiet_nazam empty.
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 0 Then vazhiet_nazam = "غیر مشمول"
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 1 Then vazhiet_nazam = "انجام داده"
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 2 Then vazhiet_nazam = "انجام نداده"
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 3 Then vazhiet_nazam = "معافیت پزشکی"
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 4 Then vazhiet_nazam = "سایر معافیت ها"
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 5 Then vazhiet_nazam = "آماده به خدمت"
            If Val(d_Take_Self_Sufficiency.Rows(0)(0).ToString) = 6 Then vazhiet_nazam = "خرید خدمت"
        End If

        d_madrat = New DataTable
        Dim noekar As Integer = 0
        Dim mah_fish_harfe_ahkam As String
        ' One row of the decree gives three values. date_ejra is the cut-off date for the
        ' insurance lookups, NoeKar drives all scaling below, and date_atabar is used later for
        ' the "mahb" parameter.
        d_madrat = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(2).Value)).ToString)) & "'  and  sh_hokm =N'" & EscapeQuotes(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_madrat.Rows.Count > 0 Then
            ' If the decree row is missing, mah_fish_harfe_ahkam stays Nothing and noekar stays 0.
            ' EscapeQuotes turns the Nothing into an empty string in the insurance queries.
            mah_fish_harfe_ahkam = Trim(d_madrat.Rows(0)(0).ToString)
            noekar = Val(d_madrat.Rows(0)(1).ToString)
        End If
        d_bime = New DataTable

        Dim TedadFarzand As String = ""
        ' Picks the person's social-insurance row with the latest tarikh_ejra that is not after
        ' the decree's date_ejra. The inner max() finds that date and the outer query returns its
        ' TedadFarzand.
        d_bime = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(2).Value)).ToString)) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & EscapeQuotes(mah_fish_harfe_ahkam) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & EscapeQuotes(mah_fish_harfe_ahkam) & "' )  ", ClsFunction.DataType.DataTable)
        If d_bime.Rows.Count > 0 Then
            ' Val yields a number that is stored as text, so "2" or "0" reaches the report rather
            ' than the raw column value.
            TedadFarzand = Val(d_bime.Rows(0)(0).ToString)
        Else
            ' Fallback when no social-insurance row qualifies: tabai2 from the latest
            ' medical-insurance row on or before the same date, chosen with the same max()
            ' pattern.
            d_bime = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(2).Value)).ToString)) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & EscapeQuotes(mah_fish_harfe_ahkam) & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & EscapeQuotes(mah_fish_harfe_ahkam) & "' )  ", ClsFunction.DataType.DataTable)
            If d_bime.Rows.Count > 0 Then
                TedadFarzand = Val(d_bime.Rows(0)(0).ToString)
            End If
        End If

        Dim Hogog_Mabna, Hogog_pie, Fogol_Sha, Fogol_Tahsili, Mazaya_Sarparasti, komaka_farzand, kmaka_maskan, komak_khobar_obar, komak_khobar_pas_andaz, erfagh_Snavati As Decimal
        Dim adad_roz_harfe_ahkam As Decimal
        Hogog_Mabna = 0
        Hogog_pie = 0
        Fogol_Sha = 0
        Mazaya_Sarparasti = 0
        komaka_farzand = 0
        kmaka_maskan = 0
        komak_khobar_obar = 0
        komak_khobar_pas_andaz = 0
        erfagh_Snavati = 0
        Fogol_Tahsili = 0
        adad_roz_harfe_ahkam = 0
        Dim dtAhkameMali As New DataTable

        ' Troz from the base decree table serves two purposes. It is a day count for work type 12
        ' and an hour count for work type 13.
        dtAhkameMali = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(2).Value)).ToString)) & "'  and  sh_hokm =N'" & EscapeQuotes(code_Sh) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtAhkameMali.Rows.Count > 0 Then
            adad_roz_harfe_ahkam = Val(dtAhkameMali.Rows(0)(0).ToString)
        End If


        ' Work types 1 to 11 set fixed hours per day. Code 0 and any unlisted code keep 7.33 and
        ' the full-time text, but only code 0 skips the scaling below.
        Dim saat_dar_roz As Double = 7.33
        Dim Nature_work As String = "نوع کار : تمام وقت"
        If noekar = 1 Then
            saat_dar_roz = 4
            Nature_work = "نوع کار : روزانه 4 ساعت"

        End If
        If noekar = 2 Then
            saat_dar_roz = 3.5
            Nature_work = "نوع کار : روزانه 3.5 ساعت"
        End If
        If noekar = 3 Then
            saat_dar_roz = 3
            Nature_work = "نوع کار : روزانه 3 ساعت"
        End If
        If noekar = 4 Then
            saat_dar_roz = 2.5
            Nature_work = "نوع کار : روزانه 2.5 ساعت"
        End If
        If noekar = 5 Then
            saat_dar_roz = 2
            Nature_work = "نوع کار : روزانه 2 ساعت"
        End If
        If noekar = 6 Then
            saat_dar_roz = 1.5
            Nature_work = "نوع کار : روزانه 1.5 ساعت"
        End If
        If noekar = 7 Then
            saat_dar_roz = 1
            Nature_work = "نوع کار : روزانه 1 ساعت"
        End If
        If noekar = 8 Then
            saat_dar_roz = 0.5
            Nature_work = "نوع کار : روزانه 0.5 ساعت"
        End If
        If noekar = 9 Then
            saat_dar_roz = 3.66
            Nature_work = "نوع کار : روزانه 3.66 ساعت"
        End If
        If noekar = 10 Then
            saat_dar_roz = 1.16
            Nature_work = "نوع کار : روزانه 1.16 ساعت"
        End If
        If noekar = 11 Then
            saat_dar_roz = 1.66
            Nature_work = "نوع کار : روزانه 1.66 ساعت"
        End If

        ' Numerator of the scaling ratio. It stays at 30 days except for work type 12.
        Dim d_noekar = 30
        Dim d_hogogh_parasti = 31
        ' Monthly-days mode. The ratio becomes Troz/1*1, so Troz 20 gives 20 of 30 days. Setting
        ' saat_roz to 1 also overrides the calendar hours read earlier.
        If noekar = 12 Then
            d_noekar = Convert.ToInt32(adad_roz_harfe_ahkam)
            d_hogogh_parasti = Convert.ToInt32(adad_roz_harfe_ahkam)
            saat_roz = 1
            saat_dar_roz = 1
            Nature_work = " نوع کار : ماهانه " & adad_roz_harfe_ahkam & " روز "

        End If
        ' Hourly mode. Only the hours change and saat_roz keeps its calendar value, so Troz 2 with
        ' saat_roz 7.33 gives Round(30/7.33*2, 2) = 8.19.
        If noekar = 13 Then
            saat_dar_roz = Convert.ToDouble(adad_roz_harfe_ahkam)

            Nature_work = "نوع کار : روزانه " & adad_roz_harfe_ahkam & " ساعت"
        End If

        ' sum() always returns one row. When nothing matches, its value is DBNull, ToString gives
        ' "", and Val gives 0. The other components select a single mablag and use the first row.
        d_value = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            Hogog_Mabna = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                ' Each amount is scaled as amount/30 times Round(d_noekar/saat_roz*saat_dar_roz,
                ' 2), then CInt rounds to a whole number with halves going to even. For 3,000,000
                ' with work type 1 and saat_roz 7.33, the ratio is Round(16.371, 2) = 16.37,
                ' giving 100,000 × 16.37 = 1,637,000. With work type 0 the stored amount passes
                ' through unchanged.
                Hogog_Mabna = CInt(Hogog_Mabna / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If
        ' Each remaining component is fetched by its Persian name_mazaya label for this decree and
        ' person. It is scaled with the same formula whenever noekar is non-zero.
        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            Hogog_pie = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                Hogog_pie = CInt(Hogog_pie / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If

        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            Fogol_Sha = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                Fogol_Sha = CInt(Fogol_Sha / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If

        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            Fogol_Tahsili = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                Fogol_Tahsili = CInt(Fogol_Tahsili / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If

        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'مزایای سرپرستی'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            Mazaya_Sarparasti = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                Mazaya_Sarparasti = CInt(Mazaya_Sarparasti / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If

        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            komaka_farzand = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                komaka_farzand = CInt(komaka_farzand / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If
        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            kmaka_maskan = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                kmaka_maskan = CInt(kmaka_maskan / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If
        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            komak_khobar_obar = Val(d_value.Rows(0)(0).ToString)
            ' For work type 1 the 30-day, 4-hour ratio is written out literally. Every other
            ' non-zero type uses the shared d_noekar and saat_dar_roz values.
            If noekar = 1 Then
                komak_khobar_obar = CInt(komak_khobar_obar / 30 * Math.Round(30 / saat_roz * 4, 2))
            ElseIf noekar <> 0 Then
                komak_khobar_obar = CInt(komak_khobar_obar / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If
        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
        End If
        d_value = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & EscapeQuotes(code_Sh) & "' and  code_p='" & EscapeQuotes(code_ph) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If d_value.Rows.Count > 0 Then
            erfagh_Snavati = Val(d_value.Rows(0)(0).ToString)
            If noekar <> 0 Then
                erfagh_Snavati = CInt(erfagh_Snavati / 30 * Math.Round(d_noekar / saat_roz * saat_dar_roz, 2))
            End If
        End If
        ' code_a selects which report class is printed. Both branches set the same parameters and
        ' the same record selection, so a change to one branch has to be copied to the other.
        If code_a = "04" Then
            Dim oRpt As New AzGrep_hokmAMali
            rep_set.seting(oRpt)

            Dim dcode_a_mohel As New DataTable
            ' The province, county and district names are looked up from the codes in grid 1 cells
            ' 9, 10 and 11. Rows(0) is read with no count check, so each code must exist in its
            ' table or an exception ends the method here.
            dcode_a_mohel = objDbfunctions.FunQry("select name_a from astan where code_a='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            oRpt.SetParameterValue("namea", dcode_a_mohel.Rows(0)(0).ToString.Trim)

            dcode_a_mohel = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim) & "' and  code_sh='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(10).Value)).ToString.Trim) & "'  ", ClsFunction.DataType.DataTable)
            oRpt.SetParameterValue("namesh", dcode_a_mohel.Rows(0)(0).ToString.Trim)

            dcode_a_mohel = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim) & "' and  code_sh='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(10).Value)).ToString.Trim) & "'   and  code_b='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(11).Value)).ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            oRpt.SetParameterValue("nameb", dcode_a_mohel.Rows(0)(0).ToString.Trim)


            ' namedy comes straight from grid 1 cell 0. All the text values gathered above are
            ' passed as they are, including empty strings for lookups that found nothing.
            oRpt.SetParameterValue("namedy", ((DataGridView1.CurrentRow.Cells(0).Value)).ToString.Trim)
            oRpt.SetParameterValue("name_madrak", namemadrak)
            oRpt.SetParameterValue("name_reshte", name_reshte)
            oRpt.SetParameterValue("vazhiet_nazam", vazhiet_nazam)
            oRpt.SetParameterValue("TedadFarzand", TedadFarzand)

            oRpt.SetParameterValue("samat1", samat1)
            oRpt.SetParameterValue("name1", name1)
            oRpt.SetParameterValue("samat2", samat2)
            oRpt.SetParameterValue("name2", name2)
            oRpt.SetParameterValue("samat3", samat3)
            oRpt.SetParameterValue("name3", name3)

            ' p1 to p9 take the scaled amounts in a fixed order, so the report's parameters p1 to
            ' p9 must keep matching this order.
            oRpt.SetParameterValue("p1", Hogog_Mabna)
            oRpt.SetParameterValue("p2", Hogog_pie)
            oRpt.SetParameterValue("p3", Fogol_Sha)
            oRpt.SetParameterValue("p4", Mazaya_Sarparasti)
            oRpt.SetParameterValue("p5", komaka_farzand)
            oRpt.SetParameterValue("p6", kmaka_maskan)
            oRpt.SetParameterValue("p7", komak_khobar_obar)
            oRpt.SetParameterValue("p8", komak_khobar_pas_andaz)
            oRpt.SetParameterValue("p9", erfagh_Snavati)
            ' maha and DateEjra both come from grid 2 cell 3, the same cell read into dateEjra.
            ' Only maha is trimmed.
            oRpt.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)

            ' mahb is date_atabar when the decree row exists and its shamsi_to_miliadi.tabdil
            ' result passes IsDate.
            If d_madrat.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(d_madrat.Rows(0)(2).ToString.Trim)) Then
                oRpt.SetParameterValue("mahb", d_madrat.Rows(0)(2).ToString.Trim)
            Else
                ' Otherwise mahb is the last day of month 12 of the issue year. For an issue date
                ' "1402/05/10", "1402/12/30" is tried first, and "1402/12/29" is used when that
                ' date does not pass IsDate.
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    oRpt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    oRpt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            oRpt.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

            ' The Crystal record selection limits the report's view to this person and decree
            ' number, plus the five location codes from grid 1 cells 9 to 13. These are the
            ' person's codes, not the set_data codes used by the queries above.
            oRpt.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & EscapeQuotes(code_ph) & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & EscapeQuotes(code_Sh) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim)) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(10).Value)).ToString.Trim)) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(11).Value)).ToString.Trim)) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(12).Value)).ToString.Trim)) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(13).Value)).ToString.Trim)) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = oRpt
        Else
            ' Same parameter set as the code_a = "04" branch, but filling rep_hokmAMali.
            Dim oRpt As New rep_hokmAMali
            rep_set.seting(oRpt)

            Dim dcode_a_mohel As New DataTable
            dcode_a_mohel = objDbfunctions.FunQry("select name_a from astan where code_a='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            oRpt.SetParameterValue("namea", dcode_a_mohel.Rows(0)(0).ToString.Trim)

            dcode_a_mohel = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim) & "' and  code_sh='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(10).Value)).ToString.Trim) & "'  ", ClsFunction.DataType.DataTable)
            oRpt.SetParameterValue("namesh", dcode_a_mohel.Rows(0)(0).ToString.Trim)

            dcode_a_mohel = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim) & "' and  code_sh='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(10).Value)).ToString.Trim) & "'   and  code_b='" & EscapeQuotes(((DataGridView1.CurrentRow.Cells(11).Value)).ToString.Trim) & "' ", ClsFunction.DataType.DataTable)
            oRpt.SetParameterValue("nameb", dcode_a_mohel.Rows(0)(0).ToString.Trim)


            oRpt.SetParameterValue("namedy", ((DataGridView1.CurrentRow.Cells(0).Value)).ToString.Trim)
            oRpt.SetParameterValue("name_madrak", namemadrak)
            oRpt.SetParameterValue("name_reshte", name_reshte)
            oRpt.SetParameterValue("vazhiet_nazam", vazhiet_nazam)
            oRpt.SetParameterValue("TedadFarzand", TedadFarzand)

            oRpt.SetParameterValue("samat1", samat1)
            oRpt.SetParameterValue("name1", name1)
            oRpt.SetParameterValue("samat2", samat2)
            oRpt.SetParameterValue("name2", name2)
            oRpt.SetParameterValue("samat3", samat3)
            oRpt.SetParameterValue("name3", name3)

            oRpt.SetParameterValue("p1", Hogog_Mabna)
            oRpt.SetParameterValue("p2", Hogog_pie)
            oRpt.SetParameterValue("p3", Fogol_Sha)
            oRpt.SetParameterValue("p4", Mazaya_Sarparasti)
            oRpt.SetParameterValue("p5", komaka_farzand)
            oRpt.SetParameterValue("p6", kmaka_maskan)
            oRpt.SetParameterValue("p7", komak_khobar_obar)
            oRpt.SetParameterValue("p8", komak_khobar_pas_andaz)
            oRpt.SetParameterValue("p9", erfagh_Snavati)
            oRpt.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)
            If d_madrat.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(d_madrat.Rows(0)(2).ToString.Trim)) Then
                oRpt.SetParameterValue("mahb", d_madrat.Rows(0)(2).ToString.Trim)
            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")) Then
                    oRpt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/30")
                Else
                    oRpt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/12/29")
                End If
            End If
            oRpt.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

            oRpt.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & EscapeQuotes(code_ph) & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & EscapeQuotes(code_Sh) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(9).Value)).ToString.Trim)) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(10).Value)).ToString.Trim)) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(11).Value)).ToString.Trim)) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(12).Value)).ToString.Trim)) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & EscapeQuotes(Trim(((DataGridView1.CurrentRow.Cells(13).Value)).ToString.Trim)) & "'    "
            Form_gozaresh.CrystalReportViewer1.ReportSource = oRpt
        End If
        ' ShowDialog blocks until the viewer form is closed, so the cleanup below runs only after
        ' the user is done with the report.
        Form_gozaresh.ShowDialog()
        ' The report is taken back from the viewer and detached before it is closed and disposed.
        ' This releases the Crystal engine's resources, and the shared viewer form is left with no
        ' disposed report attached for its next use.
        Dim shownRpt As ReportDocument = TryCast(Form_gozaresh.CrystalReportViewer1.ReportSource, ReportDocument)
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        If shownRpt IsNot Nothing Then
            shownRpt.Close()
            shownRpt.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a single-quoted SQL or Crystal
    ''' literal, turning O'Neil into O''Neil. Nothing becomes an empty string, so callers never get
    ''' a null back.
    ''' </summary>
    Private Shared Function EscapeQuotes(ByVal value As String) As String
        If value Is Nothing Then Return String.Empty
        Return value.Replace("'", "''")
    End Function

End Class
