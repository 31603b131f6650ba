' Prints the ruling selected in the form's two grids. The person row in DataGridView1 and the
' ruling row in DataGridView2 supply the identifiers, and printAtash gathers everything else from
' the database through objDbfunctions.FunQry before filling a Crystal report. Organisation filters
' come from set_data, while region names and the report's record selection use codes in
' DataGridView1 cells 9 to 13. The ruling's work type sets a scale factor that each monetary item
' is multiplied by. The ruling's TedadDeh value picks one of two report layouts, which receive the
' same parameters, and the report is shown modally in Form_gozaresh and released once that dialog
' closes.
Partial Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds and shows the printable ruling for the current rows of both grids. Nothing is printed
    ''' when a row or a needed cell is missing: the first reads raise an exception, the catch shows
    ''' a message and the method returns before any query runs. After that point, an empty
    ''' region-name lookup still raises, because those results are indexed without a row check.
    ''' </summary>
    Private Sub printAtash()

        ' These are form-level fields, so they are cleared first; a failed read below then leaves
        ' them empty instead of holding the previous ruling's values.
        code_ph = ""
        code_Sh = ""
        DateSodor = ""
        dateEjra = ""
        Try
            ' CurrentRow is Nothing when a grid has no selection, and a cell Value may be Nothing;
            ' either way the member access throws, which sends control to the catch block.
            code_ph = DataGridView1.CurrentRow.Cells(2).Value.ToString.Trim
            code_Sh = DataGridView2.CurrentRow.Cells(1).Value.ToString.Trim
            ' DateSodor is expected as yyyy/mm/dd text: later code takes the year from characters
            ' 1-4 and the month from characters 6-7, so 1400/07/15 gives year 1400 and month 7.
            DateSodor = DataGridView2.CurrentRow.Cells(2).Value.ToString.Trim
            dateEjra = DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


            Exit Sub
        End Try
        Dim real_date As String
        Dim mah_a As String
        Dim dtsh1, DTEstan, T As DataTable
        Dim vazhiet_nazam As String

        ' Default hours per working day, 7.33; it stays in force when the calendar query below
        ' returns no row.
        saat_roz = 733 / 100
        T = New DataTable
        ' Looks up the calendar hours for the ruling's employment code (cell 5 of the ruling
        ' grid), the issue month, and the fiscal year whose shoro..payan range contains the first
        ' day of that month. For DateSodor 1400/07/15 the bound is 1400/<month>/01, where the
        ' month text is produced by set_mah.
        T = objDbfunctions.FunQry(" SELECT saat,dagige from p_tagvim_datagrid   where  code_estekhdam='" & Val(Me.DataGridView2.CurrentRow.Cells(5).Value.ToString.Trim) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and mah=" & Val(Mid(DateSodor, 6, 2)) & " and salmali in (select code from p_sal_mali where  shoro<='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  payan>='" & Trim(Mid(DateSodor, 1, 4)) & "/" & G_Frm_M_gozaresh_Hogog_M0A.set_mah(Mid(DateSodor, 6, 2)) & "/01' )", ClsFunction.DataType.DataTable)
        ' Hours plus minutes over 60, rounded to two places: saat 7 and dagige 20 give 7 + 0.333 =
        ' 7.33. Only the first row counts.
        If T.Rows.Count > 0 Then saat_roz = Math.Round(Val(T.Rows(0).Item(0).ToString) + Val(T.Rows(0).Item(1).ToString) / 60, 2)



        ' Roles and names for the three signature slots; each stays empty when no signatory for
        ' that slot is active on the reference date.
        Dim samat1, samat2, samat3 As String
        Dim name1, name2, name3 As String
        samat1 = ""
        samat2 = ""
        samat3 = ""
        name1 = ""
        name2 = ""
        name3 = ""

        dtsh1 = New DataTable

        real_date = Trim(G_Frm_M_gozaresh_Hogog01a.t1.Text) + "/" + set_mah(Val(G_Frm_M_gozaresh_Hogog01a.c1.SelectedIndex) + 1).ToString() + "/01"
        ' The signatory queries use set_data.date_roze as the reference date, and rows match when
        ' date_as <= date <= date_ta. These are string comparisons, so they order correctly only
        ' for zero-padded yyyy/mm/dd text.
        real_date = set_data.date_roze

        ' The three signatory queries differ only in the amzakonade value and fill slots 1, 2 and
        ' 3. Only the first row of each result is used.
        dtsh1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & real_date & "' and date_ta>='" & real_date & "' and amzakonade=N'سوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            samat1 = Trim(dtsh1.Rows(0).Item(0).ToString)
            ' For this slot only the role comes from the table; the name shown is built from the
            ' selected person's cells 3 and 4 in DataGridView1.
            name1 = DataGridView1.CurrentRow.Cells(3).Value.ToString.Trim + " " + DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
        End If

        dtsh1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & real_date & "' and date_ta>='" & real_date & "' and amzakonade=N'دوم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            samat2 = Trim(dtsh1.Rows(0).Item(0).ToString)
            name2 = Trim(dtsh1.Rows(0).Item(1).ToString)
        End If

        dtsh1 = objDbfunctions.FunQry("select semat,name from amzakonadegan where date_as<='" & real_date & "' and date_ta>='" & real_date & "' and amzakonade=N'پنجم'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            samat3 = Trim(dtsh1.Rows(0).Item(0).ToString)
            name3 = Trim(dtsh1.Rows(0).Item(1).ToString)
        End If

        Dim madrak As String = ""
        Dim reshte As String = ""

        ' Only the record flagged balatarin='1' is read; when several match, the first returned
        ' row wins.
        dtsh1 = objDbfunctions.FunQry("select name_madrak,name_reshte from     p_ep_tahsilat_show where code_p='" & code_ph & "' and balatarin='1'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            madrak = dtsh1.Rows(0).Item(0).ToString.Trim
            reshte = dtsh1.Rows(0).Item(1).ToString.Trim

        End If

        dtsh1 = objDbfunctions.FunQry("select vazhiet_nazam  from     p_Ep_sayer where code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Maps stored status codes 0 to 6 to fixed Persian captions, and any other code leaves the
        ' caption empty. A NULL or blank value gives Val = 0 and so takes the code 0 caption.
        vazhiet_nazam = ""
        If dtsh1.Rows.Count > 0 Then


            If Val(dtsh1.Rows(0).Item(0).ToString) = 0 Then vazhiet_nazam = "غیر مشمول"
            If Val(dtsh1.Rows(0).Item(0).ToString) = 1 Then vazhiet_nazam = "انجام داده"
            If Val(dtsh1.Rows(0).Item(0).ToString) = 2 Then vazhiet_nazam = "انجام نداده"
            If Val(dtsh1.Rows(0).Item(0).ToString) = 3 Then vazhiet_nazam = "معافیت پزشکی"
            If Val(dtsh1.Rows(0).Item(0).ToString) = 4 Then vazhiet_nazam = "سایر معافیت ها"
            If Val(dtsh1.Rows(0).Item(0).ToString) = 5 Then vazhiet_nazam = "آماده به خدمت"
            If Val(dtsh1.Rows(0).Item(0).ToString) = 6 Then vazhiet_nazam = "خرید خدمت"

        End If

        Dim dt_hokm As DataTable
        DTEstan = New DataTable
        Dim tedad_deh As Integer = 0
        dt_hokm = New DataTable
        Dim noe_kar As Integer = 0
        Dim code_estekhdam As Integer = 0
        Dim tarikh_ejra2, hogog As String
        hogog = "       "
        Dim sal As String
        tarikh_ejra2 = "         "
        sal = ""
        Dim meliat As Decimal = 0

        Dim hogogSolaye, hogogmoabna, taalol, Fozolozat, SarparastiKhanevar, EzafehKar, Fogozolozat, Taklif, sayer, aezafekar, moghimibih As Decimal

        ' Column positions matter below: item 0 is date_ejra, item 1 is NoeKar and item 2 is
        ' date_atabar. With no row, noe_kar and tedad_deh stay 0, so amounts are not scaled and
        ' the rep_hokmCA layout is chosen.
        dt_hokm = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_atabar, code_estekhdam,TedadDeh FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt_hokm.Rows.Count > 0 Then
            ' mah_a, the execution date, bounds the insurance lookups for the child count. sal,
            ' its first four characters, selects the fixed shb and dateb values further down.
            mah_a = Trim(dt_hokm.Rows(0).Item(0).ToString)
            noe_kar = Val(dt_hokm.Rows(0).Item(1).ToString)
            code_estekhdam = Val(dt_hokm.Rows(0).Item("code_estekhdam").ToString)
            tedad_deh = Val(dt_hokm.Rows(0).Item("TedadDeh").ToString)
            sal = Trim(dt_hokm.Rows(0).Item(0).ToString).Substring(0, 4)
        End If

        Dim D21 As DataTable

        D21 = New DataTable
        ' Troz is used in two ways depending on the work type: as a day count for code 12 and as
        ' an hours-per-day value for code 13.
        D21 = objDbfunctions.FunQry("SELECT Troz FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and  sh_hokm =N'" & code_Sh & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If D21.Rows.Count > 0 Then
            meliat = Val(D21.Rows(0).Item(0).ToString)

        End If

        ' Fixed shb and dateb values keyed on the execution year. For any year other than those
        ' listed, both keep their blank-space placeholders of 7 and 9 spaces. dateb is written
        ' dd/mm/yyyy, unlike the other dates here.
        If sal = "1398" Then
            hogog = ""
            tarikh_ejra2 = ""
        End If

        If sal = "1399" Then
            hogog = "59372"
            tarikh_ejra2 = "16/11/1398"
        End If

        If sal = "1400" Then
            hogog = "2132"
            tarikh_ejra2 = "23/01/1400"
        End If

        If sal = "1401" Then
            hogog = "265344"
            tarikh_ejra2 = "22/12/1400"
        End If


        Dim dt_farzand As DataTable

        dt_farzand = New DataTable

        Dim Tedadfarzand As String
        Tedadfarzand = ""

        ' Takes the child count from the person's social-insurance record with the latest
        ' tarikh_ejra not after the execution date; the correlated subquery finds that maximum for
        ' the same code_p. Val turns the value into a number, which is stored back as text such as
        ' "2".
        dt_farzand = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & mah_a & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & mah_a & "' )  ", ClsFunction.DataType.DataTable)

        If dt_farzand.Rows.Count > 0 Then
            Tedadfarzand = Val(dt_farzand.Rows(0).Item(0).ToString)
        Else
            ' Falls back to the medical-insurance record chosen the same way. If neither table has
            ' a row, the count reaches the report as an empty string.
            dt_farzand = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & mah_a & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & mah_a & "' )  ", ClsFunction.DataType.DataTable)
            If dt_farzand.Rows.Count > 0 Then
                Tedadfarzand = Val(dt_farzand.Rows(0).Item(0).ToString)
            End If

        End If

        ' All amounts start at zero, so an item the ruling lacks prints as 0.
        hogogSolaye = 0
        hogogmoabna = 0
        taalol = 0
        EzafehKar = 0
        Fozolozat = 0
        SarparastiKhanevar = 0
        Fogozolozat = 0
        Taklif = 0
        sayer = 0
        moghimibih = 0
        aezafekar = 0
        Dim vejhieh As Double
        Dim end_date As String


        ' vejhieh is the hours per day the work type allows, and end_date, despite its name, holds
        ' the work-type caption printed as NoeK. Code 0 and any code not listed keep the full-time
        ' 7.33 and its caption.
        vejhieh = 7.33
        end_date = "نوع کار : تمام وقت"
        If noe_kar = 1 Then
            vejhieh = 4
            end_date = "نوع کار : روزانه 4 ساعت"

        End If
        If noe_kar = 2 Then
            vejhieh = 3.5
            end_date = "نوع کار : روزانه 3.5 ساعت"
        End If
        If noe_kar = 3 Then
            vejhieh = 3
            end_date = "نوع کار : روزانه 3 ساعت"
        End If
        If noe_kar = 4 Then
            vejhieh = 2.5
            end_date = "نوع کار : روزانه 2.5 ساعت"
        End If
        If noe_kar = 5 Then
            vejhieh = 2
            end_date = "نوع کار : روزانه 2 ساعت"
        End If
        If noe_kar = 6 Then
            vejhieh = 1.5
            end_date = "نوع کار : روزانه 1.5 ساعت"
        End If
        If noe_kar = 7 Then
            vejhieh = 1
            end_date = "نوع کار : روزانه 1 ساعت"
        End If
        If noe_kar = 8 Then
            vejhieh = 0.5
            end_date = "نوع کار : روزانه 0.5 ساعت"
        End If
        If noe_kar = 9 Then
            vejhieh = 3.66
            end_date = "نوع کار : روزانه 3.66 ساعت"
        End If
        If noe_kar = 10 Then
            vejhieh = 1.16
            end_date = "نوع کار : روزانه 1.16 ساعت"
        End If
        If noe_kar = 11 Then
            vejhieh = 1.66
            end_date = "نوع کار : روزانه 1.66 ساعت"
        End If



        ' rooz_eshtghal is the day base in the scaling factor below: 30 for every work type except
        ' 12.
        Dim rooz_eshtghal As Integer = 30
        Dim rooz_eshtghal_kol As Integer = 31

        ' For work type 12, Troz is a number of days. Setting saat_roz and vejhieh to 1 makes the
        ' factor equal to those days, so an item scales by days/30; Troz 15 halves it. CInt rounds
        ' half to even.
        If noe_kar = 12 Then
            rooz_eshtghal = CInt(meliat)
            rooz_eshtghal_kol = CInt(meliat)
            saat_roz = 1
            vejhieh = 1
            end_date = " نوع کار : ماهانه " & meliat & " روز "

        End If

        ' For work type 13, Troz supplies the daily hours directly, and saat_roz keeps the
        ' calendar value.
        If noe_kar = 13 Then

            vejhieh = CDbl(meliat)
            end_date = "نوع کار : روزانه " & meliat & " ساعت"

        End If


        ' Each item below is read from p_Ev_Ahkam_Hogog for this person and ruling by its
        ' name_mazaya. sum() queries always return one row, which is NULL when nothing matches,
        ' and Val then yields 0. The plain (mablag) queries return no row when the item is absent
        ' and use only the first row when there are several.
        dtsh1 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حق ایثارگری'   ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            aezafekar = Val(dtsh1.Rows(0).Item(0).ToString)
            ' For any nonzero work type the amount becomes amount/30 ×
            ' round(rooz_eshtghal/saat_roz × vejhieh, 2). With work type 1 and 7.33 calendar
            ' hours, 30/7.33 × 4 rounds to 16.37, so 3,000,000 becomes 100,000 × 16.37 =
            ' 1,637,000. When full-time hours equal the calendar hours, the factor is 30 and the
            ' amount is unchanged. Work type 0 skips the scaling.
            If noe_kar <> 0 Then aezafekar = CInt((aezafekar / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))

        End If

        dtsh1 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق پایه'  )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            hogogSolaye = Val(dtsh1.Rows(0).Item(0).ToString)
            ' Same scaling as above. The variable names do not follow the item names, so what
            ' matters is which pN parameter each variable is passed to.
            If noe_kar <> 0 Then hogogSolaye = CInt((hogogSolaye / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))

        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'حقوق مبنا'   )  and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            hogogmoabna = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then hogogmoabna = CInt((hogogmoabna / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))
        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده شغل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            taalol = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then taalol = CInt((taalol / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))
        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'فوق العاده مدرک تحصیلی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            moghimibih = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then moghimibih = CInt((moghimibih / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))
        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'نوبت کاری'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            EzafehKar = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then EzafehKar = CInt((EzafehKar / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))
        End If

        ' Two item names are summed into one amount before scaling.
        dtsh1 = objDbfunctions.FunQry("select sum(mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه عائله مندی'  or  name_mazaya=N'حق تاهل'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            Fozolozat = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then Fozolozat = CInt((Fozolozat / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))

        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه مسکن'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            SarparastiKhanevar = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then SarparastiKhanevar = CInt((SarparastiKhanevar / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))

        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'کمک هزینه خوار وبار'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            Fogozolozat = Val(dtsh1.Rows(0).Item(0).ToString)
            If noe_kar <> 0 Then Fogozolozat = CInt((Fogozolozat / 30) * (Math.Round(((rooz_eshtghal / saat_roz) * vejhieh), 2)))

        End If

        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'پس انداز'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
        End If


        dtsh1 = objDbfunctions.FunQry("select (mablag)  from     p_Ev_Ahkam_Hogog where (name_mazaya=N'افزایش سنواتی'  ) and  sh_hokm ='" & code_Sh & "' and  code_p='" & code_ph & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtsh1.Rows.Count > 0 Then
            sayer = 0
            If noe_kar <> 0 Then sayer = 0
        End If

        ' TedadDeh above 1 selects rep_hokmDA, otherwise rep_hokmCA; since tedad_deh is an
        ' Integer, the two conditions cover every value. Both branches pass the same parameter
        ' set, so a change to one branch normally needs the same change in the other.
        Dim repttt As rep_hokmDA
        Dim reptt As rep_hokmCA
        If tedad_deh > 1 Then
            repttt = New rep_hokmDA
            ' rep_set.seting is applied to the new report before any parameter is set.
            rep_set.seting(repttt)
            repttt.SetParameterValue("TedadFarzand", Tedadfarzand)
            repttt.SetParameterValue("samat1", samat1)
            repttt.SetParameterValue("name1", name1)
            repttt.SetParameterValue("samat2", samat2)
            repttt.SetParameterValue("name2", name2)
            repttt.SetParameterValue("samat3", samat3)
            repttt.SetParameterValue("name3", name3)

            ' Region names come from the codes in the selected person's row (cells 9, 10 and 11),
            ' not from set_data. Each lookup reads Rows(0) unchecked, so a code with no match
            ' raises an exception here.
            DTEstan = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            repttt.SetParameterValue("namea", DTEstan.Rows(0).Item(0).ToString.Trim)

            DTEstan = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            repttt.SetParameterValue("namesh", DTEstan.Rows(0).Item(0).ToString.Trim)

            DTEstan = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            repttt.SetParameterValue("nameb", DTEstan.Rows(0).Item(0).ToString.Trim)

            ' namedy is the text of cell 0 of the person row.
            repttt.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)

            repttt.SetParameterValue("name_madrak", madrak)
            repttt.SetParameterValue("name_reshte", reshte)
            repttt.SetParameterValue("vazhiet_nazam", vazhiet_nazam)

            ' p1 to p11 receive the amounts as left after the work-type scaling above.
            repttt.SetParameterValue("p1", hogogSolaye)
            repttt.SetParameterValue("p2", hogogmoabna)
            repttt.SetParameterValue("p3", taalol)
            repttt.SetParameterValue("p4", EzafehKar)
            repttt.SetParameterValue("p5", Fozolozat)
            repttt.SetParameterValue("p6", SarparastiKhanevar)
            repttt.SetParameterValue("p7", Fogozolozat)
            repttt.SetParameterValue("p8", Taklif)
            repttt.SetParameterValue("p9", sayer)
            repttt.SetParameterValue("p10", moghimibih)
            repttt.SetParameterValue("p11", aezafekar)

            repttt.SetParameterValue("shb", hogog)
            repttt.SetParameterValue("dateb", tarikh_ejra2)
            ' Any failure while setting NoeK is swallowed, so the report can still be shown.
            Try

                repttt.SetParameterValue("NoeK", end_date)
            Catch ex As Exception

            End Try
            ' maha and DateEjra both take cell 3 of the ruling grid, the same value read into
            ' dateEjra; maha is trimmed and DateEjra is not.
            repttt.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)

            ' mahb is date_atabar when shamsi_to_miliadi.tabdil turns it into a valid date.
            ' Otherwise it is the last day of month 12 of the issue year: day 30 is tried first,
            ' and 29 is used when that text does not convert. For issue year 1400 this gives
            ' 1400/12/29 if 1400/12/30 does not convert.
            If dt_hokm.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_hokm.Rows(0).Item(2).ToString.Trim)) = True Then

                repttt.SetParameterValue("mahb", dt_hokm.Rows(0).Item(2).ToString.Trim)

            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/" & "12" & "/" & "30")) = True Then
                    repttt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/" & "12" & "/" & "30")
                Else
                    repttt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/" & "12" & "/" & "29")
                End If

            End If

            repttt.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

            ' Limits the report's rows to this person and ruling, plus the organisation codes in
            ' cells 9 to 13 of the person row, with each value placed in the formula as quoted
            ' text.
            repttt.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "

            ' ShowDialog blocks until the viewer closes. The source is then detached before Close
            ' and Dispose, so the shared viewer form does not keep the disposed report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = repttt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            repttt.Close()
            repttt.Dispose()
        ElseIf tedad_deh < 2 Then
            ' Mirrors the branch above with the rep_hokmCA layout, using the same parameters in
            ' the same order.
            reptt = New rep_hokmCA
            rep_set.seting(reptt)
            reptt.SetParameterValue("TedadFarzand", Tedadfarzand)
            reptt.SetParameterValue("samat1", samat1)
            reptt.SetParameterValue("name1", name1)
            reptt.SetParameterValue("samat2", samat2)
            reptt.SetParameterValue("name2", name2)
            reptt.SetParameterValue("samat3", samat3)
            reptt.SetParameterValue("name3", name3)

            DTEstan = objDbfunctions.FunQry("select name_a from astan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            reptt.SetParameterValue("namea", DTEstan.Rows(0).Item(0).ToString.Trim)

            DTEstan = objDbfunctions.FunQry("select name_sh from shahrastan where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'  ", ClsFunction.DataType.DataTable)
            reptt.SetParameterValue("namesh", DTEstan.Rows(0).Item(0).ToString.Trim)

            DTEstan = objDbfunctions.FunQry("select name_b from bakhsh where code_a='" & DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim & "' and  code_sh='" & DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim & "'   and  code_b='" & DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim & "' ", ClsFunction.DataType.DataTable)
            reptt.SetParameterValue("nameb", DTEstan.Rows(0).Item(0).ToString.Trim)

            reptt.SetParameterValue("namedy", DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim)

            reptt.SetParameterValue("name_madrak", madrak)
            reptt.SetParameterValue("name_reshte", reshte)
            reptt.SetParameterValue("vazhiet_nazam", vazhiet_nazam)

            reptt.SetParameterValue("p1", hogogSolaye)
            reptt.SetParameterValue("p2", hogogmoabna)
            reptt.SetParameterValue("p3", taalol)
            reptt.SetParameterValue("p4", EzafehKar)
            reptt.SetParameterValue("p5", Fozolozat)
            reptt.SetParameterValue("p6", SarparastiKhanevar)
            reptt.SetParameterValue("p7", Fogozolozat)
            reptt.SetParameterValue("p8", Taklif)
            reptt.SetParameterValue("p9", sayer)
            reptt.SetParameterValue("p10", moghimibih)
            reptt.SetParameterValue("p11", aezafekar)

            reptt.SetParameterValue("shb", hogog)
            reptt.SetParameterValue("dateb", tarikh_ejra2)
            Try
                reptt.SetParameterValue("NoeK", end_date)
            Catch ex As Exception

            End Try
            reptt.SetParameterValue("maha", DataGridView2.CurrentRow.Cells(3).Value.ToString.Trim)

            If dt_hokm.Rows.Count > 0 AndAlso IsDate(shamsi_to_miliadi.tabdil(dt_hokm.Rows(0).Item(2).ToString.Trim)) = True Then

                reptt.SetParameterValue("mahb", dt_hokm.Rows(0).Item(2).ToString.Trim)

            Else
                If IsDate(shamsi_to_miliadi.tabdil(Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/" & "12" & "/" & "30")) = True Then
                    reptt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/" & "12" & "/" & "30")
                Else
                    reptt.SetParameterValue("mahb", Mid(DataGridView2.CurrentRow.Cells(2).Value.ToString, 1, 4) & "/" & "12" & "/" & "29")
                End If

            End If

            reptt.SetParameterValue("DateEjra", DataGridView2.CurrentRow.Cells(3).Value.ToString)

            ' Same selection formula as the other layout, so both need to change together.
            reptt.RecordSelectionFormula = "{p_Ev_Ahkam_Moshakhasat_show.code_p}='" & code_ph & "' and {p_Ev_Ahkam_Moshakhasat_show.sh_hokm}='" & code_Sh & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_a}='" & Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_sh}='" & Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString.Trim) & "' and {p_Ev_Ahkam_Moshakhasat_show.code_b}='" & Trim(DataGridView1.CurrentRow.Cells(11).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_da}='" & Trim(DataGridView1.CurrentRow.Cells(12).Value.ToString.Trim) & "'  and {p_Ev_Ahkam_Moshakhasat_show.code_dy}='" & Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString.Trim) & "'    "
            ' Same show-then-release order as the other branch: detach the report before closing
            ' and disposing it.
            Form_gozaresh.CrystalReportViewer1.ReportSource = reptt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            reptt.Close()
            reptt.Dispose()
        End If
    End Sub


End Class
