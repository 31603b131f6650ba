' Computes one deduction cell of a payroll grid for one person and month, adds the amount to
' sum_kosorat and leaves side results in shared variables. kosorat finds the deduction from the
' column header and the code in row 0 of that column. It then either copies stored arrears
' results, sums loan installments, prepares insurance bases, or fills the cell by deduction type:
' a monthly input, a decree amount, or a formula whose "~"-separated parameters are replaced with
' amounts. Call order matters: the social-insurance column saves its base in bimmashom, and the
' health column restores it.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits Form

    ''' <summary>
    ''' Writes DataGridView1.Rows(rows).Cells(column) from database lookups. Every path that writes
    ''' the cell adds the written amount to sum_kosorat, and the benefit-type cases that zero the
    ''' cell subtract it again. Row 0 of each column is read as that column's code (code_makhfi or
    ''' code_khososiat), and column 0 of each row as the person code. Many paths end in Exit Sub
    ''' without touching the cell, so the caller keeps whatever value the cell already had. Queries
    ''' are scoped by code_a, code_sh, code_b, code_da, code_dy, sal and mah.
    ''' </summary>
    Private Sub kosorat(ByVal rows As Integer, ByVal column As Integer)
        ' The trimmed header is kept here only for the two early-exit tests; every later step
        ' reads the header again from DataGridView1.Columns(column).
        Dim name_kosorat As String = Trim(DataGridView1.Columns(column).HeaderText)


        ' In arrears mode (mohasebe_moavage True) the column headed "معوقه مالیات" is skipped
        ' entirely. Its cell keeps its current content and nothing is added to sum_kosorat for it.
        If mohasebe_moavage = True And name_kosorat = "معوقه مالیات" Then
            Exit Sub
        ElseIf karkard_moaser = 0 And name_kosorat <> "پس انداز" And name_kosorat <> "علی الحساب" Then
            Exit Sub
        End If

        Dim dt As New DataTable
        ' Reads moavage_sale_jari and moavage_na_pazir for this deduction from
        ' p_av_kosorat_khososiat. The match uses the header, Val(code_estakhdam) and the column
        ' code in row 0 of the grid. Only moavage_na_pazir is read below. With no matching row,
        ' control falls through to the general definition lookup on p_av_moarefi_kosorat.
        dt = objDbfunctions.FunQry("select moavage_sale_jari,moavage_na_pazir from p_av_kosorat_khososiat where name_kosorat=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi='" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If mohasebe_moavage = True Then


                ' With moavage_na_pazir True in arrears mode, the value is copied from stored
                ' results instead of being computed. The method always returns at the end of this
                ' block, so none of the insurance or type-specific logic runs for such columns.
                If dt.Rows(0).Item("moavage_na_pazir") = True Then
                    Dim dt_Moavage_kosorat As New DataTable
                    ' Picks the newest p_M_Mohasebe_Moavage row: the inner select max(id) repeats
                    ' the outer filters, so only the highest-id matching row survives.
                    ' Mid(...,1,1) of the column Name gives a one-character prefix for the LIKE on
                    ' noe_amalkar. For example, a Name starting with C matches noe_amalkar values
                    ' starting with C.
                    dt_Moavage_kosorat = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%' and id in (select max(id) from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%')  ", ClsFunction.DataType.DataTable)
                    ' No arrears row for this period falls back to p_M_Mohasebe_Hogog with the
                    ' same filters but without the max(id) step. If several rows match, Rows(0) is
                    ' the one used.
                    If dt_Moavage_kosorat.Rows.Count < 1 Then
                        dt_Moavage_kosorat = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%'", ClsFunction.DataType.DataTable)

                    End If
                    ' Val on the stored magdar turns a NULL or empty value into 0. Tag is set to 0
                    ' and ToolTipText is cleared, so no formula text from an earlier computation
                    ' stays on the cell.
                    If dt_Moavage_kosorat.Rows.Count > 0 Then
                        DataGridView1.Rows(rows).Cells(column).Value = Val(dt_Moavage_kosorat.Rows(0).Item(0).ToString)
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_kosorat = sum_kosorat + Val(dt_Moavage_kosorat.Rows(0).Item(0).ToString)
                    Else
                        ' Without any stored row the cell is set to 0 and sum_kosorat is left as
                        ' it was, which is the same as adding zero.
                        DataGridView1.Rows(rows).Cells(column).Value = 0
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                    End If
                    Exit Sub
                End If
            End If
        End If

        Dim dt_kosorat As New DataTable
        Dim dt_kosorat_moarefi As New DataTable
        ' Loads the deduction definition by header. Column 0 is noe_kosorat, which drives the
        ' Select Case at the end, and column 1 is name_kosorat, which the insurance blocks compare
        ' against. The case with no definition returns inside the next If.
        dt_kosorat_moarefi = objDbfunctions.FunQry("select noe_kosorat,name_kosorat from p_av_moarefi_kosorat where name_kosorat=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)


        ' A header with no deduction definition is handled as a loan-type column. In arrears mode
        ' the stored magdar for the period is copied. Otherwise the installments due this month
        ' are summed. The method then returns, so such columns never reach the insurance or
        ' type-specific steps.
        If dt_kosorat_moarefi.Rows.Count < 1 Then
            If mohasebe_moavage = True Then
                dt_kosorat_moarefi = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "   and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            Else
                ' Sums mablage_gest over installment rows whose sale_geste and mah_geste equal
                ' this year and month. Rows are joined to p_av_vam_fardiA on shomare and the five
                ' organisation codes, restricted to active loans (geyre_faal=0) of this person
                ' whose name_vam equals the header. Example: installments of 1,200,000 and 800,000
                ' due this month give 2,000,000.
                dt_kosorat_moarefi = objDbfunctions.FunQry("SELECT    sum(p_av_vam_fardiATakhsis.mablage_gest)   FROM            p_av_vam_fardiA  INNER JOIN        p_av_vam_fardiATakhsis ON p_av_vam_fardiA.shomare = p_av_vam_fardiATakhsis.shomare AND p_av_vam_fardiA.code_a = p_av_vam_fardiATakhsis.code_a AND       p_av_vam_fardiA.code_sh = p_av_vam_fardiATakhsis.code_sh AND p_av_vam_fardiA.code_b = p_av_vam_fardiATakhsis.code_b AND                p_av_vam_fardiA.code_da = p_av_vam_fardiATakhsis.code_da AND p_av_vam_fardiA.code_dy = p_av_vam_fardiATakhsis.code_dy  where  p_av_vam_fardiATakhsis.sale_geste=N'" & Val(sal) & "'    and  p_av_vam_fardiATakhsis.mah_geste=N'" & Val(mah) & "'   and   p_av_vam_fardiA.geyre_faal=0   and   p_av_vam_fardiA.code_p='" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and   p_av_vam_fardiA.name_vam=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and p_av_vam_fardiA.code_a='" & code_a & "'  and p_av_vam_fardiA.code_sh='" & code_sh & "' and p_av_vam_fardiA.code_b='" & code_b & "' and p_av_vam_fardiA.code_da='" & code_da & "'  and  p_av_vam_fardiA.code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            End If
            ' An aggregate without GROUP BY always returns one row, so in the non-arrears path
            ' this test never exits. With no installments the sum is NULL, Val reads an empty
            ' string, and the cell becomes 0. Only the arrears-mode query can come back empty and
            ' leave the cell untouched.
            If dt_kosorat_moarefi.Rows.Count < 1 Then
                Exit Sub
            End If
            ' The same value is written to the cell and added to sum_kosorat. Both reads go
            ' through Val on the text of the first column, so a NULL sum counts as 0.
            DataGridView1.Rows(rows).Cells(column).Value = Val(dt_kosorat_moarefi.Rows(0).Item(0).ToString)
            DataGridView1.Rows(rows).Cells(column).Tag = 0
            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
            sum_kosorat = sum_kosorat + Val(dt_kosorat_moarefi.Rows(0).Item(0).ToString)
            Exit Sub

        ElseIf Trim(DataGridView1.Columns(column).HeaderText) = "کارت حکمت" Then
            If mohasebe_moavage = True Then

                ' This query replaces the contents of dt_kosorat_moarefi, so the steps after this
                ' block read the stored-result table, not the deduction definition.
                dt_kosorat_moarefi = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "   and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                ' Without a stored row the method returns and the cell keeps its prior content.
                If dt_kosorat_moarefi.Rows.Count < 1 Then
                    Exit Sub
                End If
                DataGridView1.Rows(rows).Cells(column).Value = Val(dt_kosorat_moarefi.Rows(0).Item(0).ToString)
                DataGridView1.Rows(rows).Cells(column).Tag = 0
                DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                sum_kosorat = sum_kosorat + Val(dt_kosorat_moarefi.Rows(0).Item(0).ToString)
            End If
        End If

        ' sh_hokm_jari is the first day of the current month, built as a year/month/day string
        ' from sal and set_mah(mah). It is the upper bound for the insurance-record lookups
        ' (tarikh_ejra <= this date) and the lower bound of the pension month test. Those
        ' comparisons are on text, so they order correctly only while every date uses the same
        ' fixed-width layout.
        Dim sh_hokm_jari As String = Trim(sal.ToString & "/" & set_mah(mah) & "/" & "01")
        ' sh_hokm_jari_Pay is a last-day-of-month string selected by the month number in the
        ' checks that follow. It is used only to reach the previous month's date.
        Dim sh_hokm_jari_Pay As String = ""
        If Val(set_mah(mah)) < 7 Then
            sh_hokm_jari_Pay = Trim(sal.ToString & "/" & set_mah(mah) & "/" & "31")
        End If
        If Val(set_mah(mah)) < 12 Then
            sh_hokm_jari_Pay = Trim(sal.ToString & "/" & set_mah(mah) & "/" & "30")
        End If
        If Val(set_mah(mah)) = 12 Then
            sh_hokm_jari_Pay = Trim(sal.ToString & "/" & set_mah(mah) & "/" & "29")
        End If
        Dim miladi_date As Date
        ' shamsi_to_miliadi.tabdil turns the end-of-month string into text that CDate parses into
        ' a Date, and DateAdd then moves it back one calendar month. CDate throws if the converted
        ' text cannot be parsed, and nothing in this method catches that.
        miladi_date = DateAdd(DateInterval.Month, -1, CDate(shamsi_to_miliadi.tabdil(sh_hokm_jari_Pay)))

        ' Converts the shifted date back with MiladiToShamsi.tabdil. The pension block later reads
        ' characters 1-4 as the year and 6-7 as the month of this string with Mid and Val, which
        ' assumes a yyyy/mm/dd layout.
        Dim sh_hokm_jari_Gozashte As String = MiladiToShamsi.tabdil(miladi_date.Year, miladi_date.Month, miladi_date.Day)

        ' olaviat stays 0 when no qualifying decree exists. The decree-flag queries below then
        ' filter on olaviat='0'.
        Dim olaviat As Integer = 0
        Dim dt_moshakhasat As New DataTable
        ' The issue-date bound @date_sodor comes from F_Frm_Ev_Etelaate_Mahane_Fardi2 when that
        ' form is visible, and from F_Frm_Ev_Etelaate_Mahane2 otherwise. In both cases it is
        ' t3.Text, then set_mah(c1.SelectedIndex + 1), then "31", joined with "/". It is passed as
        ' a parameter, not concatenated into the query.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            ' Selects the highest olaviat among this person's decrees that meet all of these
            ' conditions: name_hokm is one of the listed types (passed through
            ' ClsFunction.toPersianSQL), date_sodor is not after @date_sodor, and date_ejra is not
            ' after date_payan. date_atabar must also be after date_shoro, or inside date_payan's
            ' month (its "/31" removed to leave a LIKE prefix), or empty or NULL. That olaviat
            ' selects the decree whose insurance and savings flags are read below.
            dt_moshakhasat = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or  name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات' or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت' or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  )") & "  and date_sodor<= @date_sodor  and date_ejra<= '" & date_payan & "' and(  date_atabar > '" & date_shoro & "%'  or date_atabar like '" & date_payan.Replace("/31", "") & "%'   or date_atabar='' or date_atabar is null )   )", "@date_sodor", F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1) & "/31")

        Else
            dt_moshakhasat = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or  name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت'  or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  )") & "  and date_sodor<= @date_sodor  and date_ejra<= '" & date_payan & "' and(   date_atabar > '" & date_shoro & "%'  or date_atabar like '" & date_payan.Replace("/31", "") & "%'   or date_atabar='' or date_atabar is null )   )", "@date_sodor", F_Frm_Ev_Etelaate_Mahane2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & "/31")

        End If
        If dt_moshakhasat.Rows.Count > 0 Then
            ' Val keeps olaviat numeric; a NULL olaviat in the result still gives 0.
            olaviat = Val(dt_moshakhasat.Rows(0).Item(0).ToString)
        End If
        Dim dt_Sharait As New DataTable
        ' FunQry_sys reads a company-level setting. The table has rows only when
        ' adammohasebebimemaliyatmoavage is '1', so a non-empty dt_Sharait means the setting is
        ' on. It gates the arrears-mode insurance shortcut just below and the extra lookup in the
        ' kos parameter branch.
        dt_Sharait = objDbfunctions.FunQry_sys(" select adammohasebebimemaliyatmoavage  from shercat where adammohasebebimemaliyatmoavage='1' ", ClsFunction.DataType.DataTable)

        ' When both arrears mode and that setting are on, the three employee insurance deductions
        ' handled by the blocks below are not recomputed. Returning here means bime_masmol,
        ' bimmashom and the pension base are left exactly as earlier columns set them.
        If mohasebe_moavage = True And dt_Sharait.Rows.Count > 0 Then

            If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه خدمات درمانی سهم کارمند" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه بازنشستگی سهم کارمند" Then
                Dim dt_kosorat_Moavage_bime As New DataTable
                Dim mablagKosorMoavage As Double = 0
                dt_kosorat_Moavage_bime = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "   and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                ' The cell takes the period's stored magdar for this header, or 0 when nothing is
                ' stored. mablagKosorMoavage starts at 0, so the empty case still writes and adds
                ' zero.
                If dt_kosorat_Moavage_bime.Rows.Count > 0 Then
                    mablagKosorMoavage = Val(dt_kosorat_Moavage_bime.Rows(0).Item(0).ToString)
                End If
                DataGridView1.Rows(rows).Cells(column).Value = mablagKosorMoavage
                DataGridView1.Rows(rows).Cells(column).Tag = 0
                DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                sum_kosorat = sum_kosorat + mablagKosorMoavage
                Exit Sub
            End If
        End If
        ' The social-insurance block only prepares state: coefficients, the capped base in
        ' bime_masmol, and the two test flags. It does not write the cell itself. The cell value
        ' comes later from the Select Case, where a computed formula can read bime_masmol through
        ' the kos parameter named "مشمول بیمه".
        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تامین اجتماعی سهم کارگر" Then
            Dim dt_moshakhasat_beime As New DataTable
            ' Looks for a p_Ev_Ahkam_Sayer row flagged chek_taminejtemai = '1' for this person
            ' that belongs to the decree with the current olaviat. The join is on the person, the
            ' decree number and the five organisation codes. Only whether such a row exists is
            ' used.
            dt_moshakhasat_beime = objDbfunctions.FunQry(" SELECT        p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat, p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai  FROM            p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN   p_Ev_Ahkam_Sayer ON p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm And  p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_taminejtemai = '1') and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Sayer.code_a='" & code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "' ", ClsFunction.DataType.DataTable)
            Dim dt_bime_kargar As New DataTable
            ' The six coefficient and amount variables are reset first. A person with no
            ' p_ep_bime_Ejtemai record therefore gets zeros instead of the previous row's values.
            Cosahme_karfarma = 0
            Cosahme_bikari = 0
            Cosahme_bime_shode = 0
            MablagBimesahme_karfarma = 0
            MablagBimeCosahme_bikari = 0
            MablagBimeCosahme_bime_shode = 0
            ' Takes the person's p_ep_bime_Ejtemai record with the latest tarikh_ejra not after
            ' the first of the month. The correlated max(tarikh_ejra) selects that date and the
            ' outer filter repeats the bound. Columns 0 to 2 become the three Cosahme values
            ' through Val, so NULLs read as 0.
            dt_bime_kargar = objDbfunctions.FunQry(" select Cosahme_karfarma,Cosahme_bikari,Cosahme_bime_shode from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and     code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & sh_hokm_jari & "' )  ", ClsFunction.DataType.DataTable)
            If dt_bime_kargar.Rows.Count > 0 Then
                Cosahme_karfarma = Val(dt_bime_kargar.Rows(0).Item(0).ToString)
                Cosahme_bikari = Val(dt_bime_kargar.Rows(0).Item(1).ToString)
                Cosahme_bime_shode = Val(dt_bime_kargar.Rows(0).Item(2).ToString)
            End If
            ' Social insurance is not charged when there is no flagged decree, when bime_masmol is
            ' 0, or when Cosahme_bime_shode is exactly 1. In that case the base moves to
            ' bimmashom, bime_masmol is zeroed and the method returns. The health column restores
            ' bimmashom when it finds bime_masmol at 0, so it must be processed after this column
            ' for the saved base to be available.
            If dt_moshakhasat_beime.Rows.Count < 1 Or bime_masmol = 0 Or Cosahme_bime_shode = 1 Then
                bimmashom = bime_masmol
                bime_masmol = 0
                Exit Sub
            End If

            ' Reads the daily limits mab_hadagal_bime and mab_hadaksar_bime for this employment
            ' code and column code. With no row, bime_masmol and the minimum flag stay as they
            ' are.
            dt_kosorat = objDbfunctions.FunQry(" SELECT mab_hadagal_bime , mab_hadaksar_bime from p_avkosorat_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_kosorat=N'بیمه تامین اجتماعی سهم کارگر' ", ClsFunction.DataType.DataTable)
            If dt_kosorat.Rows.Count > 0 Then
                ' A positive daily minimum above DastMozdeRozane clears
                ' test_hadagal_hadaksar_mabalg_mashmol_bime. The base itself is not raised.
                If Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) > DastMozdeRozane And Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) > 0 Then
                    test_hadagal_hadaksar_mabalg_mashmol_bime = False
                End If
                ' The base is capped when the positive daily maximum is below DastMozdeRozane, or
                ' when the base exceeds maximum × set_Roz(mah). The capped value uses
                ' karkard_moaser days. Example: maximum 100,000, set_Roz 31, base 4,000,000
                ' exceeds 3,100,000, so with karkard_moaser 30 the base becomes 3,000,000. The
                ' formula texts then read " + حداکثر بیمه مشمول" and " + 3000000".
                If (Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) < DastMozdeRozane Or bime_masmol > Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * set_Roz(mah)) And Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) > 0 Then
                    bime_masmolFormul = " + حداکثر بیمه مشمول"
                    bime_masmolMahsol = " + " & (Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser).ToString
                    bime_masmol = Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser
                End If
            End If


            ' Reached only when the base was kept and possibly capped. The flag records that the
            ' social-insurance base was evaluated for this row.
            test_mashmole_bime = True

        End If

        ' For supplementary insurance, NoeMafiatBimeTakmili is set to -1 before the lookup. A
        ' decree without chek_takmili then returns here leaving -1, which matches none of the type
        ' values 1, 3 and 4 acted on later.
        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" Then
            NoeMafiatBimeTakmili = -1
            Dim dt_moshakhasat_beime As New DataTable
            ' Same right-joined decree lookup as the social-insurance block, but filtered on
            ' chek_takmili and also returning mafiattakmili for the decree with the current
            ' olaviat.
            dt_moshakhasat_beime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai, p_Ev_Ahkam_Sayer.mafiattakmili as  mafiattakmili   FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And  p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_takmili = '1') and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Sayer.code_a='" & code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "'", ClsFunction.DataType.DataTable)
            If dt_moshakhasat_beime.Rows.Count < 1 Then
                Exit Sub
            End If
            ' mafiattakmili decides what happens to the final amount. With 3 the amount is moved
            ' to MabBimeTakmiliSahmkarkar and the cell is zeroed. With 1 the cell is zeroed. With
            ' 4 the formula is changed before evaluation. Any other value keeps the amount in the
            ' cell.
            NoeMafiatBimeTakmili = Val(dt_moshakhasat_beime.Rows(0).Item("mafiattakmili").ToString)
        End If
        ' Life insurance, under either of two header names, mirrors the supplementary block.
        ' NoeMafiatBimeomr becomes -1, the method returns when the current decree lacks chek_omr,
        ' and otherwise the decree's mafiatomr is stored. Only 3 and 1 are acted on when the cell
        ' is filled.
        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر" Then
            NoeMafiatBimeomr = -1
            Dim dt_moshakhasat_beime As New DataTable
            dt_moshakhasat_beime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai, p_Ev_Ahkam_Sayer.mafiatomr as  mafiatomr   FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_omr = '1') and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "'", ClsFunction.DataType.DataTable)
            If dt_moshakhasat_beime.Rows.Count < 1 Then
                Exit Sub
            End If
            NoeMafiatBimeomr = Val(dt_moshakhasat_beime.Rows(0).Item("mafiatomr").ToString)
        End If

        ' For the health-insurance employee share, a zero bime_masmol here means the
        ' social-insurance column zeroed it. The base saved in bimmashom is restored first, so
        ' this deduction can still have a base when social insurance is not charged.
        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه خدمات درمانی سهم کارمند" Then
            If bime_masmol = 0 Then
                bime_masmol = bimmashom
            End If
            Dim dt_moshakhasat_beime As New DataTable
            dt_moshakhasat_beime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai     FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_bimedarmani = '1') and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "'", ClsFunction.DataType.DataTable)

            ' Returns without writing the cell when the current decree lacks chek_bimedarmani or
            ' the restored base is still 0.
            If dt_moshakhasat_beime.Rows.Count < 1 Or bime_masmol = 0 Then
                Exit Sub
            End If
            ' Cosahme_karfarma1 and Cosahme_bime_shode1 are reset, then loaded from
            ' NoeMafiyatKarfarma and NoeMafiyatKarmand. The source is the person's latest
            ' p_ep_bime_darmani record not after the first of the month. Both stay 0 when there is
            ' no record.
            Cosahme_karfarma1 = 0
            Cosahme_bime_shode1 = 0

            Dim dt_bime_kargar As New DataTable
            dt_bime_kargar = objDbfunctions.FunQry(" select NoeMafiyatKarfarma,NoeMafiyatKarmand  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and     code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & sh_hokm_jari & "' )  ", ClsFunction.DataType.DataTable)
            If dt_bime_kargar.Rows.Count > 0 Then
                Cosahme_karfarma1 = Val(dt_bime_kargar.Rows(0).Item(0).ToString)
                Cosahme_bime_shode1 = Val(dt_bime_kargar.Rows(0).Item(1).ToString)
            End If

            ' Reads the health deduction's daily limits for this employment code and column code.
            ' With no row, the base is used uncapped.
            dt_kosorat = objDbfunctions.FunQry(" SELECT mab_hadagal_bime , mab_hadaksar_bime from p_avkosorat_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_kosorat=N'بیمه خدمات درمانی سهم کارمند' ", ClsFunction.DataType.DataTable)
            If dt_kosorat.Rows.Count > 0 Then
                ' A 31-day karkard_moaser caps the base at 30 days of the maximum, while any other
                ' count caps at karkard_moaser days. The minimum test uses the full karkard_moaser
                ' in both cases. Example: maximum 120,000 with 31 days gives a cap of 3,600,000,
                ' so a base of 4,000,000 becomes 3,600,000. With 20 days the cap is 2,400,000.
                If karkard_moaser = 31 Then
                    ' The minimum is compared against the monthly base here, unlike the social
                    ' block, which compares the daily minimum with DastMozdeRozane. Example: a
                    ' daily minimum of 50,000 over 30 days is 1,500,000, so a base of 1,200,000
                    ' clears the flag.
                    If Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) * karkard_moaser > bime_masmol And Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) > 0 Then
                        test_hadagal_hadaksar_mabalg_mashmol_bime = False
                    End If
                    If Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * (karkard_moaser - 1) < bime_masmol And Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) > 0 Then
                        bime_masmol = Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * (karkard_moaser - 1)
                        bime_masmolFormul = " + حداکثر بیمه مشمول"
                        bime_masmolMahsol = " + " & Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * (karkard_moaser - 1).ToString
                    End If
                Else


                    ' For counts other than 31 the same minimum test applies, and a positive
                    ' maximum times karkard_moaser below the base replaces it. Example: 100,000 ×
                    ' 25 = 2,500,000 caps a base of 2,800,000.
                    If Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) * karkard_moaser > bime_masmol And Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) > 0 Then
                        test_hadagal_hadaksar_mabalg_mashmol_bime = False
                    End If
                    If Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser < bime_masmol And Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) > 0 Then
                        bime_masmol = Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser
                        bime_masmolFormul = " + حداقل بیمه مشمول"
                        bime_masmolMahsol = " + " & Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser.ToString
                    End If

                End If
            End If
            ' A zero base at this point zeroes bime_masmol and returns. Otherwise
            ' test_mashmole_bime marks that the health base was evaluated.
            If dt_moshakhasat_beime.Rows.Count < 1 Or bime_masmol = 0 Then
                bime_masmol = 0
                Exit Sub
            End If
            test_mashmole_bime = True
        End If

        ' The pension employee share works on bime_mashmol_baznashastagi rather than bime_masmol,
        ' and it can also change mogarrymahaval and the grid column of that name.
        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه بازنشستگی سهم کارمند" Then

            Dim dt_mogarrymahaval As New DataTable
            dt_mogarrymahaval = objDbfunctions.FunQry(" select  SUM(magdar) from p_M_Mohasebe_Moavage_sanad_hogog  where     ( (sal_moaser=" & Val(sal) & "  ) and( sal_moaser=" & Val(sal) & " and mah_moaser=" & Val(mah) & "))   and  " & ClsFunction.toPersianSQL("  name_amalkar = N'مشمول بازنشستگی'") & "  and  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt_mogarrymahaval.Rows.Count > 0 Then

            End If


            Dim dt_moshakhasat_beime As New DataTable
            ' Besides checking chek_bimebazneshastagi for the current olaviat, this also returns
            ' the decree's date_ejra and date_sodor for the month test below.
            dt_moshakhasat_beime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai   , p_Ev_Ahkam_Moshakhasat.date_ejra,p_Ev_Ahkam_Moshakhasat.date_sodor  FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_bimebazneshastagi ='1') and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Moshakhasat.code_a='" & code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "'", ClsFunction.DataType.DataTable)
            ' Returns when no flagged decree exists or when the pension base is 0, leaving the
            ' cell and mogarrymahaval untouched.
            If dt_moshakhasat_beime.Rows.Count < 1 Or bime_mashmol_baznashastagi = 0 Then
                Exit Sub


            End If

            dt_kosorat = objDbfunctions.FunQry(" SELECT mab_hadagal_bime , mab_hadaksar_bime from p_avkosorat_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_kosorat=N'بیمه بازنشستگی سهم کارمند' ", ClsFunction.DataType.DataTable)
            If dt_kosorat.Rows.Count > 0 Then
                ' A positive monthly minimum (daily × karkard_moaser) above the pension base
                ' clears test_hadagal_hadaksar_mabalg_mashmol_bime. The base is not changed.
                If Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) * karkard_moaser > bime_mashmol_baznashastagi And Val(dt_kosorat.Rows(0).Item("mab_hadagal_bime").ToString) > 0 Then
                    test_hadagal_hadaksar_mabalg_mashmol_bime = False
                End If
                ' A positive maximum × karkard_moaser below the base replaces it, and the formula
                ' texts record the step. Example: 150,000 × 30 = 4,500,000 replaces a base of
                ' 5,000,000.
                If Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser < bime_mashmol_baznashastagi And Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) > 0 Then
                    bime_mashmol_baznashastagi = Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser
                    bime_mashmol_baznashastagiFormul = " + حداکثر مشمول بازنشستگی"
                    bime_mashmol_baznashastagiMohasebe = Val(dt_kosorat.Rows(0).Item("mab_hadaksar_bime").ToString) * karkard_moaser.ToString
                End If
            End If

            ' Applies when the decree was issued or took effect within the current month, that is,
            ' between sh_hokm_jari and date_payan compared as text. The previous month's stored
            ' mogarrymahaval_gabl amount is then netted off. The previous period's year and month
            ' come from sh_hokm_jari_Gozashte through Mid and Val.
            If (Trim(dt_moshakhasat_beime.Rows(0).Item("date_sodor").ToString) >= sh_hokm_jari And Trim(dt_moshakhasat_beime.Rows(0).Item("date_sodor").ToString) <= date_payan) Or (Trim(dt_moshakhasat_beime.Rows(0).Item("date_ejra").ToString) >= sh_hokm_jari And Trim(dt_moshakhasat_beime.Rows(0).Item("date_ejra").ToString) <= date_payan) Then
                Dim dt_kosorat_hogogh_moavage As New DataTable
                ' Looks in p_M_Mohasebe_Moavage for the earlier period's mogarrymahaval_gabl row
                ' whose id equals the highest such id found in p_M_Mohasebe_Hogog. If that returns
                ' nothing, the first matching p_M_Mohasebe_Hogog row is used.
                dt_kosorat_hogogh_moavage = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(Mid(sh_hokm_jari_Gozashte, 1, 4)) & " and mah_jari=" & Val(Mid(sh_hokm_jari_Gozashte, 6, 2)) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_amalkar='mogarrymahaval_gabl' and id in (select max(id) from p_M_Mohasebe_Hogog where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(Mid(sh_hokm_jari_Gozashte, 1, 4)) & " and mah_jari=" & Val(Mid(sh_hokm_jari_Gozashte, 6, 2)) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_amalkar='mogarrymahaval_gabl') ", ClsFunction.DataType.DataTable)
                If dt_kosorat_hogogh_moavage.Rows.Count < 1 Then
                    dt_kosorat_hogogh_moavage = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(Mid(sh_hokm_jari_Gozashte, 1, 4)) & " and mah_jari=" & Val(Mid(sh_hokm_jari_Gozashte, 6, 2)) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_amalkar='mogarrymahaval_gabl' ", ClsFunction.DataType.DataTable)
                End If
                ' Outside arrears mode, mogarrymahaval is reduced by the earlier amount and
                ' floored at 0. The result is shown in the grid's "mogarrymahaval" column and
                ' subtracted from the pension base. The capped base before subtraction is kept in
                ' bime_mashmol_baznashastagiAsli, which the kos branch uses for the health column.
                If dt_kosorat_hogogh_moavage.Rows.Count > 0 And mohasebe_moavage = False Then
                    ' Example: mogarrymahaval 2,000,000 less an earlier 500,000 leaves 1,500,000.
                    ' A base of 10,000,000 then becomes 8,500,000, while the Asli copy stays
                    ' 10,000,000.
                    mogarrymahaval = mogarrymahaval - Val(dt_kosorat_hogogh_moavage.Rows(0).Item(0).ToString)
                    If mogarrymahaval < 0 Then
                        mogarrymahaval = 0
                    End If
                    DataGridView1.Rows(rows).Cells("mogarrymahaval").Value = mogarrymahaval
                    bime_mashmol_baznashastagiAsli = bime_mashmol_baznashastagi

                    bime_mashmol_baznashastagi = bime_mashmol_baznashastagi - mogarrymahaval
                    bime_mashmol_baznashastagiFormul = bime_mashmol_baznashastagiFormul & " - مقرری ماه اول"
                    ' The formula text and its numeric trace both gain a subtraction step, so the
                    ' two strings stay aligned term by term.
                    bime_mashmol_baznashastagiMohasebe = bime_mashmol_baznashastagiMohasebe & " - " & mogarrymahaval.ToString
                Else
                    ' With no earlier amount, or in arrears mode, both the grid column and
                    ' mogarrymahaval are set to 0. The pension base is left unreduced.
                    DataGridView1.Rows(rows).Cells("mogarrymahaval").Value = 0

                    mogarrymahaval = 0
                End If

            End If

            Dim dt_mogarryyaro As New DataTable
            ' Reads the current period's stored non-zero mogarrymahaval for the person.
            dt_mogarryyaro = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where  magdar <>0     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_amalkar='mogarrymahaval' ", ClsFunction.DataType.DataTable)
            ' In arrears mode this stored value replaces mogarrymahaval and the grid column. It
            ' runs whether or not the month test above matched, so it can overwrite the 0 written
            ' just before.
            If dt_mogarryyaro.Rows.Count > 0 And mohasebe_moavage = True Then
                mogarrymahaval = Val(dt_mogarryyaro.Rows(0).Item(0).ToString)
                DataGridView1.Rows(rows).Cells("mogarrymahaval").Value = mogarrymahaval
            End If

            ' Marks that the pension base was evaluated for this row. Like the other two insurance
            ' blocks, this one does not write the deduction cell itself.
            test_bime_baznashashtagi = True
        End If
        ' Savings columns, recognised by any of three header texts, go on only when the current
        ' decree's side record has Pasandaz = '1'. Otherwise the method returns and the cell keeps
        ' its previous value.
        If Trim(DataGridView1.Columns(column).HeaderText) = "پس انداز کارمندان رسمی" Or Trim(DataGridView1.Columns(column).HeaderText) = "پس انداز" Or Trim(DataGridView1.Columns(column).HeaderText) = "پس اندار" Then
            Dim dt_moshakhasat_Pasandaz As New DataTable
            dt_moshakhasat_Pasandaz = objDbfunctions.FunQry("  SELECT p_Ev_Ahkam_Sayer.Pasandaz    FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And  p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.Pasandaz = '1') and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Sayer.code_a='" & code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & olaviat & "'", ClsFunction.DataType.DataTable)
            If dt_moshakhasat_Pasandaz.Rows.Count < 1 Then
                Exit Sub
            End If
        End If
        ' The cell value depends on noe_kosorat: "ورودی" takes the monthly input value, "حکمی"
        ' takes the amount recorded under a decree, and "محاسباتی" evaluates a formula. Any other
        ' type writes nothing.
        Select Case Trim(dt_kosorat_moarefi.Rows(0).Item(0).ToString)
            Case "ورودی"

                Try

                    ' Reads the value entered for this person, month and deduction name in
                    ' p_Ev_Etelaate_Mahane, limited to rows whose noe starts with C. With no row
                    ' the cell is untouched. Any exception in the block is caught and ignored,
                    ' which also leaves the cell as it was.
                    dt_kosorat = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "' and noe like 'C%' ", ClsFunction.DataType.DataTable)
                    If dt_kosorat.Rows.Count > 0 Then
                        ' The amount is written and added to sum_kosorat first. The checks below
                        ' can then take it back out, so sum_kosorat only ends up including amounts
                        ' that remain in the cell.
                        DataGridView1.Rows(rows).Cells(column).Value = Val(dt_kosorat.Rows(0).Item(0).ToString)
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_kosorat = sum_kosorat + Val(dt_kosorat.Rows(0).Item(0).ToString)
                        ' With supplementary type 3 the amount is moved to
                        ' MabBimeTakmiliSahmkarkar and removed from both the cell and sum_kosorat.
                        ' Example: input 250,000 leaves the cell at 0, sum_kosorat unchanged
                        ' overall, and MabBimeTakmiliSahmkarkar at 250,000.
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            MabBimeTakmiliSahmkarkar = Val(dt_kosorat.Rows(0).Item(0).ToString)
                            sum_kosorat = sum_kosorat - Val(dt_kosorat.Rows(0).Item(0).ToString)
                        End If
                        ' With supplementary type 1 the amount is removed from the cell and from
                        ' sum_kosorat without being kept anywhere.
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 1 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat - Val(dt_kosorat.Rows(0).Item(0).ToString)
                        End If
                        ' Life-insurance type 3, under either life header name, moves the amount
                        ' to MabBimeOmrSahmkarkar and removes it from the cell and from
                        ' sum_kosorat.
                        If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            MabBimeOmrSahmkarkar = Val(dt_kosorat.Rows(0).Item(0).ToString)
                            sum_kosorat = sum_kosorat - Val(dt_kosorat.Rows(0).Item(0).ToString)
                        End If
                        ' Life-insurance type 1 removes the amount from the cell and from
                        ' sum_kosorat without keeping it.
                        If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 1 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat - Val(dt_kosorat.Rows(0).Item(0).ToString)
                        End If

                    End If
                Catch ex As Exception


                End Try




            Case "حکمی"

                ' For NoeMali 3 the header "سپرده بر حقوق" skips the decree lookup. The cell takes
                ' pasandazDehyari through Convert.ToInt32, which throws when the value cannot be
                ' converted, and the method returns afterwards.
                If set_narmafzar.NoeMali = 3 Then
                    If Trim(DataGridView1.Columns(column).HeaderText) = "سپرده بر حقوق" Then
                        Dim mab_pasandaz As Integer
                        mab_pasandaz = Convert.ToInt32(pasandazDehyari)
                        DataGridView1.Rows(rows).Cells(column).Value = mab_pasandaz
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_kosorat = sum_kosorat + mab_pasandaz
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            MabBimeTakmiliSahmkarkar = mab_pasandaz
                            sum_kosorat = sum_kosorat - mab_pasandaz
                        End If
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 1 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat - mab_pasandaz
                        End If
                        If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            MabBimeOmrSahmkarkar = mab_pasandaz
                            sum_kosorat = sum_kosorat - mab_pasandaz
                        End If
                        If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 1 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat - mab_pasandaz
                        End If
                        Exit Sub
                    End If
                End If
                Dim dt_st_hokm As New DataTable
                Dim sh_hokm As String = ""
                ' mabnaye_mohasebe, matched by header, employment code and the column code in row
                ' 0, decides how the decree amount is scaled. With no row, sh_hokm stays "" and
                ' the absence-based formula applies.
                dt_st_hokm = objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_kosorat_khososiat where name_kosorat=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi='" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & "'", ClsFunction.DataType.DataTable)
                If dt_st_hokm.Rows.Count > 0 Then
                    sh_hokm = Trim(dt_st_hokm.Rows(0).Item(0).ToString)
                End If
                Dim sh_hokmMoavage As String = ""
                ' The decree number is the first cell of dt_HKT's first row. Without rows,
                ' sh_hokmMoavage stays empty, no amount is read, and the cell is left as it was.
                If dt_HKT.Rows.Count > 0 Then
                    sh_hokmMoavage = Trim(dt_HKT.Rows(0).Item(0).ToString)
                    If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                    End If
                End If
                If sh_hokmMoavage <> "" Then
                    Try
                        ' Reads this deduction's amount under that decree number for the person,
                        ' with date_ejra not after date_payan. Rows(0) is used when several match.
                        ' Exceptions are caught and ignored, leaving the cell unchanged.
                        dt_kosorat = objDbfunctions.FunQry(" SELECT mablag from p_Ev_kosorat_hokm_kosor   where shomare=N'" & sh_hokmMoavage & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_kosorat=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                        If dt_kosorat.Rows.Count > 0 Then
                            ' The scaling depends on the basis. "بطور ثابت" keeps the full amount,
                            ' "بر اساس کارکرد موثر" prorates over 30 days by karkard_moaser, and
                            ' anything else subtracts gaybat days. mab_kosorat is Integer, so
                            ' fractions are rounded on assignment. Example: 300,000 with 25 days
                            ' gives 250,000; with 2 absence days the last formula gives 300,000 −
                            ' 20,000 = 280,000.
                            Dim mab_kosorat As Integer = 0
                            'می ایم نوع کسر را چک میکنم
                            If sh_hokm = "بطور ثابت" Then
                                mab_kosorat = Val(dt_kosorat.Rows(0).Item(0).ToString)

                            ElseIf sh_hokm = "بر اساس کارکرد موثر" Then
                                mab_kosorat = Val(dt_kosorat.Rows(0).Item(0).ToString) / 30 * karkard_moaser
                            Else
                                mab_kosorat = Val(dt_kosorat.Rows(0).Item(0).ToString) - CInt(Val(dt_kosorat.Rows(0).Item(0).ToString) / 30 * gaybat)

                            End If

                            ' The scaled amount is written with Tag 0 and an empty tooltip, then
                            ' added to sum_kosorat before the benefit-type checks.
                            DataGridView1.Rows(rows).Cells(column).Value = mab_kosorat
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat + mab_kosorat
                            ' Same supplementary and life adjustments as in the input case,
                            ' applied to mab_kosorat. Types 3 and 1 zero the cell and undo the
                            ' addition, and type 3 also keeps the amount in the matching
                            ' Sahmkarkar variable.
                            If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then
                                DataGridView1.Rows(rows).Cells(column).Value = 0
                                DataGridView1.Rows(rows).Cells(column).Tag = 0
                                DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                                MabBimeTakmiliSahmkarkar = mab_kosorat
                                sum_kosorat = sum_kosorat - mab_kosorat
                            End If
                            If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 1 Then
                                DataGridView1.Rows(rows).Cells(column).Value = 0
                                DataGridView1.Rows(rows).Cells(column).Tag = 0
                                DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                                sum_kosorat = sum_kosorat - mab_kosorat
                            End If
                            If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then
                                DataGridView1.Rows(rows).Cells(column).Value = 0
                                DataGridView1.Rows(rows).Cells(column).Tag = 0
                                DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                                MabBimeOmrSahmkarkar = mab_kosorat
                                sum_kosorat = sum_kosorat - mab_kosorat
                            End If
                            If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 1 Then
                                DataGridView1.Rows(rows).Cells(column).Value = 0
                                DataGridView1.Rows(rows).Cells(column).Tag = 0
                                DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                                sum_kosorat = sum_kosorat - mab_kosorat
                            End If


                        End If
                    Catch ex As Exception

                    End Try

                End If

            ' Computed deductions. The formula, its condition and its readable form are read, then
            ' every parameter token is replaced by an amount and the joined text is evaluated.
            ' Everything runs inside one Try with an empty Catch, so an error in any lookup or in
            ' evaluation stops the calculation and leaves the cell and sum_kosorat as they were at
            ' that point.
            Case "محاسباتی"
                Dim dt_kosorat_eza As New DataTable
                Dim dt_mablage_karkard As New DataTable

                Try

                    Dim st_mohasebe_eza As String = ""
                    Dim dt_mohasabat_eza As New DataTable

                    ' st_mohasebe_eza starts as this deduction's own basis. The kar branch
                    ' overwrites it with the attendance item's noe_karkard, which is the value its
                    ' unit conversion reads.
                    dt_mohasabat_eza = objDbfunctions.FunQry(" SELECT mabnaye_mohasebe from p_av_kosorat_khososiat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_kosorat=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt_mohasabat_eza.Rows.Count > 0 Then
                        st_mohasebe_eza = Trim(dt_mohasabat_eza.Rows(0).Item(0).ToString)
                    End If
                    ' Loads ebarat_mohasabati (the formula), ebarat_sharti (a condition) and
                    ' tarjome_ebarat_mohasabati (a readable version) for this employment code,
                    ' column code and name. With no row, nothing is computed and the cell is
                    ' untouched.
                    dt_kosorat = objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avkosorat_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_kosorat=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt_kosorat.Rows.Count > 0 Then
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 4 Then
                            ' With supplementary type 4, every "+~1~" in the formula becomes
                            ' "+~0~", so a term written as plus one evaluates as plus zero. The
                            ' change is made only in the loaded DataTable row.
                            dt_kosorat.Rows(0).Item(0) = dt_kosorat.Rows(0).Item(0).ToString.Replace("+~1~", "+~0~")
                        End If
                        Dim mohasebat_tarjome As String = Trim(dt_kosorat.Rows(0).Item("tarjome_ebarat_mohasabati").ToString)
                        If Trim(dt_kosorat.Rows(0).Item(1).ToString) <> "" Then
                            ' A non-empty condition is added to dt_abartat_sharti together with
                            ' the column header. This method does not evaluate it.
                            dt_abartat_sharti.Rows.Add(Trim(dt_kosorat.Rows(0).Item(1).ToString), Trim(DataGridView1.Columns(column).HeaderText))
                        End If
                        Dim Eza_mohasebeh As String = Trim(dt_kosorat.Rows(0).Item(0).ToString)

                        ' The formula is a sequence of "~"-separated tokens. Empty and
                        ' one-character tokens (operators, single digits, parentheses) are kept as
                        ' written. Longer tokens whose first three characters match a parameter
                        ' kind are replaced by an amount, and others, such as "100", stay as they
                        ' are. Example: "~kos1~*~7~/~100~" gives "", "kos1", "*", "7", "/", "100",
                        ' "", and only kos1 is looked up.
                        Dim String_mohasebat() As String = Split(Eza_mohasebeh, "~")
                        For i As Integer = 0 To String_mohasebat.GetUpperBound(0)
                            If String_mohasebat(i) <> "" And String_mohasebat(i).Length > 1 Then
                                ' Outside NoeMali 3, the token Mazaya8 becomes karkard_moaser
                                ' before the prefix test. The resulting number matches no prefix,
                                ' so it reaches the evaluator as a plain number.
                                If String_mohasebat(i).Trim = "Mazaya8" And set_narmafzar.NoeMali <> 3 Then
                                    String_mohasebat(i) = karkard_moaser
                                End If
                                ' Mid returns at most three characters. So "T1", "T2", "T3" and
                                ' "TF" match only tokens that are exactly those two characters
                                ' after trimming, while TM2, TM3, kar, Maz, kos and taa match any
                                ' token beginning with them.
                                Dim NoeCode As String = Mid(Trim(String_mohasebat(i)), 1, 3)
                                If NoeCode = "T1" Then
                                    Dim dt_tabai_moavagheh As New DataTable
                                    ' T1, T2 and T3 read tabai1, tabai2 or tabai3 from the
                                    ' person's latest p_ep_bime_darmani record with tarikh_ejra
                                    ' not after the first of the month. The token becomes 0 when
                                    ' there is no record.
                                    dt_tabai_moavagheh = objDbfunctions.FunQry(" select tabai1 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_tabai_moavagheh.Rows.Count > 0 Then
                                        String_mohasebat(i) = Val(dt_tabai_moavagheh.Rows(0).Item(0).ToString)
                                    Else

                                        String_mohasebat(i) = 0
                                    End If
                                ElseIf NoeCode = "T2" Then
                                    Dim dt_tabai_moavagheh As New DataTable
                                    dt_tabai_moavagheh = objDbfunctions.FunQry(" select tabai2 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_tabai_moavagheh.Rows.Count > 0 Then
                                        String_mohasebat(i) = Val(dt_tabai_moavagheh.Rows(0).Item(0).ToString)
                                    Else

                                        String_mohasebat(i) = 0
                                    End If
                                ElseIf NoeCode = "T3" Then
                                    Dim dt_tabai_vabasteh As New DataTable
                                    dt_tabai_vabasteh = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_tabai_vabasteh.Rows.Count > 0 Then
                                        String_mohasebat(i) = Val(dt_tabai_vabasteh.Rows(0).Item(0).ToString)
                                    Else

                                        String_mohasebat(i) = 0
                                    End If
                                ElseIf NoeCode = "TF" Then
                                    Dim dt_tabai_vabasteh As New DataTable
                                    ' TF reads tabai3 like T3. When no p_ep_bime_darmani record
                                    ' exists, it falls back to TedadFarzand from the latest
                                    ' p_ep_bime_Ejtemai record under the same date rule, and only
                                    ' then to 0.
                                    dt_tabai_vabasteh = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_tabai_vabasteh.Rows.Count > 0 Then
                                        String_mohasebat(i) = Val(dt_tabai_vabasteh.Rows(0).Item(0).ToString)
                                    Else
                                        dt_tabai_vabasteh = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                        If dt_tabai_vabasteh.Rows.Count > 0 Then
                                            String_mohasebat(i) = Val(dt_tabai_vabasteh.Rows(0).Item(0).ToString)
                                        Else
                                            String_mohasebat(i) = 0

                                        End If
                                    End If
                                ElseIf NoeCode = "TM2" Then
                                    Dim dt_tabai_vabaMavaji As New DataTable
                                    ' TM2 and TM3 read MabT2 or MabT3 from the same latest
                                    ' p_ep_bime_darmani record, defaulting to 0.
                                    dt_tabai_vabaMavaji = objDbfunctions.FunQry(" select MabT2 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_tabai_vabaMavaji.Rows.Count > 0 Then
                                        String_mohasebat(i) = Val(dt_tabai_vabaMavaji.Rows(0).Item(0).ToString)
                                    Else
                                        String_mohasebat(i) = 0
                                    End If
                                ElseIf NoeCode = "TM3" Then
                                    Dim dt_tabai_vabaMavaji As New DataTable
                                    dt_tabai_vabaMavaji = objDbfunctions.FunQry(" select MabT3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_tabai_vabaMavaji.Rows.Count > 0 Then
                                        String_mohasebat(i) = Val(dt_tabai_vabaMavaji.Rows(0).Item(0).ToString)
                                    Else
                                        String_mohasebat(i) = 0
                                    End If
                                ElseIf NoeCode = "kar" Then
                                    ' A kar parameter totals an attendance item for the month. The
                                    ' parameter maps to name_karkard in p_av_karkard. Every
                                    ' p_Ev_Etelaate_Mahane row whose name contains that text is
                                    ' read, converted to the unit given by noe_karkard for the
                                    ' first row's code_makhfi, and summed. Without a mapping or
                                    ' rows the token becomes 0.
                                    Dim Mabalg_karkard As Double = 0
                                    dt_kosorat_eza = objDbfunctions.FunQry("select name_karkard from p_av_karkard where parameter='" & Trim(String_mohasebat(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_kosorat_eza.Rows.Count > 0 Then
                                        dt_mablage_karkard = objDbfunctions.FunQry("select name,magdar,code_makhfi from p_Ev_Etelaate_Mahane where      sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and name like N'%" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "%'  order by noe", ClsFunction.DataType.DataTable)
                                        If dt_mablage_karkard.Rows.Count > 0 Then
                                            ' The unit comes from p_av_karkard_khososiat for this
                                            ' employment code, using code_makhfi from the first
                                            ' attendance row. If it is not found, st_mohasebe_eza
                                            ' keeps the deduction's own basis text.
                                            dt_mohasabat_eza = objDbfunctions.FunQry(" SELECT noe_karkard from p_av_karkard_khososiat   where  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi=" & Val(dt_mablage_karkard.Rows(0).Item(2).ToString) & " and  name_karkard=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                            If dt_mohasabat_eza.Rows.Count > 0 Then
                                                st_mohasebe_eza = Trim(dt_mohasabat_eza.Rows(0).Item(0).ToString)
                                            End If

                                            For s As Integer = 0 To dt_mablage_karkard.Rows.Count - 1
                                                ' For day-based units, rows whose names contain the
                                                ' day or case word add their value as is. Hour rows
                                                ' are divided by saat_roz, and minute rows by 60 ×
                                                ' saat_roz. Example with saat_roz 8: 2 days, 4 hours
                                                ' and 120 minutes give 2 + 0.5 + 0.25 = 2.75.
                                                If st_mohasebe_eza = "روز" Or st_mohasebe_eza = "روز/ساعت/دقیقه" Then
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "روز") Or InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "مورد") Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString)
                                                    End If
                                                    ' In InStr(...) And InStr(...) < 1, the comparison
                                                    ' binds first, and And then works bitwise on the
                                                    ' position and -1 or 0. A name that contains the
                                                    ' hour word but not the minute word gives a non-zero
                                                    ' result and counts here. A name containing both is
                                                    ' left to the minute test.
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "ساعت") And InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "دقیقه") < 1 Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString) / saat_roz
                                                    End If
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "دقیقه") Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString) / (60 * saat_roz)
                                                    End If
                                                End If
                                                ' For the two hour-based units, day or case rows are
                                                ' multiplied by saat_roz and minute rows divided by
                                                ' 60. Example with saat_roz 8: 2 days, 4 hours and
                                                ' 120 minutes give 16 + 4 + 2 = 22.
                                                If st_mohasebe_eza = "ساعت / دقیقه" Then
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "روز") Or InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "مورد") Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString) * saat_roz
                                                    End If
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "ساعت") And InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "دقیقه") < 1 Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString)
                                                    End If
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "دقیقه") Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString) / 60
                                                    End If
                                                End If
                                                If st_mohasebe_eza = "ساعت" Then
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "روز") Or InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "مورد") Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString) * saat_roz
                                                    End If
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "ساعت") And InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "دقیقه") < 1 Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString)
                                                    End If
                                                    If InStr(dt_mablage_karkard.Rows(s).Item(0).ToString, "دقیقه") Then
                                                        Mabalg_karkard = Mabalg_karkard + Val(dt_mablage_karkard.Rows(s).Item(1).ToString) / 60
                                                    End If
                                                End If
                                            Next
                                        End If

                                    End If
                                    ' The total is written into the token as text, so a fractional
                                    ' result such as 2.75 keeps its decimals for the evaluator.
                                    String_mohasebat(i) = Mabalg_karkard.ToString
                                ElseIf NoeCode = "MH1" Then
                                    ' MH1 sums mablag over all p_Ev_Ahkam_Hogog rows of one
                                    ' decree. The decree number is dt_HM's first cell, replaced by
                                    ' F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage when that is not
                                    ' empty. Mabalg_khodro is Integer, so the sum is rounded on
                                    ' assignment.
                                    Dim Mabalg_khodro As Integer = 0
                                    Dim shomar_hokm_khodro As String = ""
                                    If dt_HM.Rows.Count > 0 Then

                                        shomar_hokm_khodro = Trim(dt_HM.Rows(0).Item(0).ToString)
                                        If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                                            shomar_hokm_khodro = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
                                        End If
                                    End If
                                    If shomar_hokm_khodro <> "" Then
                                        dt_kosorat = objDbfunctions.FunQry(" SELECT sum(mablag) from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & shomar_hokm_khodro & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                                    End If
                                    If dt_kosorat.Rows.Count > 0 Then
                                        Mabalg_khodro = Val(dt_kosorat.Rows(0).Item(0).ToString)
                                    End If
                                    String_mohasebat(i) = Mabalg_khodro.ToString
                                ElseIf NoeCode = "Maz" Then
                                    ' A Maz parameter maps through p_av_moarefi_mazaya to a name
                                    ' and a type. Input-type values come from p_Ev_Etelaate_Mahane
                                    ' rows whose noe starts with M. Decree-type values come from
                                    ' the decree's p_Ev_Ahkam_Hogog amount, scaled by the active
                                    ' definition's basis. A mapped parameter with no value becomes
                                    ' 0, while an unmapped one reaches the evaluator as its token
                                    ' text.
                                    Dim Mabalg_mazaya As Double = 0
                                    dt_kosorat_eza = objDbfunctions.FunQry("select name_mazaya,noe_mazaya from p_av_moarefi_mazaya where parameter='" & Trim(String_mohasebat(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_kosorat_eza.Rows.Count > 0 Then
                                        Dim noeMohasebehMazaya As String = Trim(dt_kosorat_eza.Rows(0).Item(1).ToString)
                                        If noeMohasebehMazaya = "ورودی" Then
                                            Try
                                                ' Any exception while reading the input value is
                                                ' caught and ignored, so Mabalg_mazaya stays 0 for
                                                ' this token.
                                                dt_kosorat = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and noe like 'M%'", ClsFunction.DataType.DataTable)
                                                If dt_kosorat.Rows.Count > 0 Then
                                                    Mabalg_mazaya = Val(dt_kosorat.Rows(0).Item(0).ToString)
                                                End If
                                            Catch ex As Exception

                                            End Try

                                        ElseIf noeMohasebehMazaya = "حکمی" Then
                                            Dim dt_tarjome_mazaya As New DataTable
                                            ' Looks for an active decree-type definition of this
                                            ' benefit. For each name and employment code it takes
                                            ' the highest code_makhfi that was executed by sal/mah
                                            ' and issued by @sale_sodor (Val of t3.Text) and the
                                            ' month shown. The row must also have geyre_faal '0'
                                            ' and sabt '1', and a validity year/month that is
                                            ' unset or not before sal/mah.
                                            dt_tarjome_mazaya = FillTable("SELECT        p_av_mazaya_khososiat.code_makhfi, p_av_mazaya_khososiat.mabnaye_mohasebe FROM            p_av_moarefi_mazaya RIGHT OUTER JOIN p_av_mazaya_khososiat ON p_av_moarefi_mazaya.code_dy = p_av_mazaya_khososiat.code_dy AND p_av_moarefi_mazaya.code_da = p_av_mazaya_khososiat.code_da AND  p_av_moarefi_mazaya.code_b = p_av_mazaya_khososiat.code_b AND p_av_moarefi_mazaya.code_sh = p_av_mazaya_khososiat.code_sh AND p_av_moarefi_mazaya.code_a = p_av_mazaya_khososiat.code_a AND p_av_moarefi_mazaya.name_mazaya = p_av_mazaya_khososiat.name_mazaya where    p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'   and p_av_mazaya_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_mazaya_khososiat AS a   WHERE         code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and   a.name_mazaya = p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_mazaya_khososiat.geyre_faal='0' and p_av_mazaya_khososiat.sabt='1' and (p_av_mazaya_khososiat.sal_etabar>" & sal & "  or  p_av_mazaya_khososiat.sal_etabar='0' or  p_av_mazaya_khososiat.sal_etabar is null  or  (p_av_mazaya_khososiat.sal_etabar= " & sal & "   and    p_av_mazaya_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_mazaya_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'   and     (p_av_moarefi_mazaya.noe_mazaya = N'حکمی') and   (p_av_moarefi_mazaya.name_mazaya=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                                            If dt_tarjome_mazaya.Rows.Count > 0 Then
                                                Dim dt_st_tarjome_mazaya As New DataTable
                                                Dim st_mohasebe_mazaya As String = ""
                                                dt_st_tarjome_mazaya = objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_mazaya_khososiat where name_mazaya=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi in (select max(code_makhfi) from p_av_mazaya_khososiat where name_mazaya=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                                                If dt_st_tarjome_mazaya.Rows.Count > 0 Then
                                                    st_mohasebe_mazaya = Trim(dt_st_tarjome_mazaya.Rows(0).Item(0).ToString)
                                                End If
                                                Dim shomar_hokm_mazaya As String = ""
                                                ' The decree number follows the MH1 rule: dt_HM's
                                                ' first cell, overridden by the form's
                                                ' sh_hokmMoavage when set. When empty, the benefit
                                                ' amount stays 0.
                                                If dt_HM.Rows.Count > 0 Then

                                                    shomar_hokm_mazaya = Trim(dt_HM.Rows(0).Item(0).ToString)
                                                    If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                                                        shomar_hokm_mazaya = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
                                                    End If
                                                End If
                                                If shomar_hokm_mazaya <> "" Then

                                                    Try

                                                        ' Reads the benefit amount under that decree for
                                                        ' this name. mabalg_mazaya_hokm holds it as an
                                                        ' Integer and is the input to the basis scaling
                                                        ' further down.
                                                        dt_kosorat = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & shomar_hokm_mazaya & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_mazaya=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_kosorat.Rows.Count > 0 Then
                                                            Dim jobe_dirrozkar_Aksar As Integer = 0
                                                            Dim mazaya_jari_Asli As Integer = 0
                                                            Dim mabalg_mazaya_hokm As Integer = Val(dt_kosorat.Rows(0).Item(0).ToString)
                                                            ' For NoeMali 3 in the year checked here and months
                                                            ' 1 to 3, several named benefits get a value
                                                            ' computed from the fixed figure in Hoghoogh_Paye
                                                            ' instead of the decree amount. The tiers use Daraje
                                                            ' from dehyari, name_madrak of the
                                                            ' p_ep_tahsilat_show row flagged balatarin, and the
                                                            ' latest decree display record.
                                                            If set_narmafzar.NoeMali = 3 And Val(sal) = 1399 And Val(mah) < 4 Then
                                                                Dim paye_shoghl_Aksar As Integer = 1
                                                                Dim Aksar_fogh_dip As Integer = 0
                                                                Dim Aksar_paeen_dip As Integer = 0
                                                                Dim radeh_shoghl As String = ""
                                                                Dim sh_hokm_estekhdam As String = ""
                                                                Dim sabeghe_kar As Integer = 0
                                                                Dim date_sodor_hokm As String = ""
                                                                Dim tedad_farzand As Integer = 0
                                                                Dim dt_radeh_shoghl As New DataTable
                                                                Dim dt_tahsilat As New DataTable
                                                                Dim dt_paye_shoghl As New DataTable
                                                                Dim dt_sabeghe_kar As New DataTable
                                                                Dim dt_moshakhasat_show As New DataTable
                                                                Dim tedad_farzand_moshakhasat_show As Integer = 0
                                                                ' From this decree's display record: date_ejra goes
                                                                ' to sh_hokm_estekhdam, which is the date bound for
                                                                ' the tabai2 lookup, NoeKar to sabeghe_kar,
                                                                ' date_sodor to date_sodor_hokm, and TedadDeh to
                                                                ' tedad_farzand_moshakhasat_show, which chooses a
                                                                ' rate tier further down.
                                                                dt_moshakhasat_show = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_sodor,TedadDeh FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and  sh_hokm =N'" & shomar_hokm_mazaya & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                                If dt_moshakhasat_show.Rows.Count > 0 Then
                                                                    sh_hokm_estekhdam = Trim(dt_moshakhasat_show.Rows(0).Item(0).ToString)
                                                                    sabeghe_kar = Val(dt_moshakhasat_show.Rows(0).Item(1).ToString)
                                                                    date_sodor_hokm = Trim(dt_moshakhasat_show.Rows(0).Item(2).ToString)
                                                                    tedad_farzand_moshakhasat_show = Val(dt_moshakhasat_show.Rows(0).Item(3).ToString)
                                                                End If
                                                                dt_radeh_shoghl = objDbfunctions.FunQry("SELECT name_madrak from p_ep_tahsilat_show where  balatarin='1' and code_p = '" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                                                                If dt_radeh_shoghl.Rows.Count > 0 Then
                                                                    radeh_shoghl = Trim(dt_radeh_shoghl.Rows(0).Item(0).ToString)
                                                                End If
                                                                ' dt_sabeghe_kar is a new, empty table here, so
                                                                ' tedad_farzand always comes from tabai2 of the
                                                                ' latest p_ep_bime_darmani record not after
                                                                ' sh_hokm_estekhdam, or stays 0.
                                                                If dt_sabeghe_kar.Rows.Count > 0 Then
                                                                    tedad_farzand = Val(dt_sabeghe_kar.Rows(0).Item(0).ToString)
                                                                Else
                                                                    dt_sabeghe_kar = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and     code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & sh_hokm_estekhdam & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & sh_hokm_estekhdam & "' )  ", ClsFunction.DataType.DataTable)
                                                                    If dt_sabeghe_kar.Rows.Count > 0 Then
                                                                        tedad_farzand = Val(dt_sabeghe_kar.Rows(0).Item(0).ToString)
                                                                    End If
                                                                End If
                                                                Dim mosalasDar As Boolean = False
                                                                Dim Aksar_paye_shoghl As Integer = 1
                                                                ' Takes Sabege, Shagel, SabegeDehtar and
                                                                ' code_estakhdam from the person's highest-olaviat
                                                                ' display record into Aksar_fogh_dip, mosalasDar,
                                                                ' Aksar_paeen_dip and Aksar_paye_shoghl.
                                                                ' Aksar_paye_shoghl stays 1 without a record. CBool
                                                                ' throws on a NULL Shagel, and the surrounding Catch
                                                                ' then leaves Mabalg_mazaya at 0.
                                                                dt_tahsilat = objDbfunctions.FunQry("SELECT date_estakhdam,Sabege,Shagel,SabegeDehtar,code_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", ClsFunction.DataType.DataTable)

                                                                If dt_tahsilat.Rows.Count > 0 Then
                                                                    Aksar_fogh_dip = Val(dt_tahsilat.Rows(0).Item(1).ToString)
                                                                    mosalasDar = CBool(dt_tahsilat.Rows(0).Item(2))
                                                                    Aksar_paeen_dip = Val(dt_tahsilat.Rows(0).Item(3).ToString)
                                                                    Aksar_paye_shoghl = Val(dt_tahsilat.Rows(0).Item(4).ToString)
                                                                End If
                                                                dt_tahsilat = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_Hogog  where name_amalkar=N'کارکرد موثر'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                                                If dt_tahsilat.Rows.Count > 0 Then

                                                                End If
                                                                ' paye_shoghl_Aksar takes Daraje for the
                                                                ' organisation codes and stays 1 when there is no
                                                                ' row.
                                                                dt_paye_shoghl = objDbfunctions.FunQry("select Daraje from dehyari where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                                If dt_paye_shoghl.Rows.Count > 0 Then
                                                                    paye_shoghl_Aksar = Val(dt_paye_shoghl.Rows(0).Item(0).ToString)
                                                                End If

                                                                ' Hoghoogh_Paye × 30 is 18,354,270. The 5, 10, 15,
                                                                ' 20 and 30 percent tiers below therefore give
                                                                ' 917,713.5, 1,835,427, 2,753,140.5, 3,670,854 and
                                                                ' 5,506,281 before assignment to an Integer rounds
                                                                ' the halves to even.
                                                                Dim Hoghoogh_Paye As Integer = 0
                                                                Hoghoogh_Paye = 611809
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "حقوق پایه" Then

                                                                End If
                                                                ' This benefit is set to the full Hoghoogh_Paye ×
                                                                ' 30, that is 18,354,270, replacing the decree
                                                                ' amount.
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "حقوق مبنا" Then
                                                                    mabalg_mazaya_hokm = Hoghoogh_Paye * 30

                                                                End If
                                                                ' Only when Aksar_paye_shoghl is 1 does this benefit
                                                                ' follow paye_shoghl_Aksar: grades 1-2 give 10
                                                                ' percent, 3-4 give 20 percent and 5-6 give 30
                                                                ' percent of Hoghoogh_Paye × 30. Any other grade
                                                                ' keeps the decree amount.
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "مزایای سرپرستی" Then
                                                                    If Aksar_paye_shoghl = 1 Then
                                                                        If paye_shoghl_Aksar = 1 Or paye_shoghl_Aksar = 2 Then
                                                                            mabalg_mazaya_hokm = Hoghoogh_Paye * 30 * 10 / 100
                                                                        End If
                                                                        If paye_shoghl_Aksar = 3 Or paye_shoghl_Aksar = 4 Then
                                                                            mabalg_mazaya_hokm = Hoghoogh_Paye * 30 * 20 / 100
                                                                        End If
                                                                        If paye_shoghl_Aksar = 5 Or paye_shoghl_Aksar = 6 Then
                                                                            mabalg_mazaya_hokm = Hoghoogh_Paye * 30 * 30 / 100

                                                                        End If
                                                                    End If
                                                                End If
                                                                ' This benefit's tiers go to jobe_dirrozkar_Aksar
                                                                ' rather than mabalg_mazaya_hokm. The tier is chosen
                                                                ' by grade when Aksar_paye_shoghl is 1, by
                                                                ' name_madrak text when it is neither 1 nor 3, and
                                                                ' by TedadDeh when it is 3.
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "فوق العاده شغل" Then
                                                                    If Aksar_paye_shoghl = 1 Then
                                                                        If paye_shoghl_Aksar = 1 Or paye_shoghl_Aksar = 2 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 5 / 100
                                                                        End If
                                                                        If paye_shoghl_Aksar = 3 Or paye_shoghl_Aksar = 4 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 10 / 100
                                                                        End If
                                                                        If paye_shoghl_Aksar = 5 Or paye_shoghl_Aksar = 6 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 15 / 100
                                                                        End If
                                                                    End If
                                                                    If Aksar_paye_shoghl <> 1 And Aksar_paye_shoghl <> 3 Then
                                                                        If radeh_shoghl = "فوق دیپلم" Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 5 / 100
                                                                        End If
                                                                        If radeh_shoghl = "کارشناسی" Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 10 / 100
                                                                        End If
                                                                        If radeh_shoghl = "کارشناسی ارشد" Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 15 / 100
                                                                        End If
                                                                        If radeh_shoghl = "دکتری یا معادل آن" Or radeh_shoghl = "فوق دکتری یا معادل آن" And mosalasDar = False Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 15 / 100
                                                                        End If
                                                                    End If
                                                                    ' TedadDeh tiers: up to 10 gives 5 percent, 11-20
                                                                    ' gives 10, 21-30 gives 15 and above 30 gives 20
                                                                    ' percent. Example: 25 gives 2,753,140.5, stored as
                                                                    ' 2,753,140.
                                                                    If Aksar_paye_shoghl = 3 Then
                                                                        If tedad_farzand_moshakhasat_show <= 10 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 5 / 100
                                                                        End If
                                                                        If tedad_farzand_moshakhasat_show > 10 And tedad_farzand_moshakhasat_show <= 20 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 10 / 100
                                                                        End If
                                                                        If tedad_farzand_moshakhasat_show > 20 And tedad_farzand_moshakhasat_show <= 30 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 15 / 100
                                                                        End If
                                                                        If tedad_farzand_moshakhasat_show > 30 Then
                                                                            jobe_dirrozkar_Aksar = Hoghoogh_Paye * 30 * 20 / 100
                                                                        End If
                                                                    End If
                                                                End If

                                                                ' Only when Shagel is false and Sabege exceeds 720
                                                                ' does this benefit become 10 percent of
                                                                ' Hoghoogh_Paye × 30 for each unit in tedad_farzand.
                                                                ' Example: 2 gives 3,670,854.
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "کمک هزینه عائله مندی" And mosalasDar = False Then
                                                                    If Aksar_fogh_dip > 720 And mosalasDar = False Then
                                                                        mabalg_mazaya_hokm = Hoghoogh_Paye * 30 * 10 * tedad_farzand / 100
                                                                    End If
                                                                End If

                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "کمک هزینه مسکن" And mosalasDar = False Then
                                                                    ' Fixed sums replace the decree amount for these two
                                                                    ' benefits, and only when Shagel is false.
                                                                    mabalg_mazaya_hokm = 1000000
                                                                    If mosalasDar = True Then
                                                                        mabalg_mazaya_hokm = 0

                                                                    End If

                                                                End If
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "کمک هزینه خوار وبار" And mosalasDar = False Then
                                                                    mabalg_mazaya_hokm = 4000000
                                                                    If mosalasDar = True Then
                                                                        mabalg_mazaya_hokm = 0
                                                                    End If
                                                                End If
                                                                If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "پس انداز" And mosalasDar = False Then
                                                                    ' This benefit becomes 5 percent of Hoghoogh_Paye ×
                                                                    ' 30: 917,713.5, rounded to 917,714 when stored in
                                                                    ' the Integer.
                                                                    mabalg_mazaya_hokm = Hoghoogh_Paye * 30 * 5 / 100
                                                                End If

                                                            End If


                                                            ' The scaling reads mabnaye_mohasebe from the
                                                            ' filtered definition row in dt_tarjome_mazaya.
                                                            ' "بطور ثابت" uses the amount as is. "بر اساس کارکرد
                                                            ' موثر" prorates by karkard_moaser over 30 days.
                                                            ' Anything else subtracts gaybat days. Example:
                                                            ' 3,000,000 with 24 days gives 2,400,000; with 3
                                                            ' absence days the last formula gives 2,700,000.
                                                            If Trim(dt_tarjome_mazaya.Rows(0).Item(1).ToString) = "بطور ثابت" Then
                                                                jobe_dirrozkar_Aksar = Val(mabalg_mazaya_hokm.ToString)
                                                            ElseIf Trim(dt_tarjome_mazaya.Rows(0).Item(1).ToString) = "بر اساس کارکرد موثر" Then
                                                                ' A zero karkard_moaser on a savings header uses the
                                                                ' month's length instead of prorating to 0: months
                                                                ' 1-6 scale by 31/30, months 7-11 by 30/30 and month
                                                                ' 12 by 29/30. For example, 3,000,000 becomes
                                                                ' 3,100,000 in months 1 to 6. Rows with zero karkard
                                                                ' reach this point only for the headers allowed at
                                                                ' the start of the method.
                                                                If karkard_moaser = 0 And (Trim(DataGridView1.Columns(column).HeaderText) = "پس انداز" Or Trim(DataGridView1.Columns(column).HeaderText) = "پس اندار") Then
                                                                    If Val(mah) < 7 Then
                                                                        jobe_dirrozkar_Aksar = Val(mabalg_mazaya_hokm.ToString) / 30 * 31
                                                                    End If
                                                                    If Val(mah) > 6 And Val(mah) < 12 Then
                                                                        jobe_dirrozkar_Aksar = Val(mabalg_mazaya_hokm.ToString) / 30 * 30
                                                                    End If
                                                                    If Val(mah) = 12 Then
                                                                        jobe_dirrozkar_Aksar = Val(mabalg_mazaya_hokm.ToString) / 30 * 29
                                                                    End If
                                                                Else
                                                                    jobe_dirrozkar_Aksar = Val(mabalg_mazaya_hokm.ToString) / 30 * karkard_moaser
                                                                End If

                                                            Else
                                                                ' The absence formula rounds the per-day deduction
                                                                ' with CInt before subtracting. Example: 1,000,000
                                                                ' with 1 absence day gives 1,000,000 − 33,333 =
                                                                ' 966,667, plus mazaya_jari_Asli.
                                                                jobe_dirrozkar_Aksar = Val(mabalg_mazaya_hokm.ToString) - CInt(Val(mabalg_mazaya_hokm.ToString) / 30 * gaybat) + mazaya_jari_Asli
                                                            End If
                                                            Mabalg_mazaya = jobe_dirrozkar_Aksar
                                                        End If
                                                    Catch ex As Exception

                                                    End Try
                                                End If
                                            End If
                                        End If
                                        String_mohasebat(i) = Mabalg_mazaya.ToString
                                    End If
                                ElseIf NoeCode = "kos" Then
                                    ' A kos parameter refers to another deduction. The two base
                                    ' names map to bime_masmol and bime_mashmol_baznashastagi as
                                    ' left by the insurance blocks, so the result depends on those
                                    ' blocks having run earlier in this call. For the health
                                    ' column, a positive bime_mashmol_baznashastagiAsli is used
                                    ' instead, which is the pension base before mogarrymahaval was
                                    ' subtracted.
                                    Dim mabalg_kosorat_asliHokm As Double = 0
                                    dt_kosorat_eza = objDbfunctions.FunQry("select name_kosorat,noe_kosorat from p_av_moarefi_kosorat where parameter='" & Trim(String_mohasebat(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_kosorat_eza.Rows.Count > 0 Then
                                        If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "مشمول بیمه" Then
                                            If dt_Sharait.Rows.Count > 0 Then
                                                Dim dt_hogogh_moavagheh_tam As New DataTable
                                                Dim dt_moavage_hogogh_Mozaya_tam As New DataTable
                                                dt_hogogh_moavagheh_tam = objDbfunctions.FunQry(" select  SUM(magdar),min(sal_jari),min(mah_jari) from p_M_Mohasebe_Moavage  where  magdar>0  and     ( (sal_moaser=" & Val(sal) & "  ) and( sal_moaser=" & Val(sal) & " and mah_moaser=" & Val(mah) & "))   and  " & ClsFunction.toPersianSQL("  name_amalkar = N'مشمول بیمه'") & "  and  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                                                If dt_hogogh_moavagheh_tam.Rows.Count > 0 And mohasebe_moavage = False Then
                                                    If Val(dt_hogogh_moavagheh_tam.Rows(0).Item(0).ToString) > 0 Then
                                                    End If

                                                End If
                                            End If
                                            mabalg_kosorat_asliHokm = bime_masmol
                                        End If
                                        If Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) = "مشمول بازنشستگی" Then
                                            mabalg_kosorat_asliHokm = bime_mashmol_baznashastagi
                                            If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه خدمات درمانی سهم کارمند" And bime_mashmol_baznashastagiAsli > 0 Then
                                                mabalg_kosorat_asliHokm = bime_mashmol_baznashastagiAsli
                                            End If
                                        End If
                                        ' The referenced deduction's own type can override that
                                        ' value. An input type reads its C-prefixed monthly entry.
                                        ' A decree type reads its amount under dt_HKT's decree
                                        ' number once an active decree-type definition is found.
                                        ' When neither yields a row, the base value, or 0, stays.
                                        Select Case Trim(dt_kosorat_eza.Rows(0).Item(1).ToString)
                                            Case "ورودی"
                                                Try
                                                    dt_kosorat = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where    sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and noe like 'C%'", ClsFunction.DataType.DataTable)
                                                    If dt_kosorat.Rows.Count > 0 Then
                                                        mabalg_kosorat_asliHokm = Val(dt_kosorat.Rows(0).Item(0).ToString)

                                                    End If
                                                Catch ex As Exception

                                                End Try

                                            Case "حکمی"

                                                Dim dt_kosorat_hokm_bimeTakmil As New DataTable


                                                ' Applies the same active-definition rule as for
                                                ' decree-type benefits: highest code_makhfi by
                                                ' execution and issue year/month, geyre_faal '0',
                                                ' sabt '1', and validity not expired. Here it runs
                                                ' over p_av_kosorat_khososiat joined to
                                                ' p_av_moarefi_kosorat.
                                                dt_kosorat_hokm_bimeTakmil = FillTable("SELECT        p_av_kosorat_khososiat.code_makhfi FROM            p_av_moarefi_kosorat RIGHT OUTER JOIN p_av_kosorat_khososiat ON p_av_moarefi_kosorat.code_dy = p_av_kosorat_khososiat.code_dy AND p_av_moarefi_kosorat.code_da = p_av_kosorat_khososiat.code_da AND  p_av_moarefi_kosorat.code_b = p_av_kosorat_khososiat.code_b AND p_av_moarefi_kosorat.code_sh = p_av_kosorat_khososiat.code_sh AND  p_av_moarefi_kosorat.code_a = p_av_kosorat_khososiat.code_a AND p_av_moarefi_kosorat.name_kosorat = p_av_kosorat_khososiat.name_kosorat where p_av_kosorat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_kosorat_khososiat AS a   WHERE          code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  a.name_kosorat = p_av_kosorat_khososiat.name_kosorat AND a.code_estekhdam = p_av_kosorat_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_kosorat_khososiat.geyre_faal='0' and p_av_kosorat_khososiat.sabt='1' and (p_av_kosorat_khososiat.sal_etabar>" & sal & "  or  p_av_kosorat_khososiat.sal_etabar='0' or  p_av_kosorat_khososiat.sal_etabar is null  or  (p_av_kosorat_khososiat.sal_etabar= " & sal & "   and    p_av_kosorat_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_kosorat_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and p_av_kosorat_khososiat.code_a='" & code_a & "'  and p_av_kosorat_khososiat.code_sh='" & code_sh & "' and p_av_kosorat_khososiat.code_b='" & code_b & "' and p_av_kosorat_khososiat.code_da='" & code_da & "' and p_av_kosorat_khososiat.code_dy='" & code_dy & "'   and     (p_av_moarefi_kosorat.noe_kosorat = N'حکمی') and   (p_av_moarefi_kosorat.name_kosorat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                                                If dt_kosorat_hokm_bimeTakmil.Rows.Count > 0 Then

                                                    Dim dt_st_kosorat_hokm_bimeTakmil As New DataTable
                                                    Dim st_mohasebe_kosorat_hokm_bimeTakmil As String = ""
                                                    dt_st_kosorat_hokm_bimeTakmil = objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_kosorat_khososiat where name_kosorat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi in (select max(code_makhfi) from p_av_kosorat_khososiat where name_kosorat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                                                    If dt_st_kosorat_hokm_bimeTakmil.Rows.Count > 0 Then
                                                        st_mohasebe_kosorat_hokm_bimeTakmil = Trim(dt_st_kosorat_hokm_bimeTakmil.Rows(0).Item(0).ToString)

                                                    End If
                                                    Dim shomar_hokm_kosorat_hokm_bimeTakmil As String = ""

                                                    ' The decree number comes from dt_HKT's first cell.
                                                    ' When dt_HKT has no rows the decree amount is not
                                                    ' read and the earlier value stays.
                                                    If dt_HKT.Rows.Count > 0 Then
                                                        shomar_hokm_kosorat_hokm_bimeTakmil = Trim(dt_HKT.Rows(0).Item(0).ToString)
                                                        If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then

                                                        End If
                                                    End If
                                                    If shomar_hokm_kosorat_hokm_bimeTakmil <> "" Then

                                                        Try
                                                            ' Reads the referenced deduction's amount under that
                                                            ' decree with date_ejra not after date_payan. The
                                                            ' Integer variable rounds it before it becomes the
                                                            ' token value.
                                                            dt_kosorat = objDbfunctions.FunQry(" SELECT mablag from p_Ev_kosorat_hokm_kosor   where shomare=N'" & shomar_hokm_kosorat_hokm_bimeTakmil & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_kosorat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                            If dt_kosorat.Rows.Count > 0 Then
                                                                Dim mabalg_kosorat_hokm_bimeTakmil As Integer = 0
                                                                mabalg_kosorat_hokm_bimeTakmil = Val(dt_kosorat.Rows(0).Item(0).ToString)
                                                                mabalg_kosorat_asliHokm = mabalg_kosorat_hokm_bimeTakmil
                                                            End If
                                                        Catch ex As Exception

                                                        End Try
                                                    End If

                                                End If
                                        End Select
                                        ' Written only for mapped parameters. An unmapped kos
                                        ' token reaches the evaluator unchanged.
                                        String_mohasebat(i) = mabalg_kosorat_asliHokm.ToString
                                    End If
                                ElseIf NoeCode = "taa" Then
                                    ' A taa parameter follows the same pattern using
                                    ' p_av_moarefi_taahodat. An input type reads monthly entries
                                    ' whose noe starts with t. A decree type reads
                                    ' p_Ev_taahodat_hokm_kosor under dt_HKT's decree number once a
                                    ' definition row is found. A mapped parameter with no amount
                                    ' becomes 0.
                                    Dim mabalg_tahodat_asli As Double = 0
                                    dt_kosorat_eza = objDbfunctions.FunQry("select name_taahodat,noe_taahodat from p_av_moarefi_taahodat where parameter='" & Trim(String_mohasebat(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_kosorat_eza.Rows.Count > 0 Then
                                        Dim noe_kosorat_eza_moavagha As String

                                        noe_kosorat_eza_moavagha = Trim(dt_kosorat_eza.Rows(0).Item(1).ToString)
                                        If noe_kosorat_eza_moavagha = "ورودی" Then
                                            Try

                                                dt_kosorat = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and noe like 't%'", ClsFunction.DataType.DataTable)
                                                If dt_kosorat.Rows.Count > 0 Then
                                                    mabalg_tahodat_asli = Val(dt_kosorat.Rows(0).Item(0).ToString)

                                                End If
                                            Catch ex As Exception

                                            End Try

                                        ElseIf noe_kosorat_eza_moavagha = "حکمی" Then
                                            Dim dt_kosorat_hokm_Taahodat As New DataTable


                                            ' Looks for a decree-type definition row of this
                                            ' obligation for the employment code, using the same
                                            ' year/month, geyre_faal and sabt conditions. Only
                                            ' whether rows come back decides whether the decree
                                            ' amount is read.
                                            dt_kosorat_hokm_Taahodat = FillTable("SELECT        p_av_taahodat_khososiat.code_makhfi FROM            p_av_moarefi_taahodat RIGHT OUTER JOIN p_av_taahodat_khososiat ON p_av_moarefi_taahodat.code_dy = p_av_taahodat_khososiat.code_dy AND p_av_moarefi_taahodat.code_da = p_av_taahodat_khososiat.code_da AND  p_av_moarefi_taahodat.code_b = p_av_taahodat_khososiat.code_b AND p_av_moarefi_taahodat.code_sh = p_av_taahodat_khososiat.code_sh AND  p_av_moarefi_taahodat.code_a = p_av_taahodat_khososiat.code_a AND p_av_moarefi_taahodat.name_taahodat = p_av_taahodat_khososiat.name_taahodat and p_av_taahodat_khososiat.code_makhfi IN   (SELECT  max(code_makhfi)   FROM         p_av_taahodat_khososiat AS a   WHERE          code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  a.name_taahodat = p_av_taahodat_khososiat.name_taahodat AND a.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_taahodat_khososiat.geyre_faal='0' and p_av_taahodat_khososiat.sabt='1' and (p_av_taahodat_khososiat.sal_etabar>" & sal & "  or  p_av_taahodat_khososiat.sal_etabar='0' or  p_av_taahodat_khososiat.sal_etabar is null  or  (p_av_taahodat_khososiat.sal_etabar= " & sal & "   and    p_av_taahodat_khososiat.mah_etabar>=" & Val(mah) & "  ))  and   p_av_taahodat_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and  p_av_taahodat_khososiat.code_a='" & code_a & "'  and  p_av_taahodat_khososiat.code_sh='" & code_sh & "' and  p_av_taahodat_khososiat.code_b='" & code_b & "' and  p_av_taahodat_khososiat.code_da='" & code_da & "' and  p_av_taahodat_khososiat.code_dy='" & code_dy & "'  and     (p_av_moarefi_taahodat.noe_taahodat = N'حکمی') and   (p_av_moarefi_taahodat.name_taahodat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                                            If dt_kosorat_hokm_Taahodat.Rows.Count > 0 Then

                                                Dim dt_st_kosorat_hokm_Taahodat As New DataTable
                                                Dim st_mohasebe_kosorat_hokm_Taahodat As String = ""

                                                dt_st_kosorat_hokm_Taahodat = objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi in (select max(code_makhfi) from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                                                If dt_st_kosorat_hokm_Taahodat.Rows.Count > 0 Then
                                                    st_mohasebe_kosorat_hokm_Taahodat = Trim(dt_st_kosorat_hokm_Taahodat.Rows(0).Item(0).ToString)

                                                End If
                                                Dim shomar_hokm_kosorat_hokm_Taahodat As String = ""

                                                Dim dt_kosorat_hokm_taahodaat_hokm As New DataTable
                                                If dt_HKT.Rows.Count > 0 Then
                                                    shomar_hokm_kosorat_hokm_Taahodat = Trim(dt_HKT.Rows(0).Item(0).ToString)
                                                    If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                                                    End If
                                                End If
                                                If shomar_hokm_kosorat_hokm_Taahodat <> "" Then
                                                    Try

                                                        ' Reads the obligation amount under the decree with
                                                        ' date_ejra not after date_payan. The value passes
                                                        ' through an Integer before it is stored, so it is
                                                        ' rounded.
                                                        dt_kosorat = objDbfunctions.FunQry(" SELECT mablag from p_Ev_taahodat_hokm_kosor   where shomare=N'" & shomar_hokm_kosorat_hokm_Taahodat & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_taahodat=N'" & Trim(dt_kosorat_eza.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_kosorat.Rows.Count > 0 Then
                                                            Dim Mabalg_taahodat As Integer = 0
                                                            Mabalg_taahodat = Val(dt_kosorat.Rows(0).Item(0).ToString)


                                                            mabalg_tahodat_asli = Mabalg_taahodat
                                                        End If
                                                    Catch ex As Exception

                                                    End Try
                                                End If
                                            End If

                                        End If
                                        String_mohasebat(i) = mabalg_tahodat_asli.ToString
                                    End If
                                End If
                            End If
                        Next
                        ' The substituted tokens are joined without separators and the text is
                        ' passed to Evaluator.EvalToString. Example: kos1 resolving to 3,000,000
                        ' in "~kos1~*~7~/~100~" gives "3000000*7/100", whose result is 210000.
                        Dim jam_sh_kos_mohasebati As String = Join(String_mohasebat, "")
                        jam_sh_kos_mohasebati = Evaluator.EvalToString(jam_sh_kos_mohasebati)

                        ' Val reads the evaluator's text and CInt rounds halves to even, so
                        ' 1,500.5 becomes 1,500 and 1,501.5 becomes 1,502. Tag keeps " + " plus
                        ' the substituted expression, so the numbers behind the cell can be
                        ' inspected.
                        DataGridView1.Rows(rows).Cells(column).Value = CInt(Val(jam_sh_kos_mohasebati))
                        DataGridView1.Rows(rows).Cells(column).Tag = " + " & Join(String_mohasebat, "")

                        ' The readable formula is split on "~" into a ListBox that serves only as
                        ' a string list and is never shown. The loop starts at index 1, skipping
                        ' the first character, and the last piece is added after the loop ends.
                        Dim str_kosorat_hesab_shod As New ListBox
                        Dim hesab_souje As String = ""
                        For i As Integer = 1 To Len(Trim(mohasebat_tarjome)) - 1
                            If Trim(mohasebat_tarjome)(i) <> "~" Then
                                hesab_souje = hesab_souje & Trim(mohasebat_tarjome).ToString()(i)
                            Else
                                str_kosorat_hesab_shod.Items.Add(Trim(Replace(Trim(hesab_souje), "~", "")))
                                hesab_souje = ""
                            End If
                        Next
                        str_kosorat_hesab_shod.Items.Add(Trim(Replace(Trim(hesab_souje), "~", "")))
                        Dim str_kosor_mohasebe_shod As String = ""
                        ' Pieces that read as 0 and are not "0" or ".", such as words and
                        ' operators, are joined with a space before them, while numbers are
                        ' appended directly. For example, the pieces "base", "*" and "7" produce
                        ' "base *7", and the tooltip shows " + " followed by that text.
                        If str_kosorat_hesab_shod.Items.Count > 0 Then
                            For i As Integer = 0 To str_kosorat_hesab_shod.Items.Count - 1
                                If Val(str_kosorat_hesab_shod.Items(i)) = 0 And Trim(str_kosorat_hesab_shod.Items(i)) <> "0" And Trim(str_kosorat_hesab_shod.Items(i)) <> "." Then
                                    str_kosor_mohasebe_shod = Trim(str_kosor_mohasebe_shod) & " " & Trim(str_kosorat_hesab_shod.Items(i))
                                Else
                                    str_kosor_mohasebe_shod = Trim(str_kosor_mohasebe_shod) & Trim(str_kosorat_hesab_shod.Items(i))
                                End If
                            Next
                        Else
                            str_kosorat_hesab_shod.Items.Clear()
                        End If
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = " + " & str_kosor_mohasebe_shod

                        ' Adds the rounded amount to sum_kosorat. The supplementary and life types
                        ' then apply exactly as in the other cases: types 3 and 1 zero the cell
                        ' and undo the addition, and type 3 also keeps the amount.
                        sum_kosorat = sum_kosorat + CInt(Val(jam_sh_kos_mohasebati))
                        ' With supplementary type 3 the computed amount moves to
                        ' MabBimeTakmiliSahmkarkar, and the cell's Tag and tooltip are cleared
                        ' along with its value.
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            MabBimeTakmiliSahmkarkar = CInt(Val(jam_sh_kos_mohasebati))
                            sum_kosorat = sum_kosorat - CInt(Val(jam_sh_kos_mohasebati))
                        End If
                        ' Supplementary type 1 clears the cell and removes the amount from
                        ' sum_kosorat without keeping it.
                        If Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 1 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat - CInt(Val(jam_sh_kos_mohasebati))
                        End If
                        ' Life type 3 moves the computed amount to MabBimeOmrSahmkarkar and clears
                        ' the cell.
                        If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            MabBimeOmrSahmkarkar = CInt(Val(jam_sh_kos_mohasebati))
                            sum_kosorat = sum_kosorat - CInt(Val(jam_sh_kos_mohasebati))
                        End If
                        ' Life type 1 clears the cell and removes the amount from sum_kosorat
                        ' without keeping it.
                        If (Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dt_kosorat_moarefi.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 1 Then
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_kosorat = sum_kosorat - CInt(Val(jam_sh_kos_mohasebati))
                        End If
                    End If
                Catch ex As Exception

                End Try

        End Select

    End Sub

End Class
