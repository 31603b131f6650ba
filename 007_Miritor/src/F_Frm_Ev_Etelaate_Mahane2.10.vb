' Calculates and saves one month's payroll for a single employment code, using the personnel rows
' in DataGridView1. sabt first checks the inputs and several prerequisites: a voucher for the
' previous month, an effective-work definition, a work calendar, and no existing salary voucher.
' For each grid row whose Cells(11) tick is still False, it points the shared set_data unit codes
' at that row's unit. It then drives the calculation through the methods and flags of
' G_Frm_M_gozaresh_Hogog_M0A and reads their result flags back to abort, warn or note negative net
' pay. It ends by marking the month's p_Ev_Etelaate_Mahane rows as saved, and every exit taken
' inside the loop restores set_data from the form's own code_a to code_dy fields.
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Entry point of the save. It reads t1 as the employment code, t3 as the year and
    ''' c1.SelectedIndex + 1 as the month number, so a selected index of 0 is month 1.
    ''' </summary>
    Sub sabt()
        sh_hokmMoavage = ""
        ' A disabled ToolStripButton3 blocks the whole save before anything is queried.
        If ToolStripButton3.Enabled = False Then
            Exit Sub
        End If
        ' dt_p is tested right after this call with the same year, month and employment code. When
        ' it has no rows, the save stops with the empty-form error.
        personel_motabar(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        If dt_p.Rows.Count = 0 Then
            If dt_p.Rows.Count = 0 Then
                ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If
        ' Builds the month's first day as a "year/month/01" string. For example, t3 = 1402 with
        ' the first month selected gives "1402/" + set_mah("1") + "/01". The
        ' personel_motabar_mahane range below uses this value.
        Dim aval_mah As String = Trim(Trim(Val(t3.Text).ToString()) + "/" + G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString())) + "/01")
        Dim payan_mah As String
        ' Picks the month's last day by a fixed table: months 1 to 6 end on 31, month 12 on 29,
        ' and months 7 to 11 on 30. Month 12 uses 29 whatever the year is.
        Select Case c1.SelectedIndex + 1
            Case Is < 7
                payan_mah = Trim(Trim(Val(t3.Text).ToString()) + "/" + G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString())) + "/31")
            Case 12
                payan_mah = Trim(Trim(Val(t3.Text).ToString()) + "/" + G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString())) + "/29")
            Case Else
                payan_mah = Trim(Trim(Val(t3.Text).ToString()) + "/" + G_Frm_M_gozaresh_Hogog_M0A.set_mah(Trim((c1.SelectedIndex + 1).ToString())) + "/30")

        End Select
        Try
            ' Commits any cell still being edited, so the grid values read later include the
            ' user's last change. Any error from the commit is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Val turns empty or non-numeric text into 0, so a blank or non-numeric employment code
        ' stops the save here.
        If Val(t1.Text) = 0 Then

            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        If Val(t3.Text) = 0 Then

            ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error,
                        MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If


        ' name_deh is an extra WHERE fragment. A non-empty TDeh limits the query to set_data's
        ' code_sh, code_b, code_da and code_dy.
        Dim name_deh As String = ""

        If TDeh.Text.Trim <> "" Then


            name_deh = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If
        Dim dt_us As New DataTable
        ' Reads the highest positive Sath value of the current code_karbar from UserD. That level
        ' decides which code column is further restricted below.
        dt_us = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ")
        If dt_us.Rows.Count > 0 Then
            ' Each Sath level from 5 down to 1 adds an IN subquery on one column less: level 5
            ' checks code_dy, level 4 code_da, and so on down to level 1 with code_a. The
            ' subqueries are correlated to p_Ev_Etelaate_Mahane columns, so this fragment fits
            ' only queries on that table.
            If Val(dt_us.Rows(0).Item(0).ToString) = 5 Then
                name_deh &= " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b and p_Ev_Etelaate_Mahane.code_da=code_da and p_Ev_Etelaate_Mahane.code_dy=code_dy  ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 4 Then
                name_deh &= " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b and p_Ev_Etelaate_Mahane.code_da=code_da   ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 3 Then
                name_deh &= " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh and p_Ev_Etelaate_Mahane.code_b=code_b    ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 2 Then
                name_deh &= " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a and p_Ev_Etelaate_Mahane.code_sh=code_sh   ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 1 Then
                name_deh &= " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  p_Ev_Etelaate_Mahane.code_a=code_a   ) "
            End If
        End If
        ' Both the TDeh and Sath restrictions are dropped unless NoeMali is 3.
        If NoeMali <> 3 Then
            name_deh = ""
        End If
        ' Looks up entries for this employment code, year and month that have a positive magdar,
        ' within set_data.code_a plus the name_deh fragment.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val((c1.SelectedIndex)) + 1 & " and magdar>'0'  and code_a='" & set_data.code_a & "'  " & name_deh)
        ' Copies every p_av_moarefi_taahodat row with the source name_taahodat under the new item
        ' name, fixing olaviat and sort at 1005 and parameter at 'taahodatMMa'. The NOT EXISTS
        ' guard on the five code columns skips units that already have the new item, so repeated
        ' saves add no duplicates.
        objDbfunctions.FunQry(" insert into        p_av_moarefi_taahodat  select N'مقرری  ماه اول - معافیت کارکنان' as  name_taahodat, noe_taahodat, code_t, code_m, code_k, code_g, code_sazeman, sabt, flag,1005 as olaviat,'taahodatMMa' as  parameter, 1005 as sort, code_t2, code_v1, code_v2, code_a, code_sh, code_b, code_da, code_dy, code_m1, code_m2,           code_m3 FROM            p_av_moarefi_taahodat WHERE        (name_taahodat = N'بیمه بازنشستگی سهم کار فرما') and not exists (select 1 from p_av_moarefi_taahodat as x where x.name_taahodat = N'مقرری  ماه اول - معافیت کارکنان' and x.code_a = p_av_moarefi_taahodat.code_a and x.code_sh = p_av_moarefi_taahodat.code_sh and x.code_b = p_av_moarefi_taahodat.code_b and x.code_da = p_av_moarefi_taahodat.code_da and x.code_dy = p_av_moarefi_taahodat.code_dy)  ")
        ' Same cloning for p_av_taahodat_khososiat. The duplicate guard here also matches
        ' code_estekhdam, so each employment code gets at most one copy per unit.
        objDbfunctions.FunQry(" insert into        p_av_taahodat_khososiat  select N'مقرری  ماه اول - معافیت کارکنان' as    name_taahodat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, sabt, geyre_faal, sal_etabar, mah_etabar,    moavage_sale_jari, moavage_na_pazir, code_a, code_sh, code_b, code_da, code_dy FROM            p_av_taahodat_khososiat  WHERE        (name_taahodat = N'بیمه بازنشستگی سهم کار فرما') and not exists (select 1 from p_av_taahodat_khososiat as x where x.name_taahodat = N'مقرری  ماه اول - معافیت کارکنان' and x.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam and x.code_a = p_av_taahodat_khososiat.code_a and x.code_sh = p_av_taahodat_khososiat.code_sh and x.code_b = p_av_taahodat_khososiat.code_b and x.code_da = p_av_taahodat_khososiat.code_da and x.code_dy = p_av_taahodat_khososiat.code_dy)  ")
        ' Same cloning for p_taahodat_estekhdam_hesab, guarded per code_estekhdam and unit in the
        ' same way.
        objDbfunctions.FunQry(" insert into        p_taahodat_estekhdam_hesab  select N'مقرری  ماه اول - معافیت کارکنان' as   name_taahodat, code_estekhdam, code_t, code_m, code_k, code_g, code_t2, code_v1, code_v2, code_a, code_sh, code_b, code_da, code_dy, code_m1, code_m2, code_m3 FROM            p_taahodat_estekhdam_hesab  WHERE        (name_taahodat = N'بیمه بازنشستگی سهم کار فرما') and not exists (select 1 from p_taahodat_estekhdam_hesab as x where x.name_taahodat = N'مقرری  ماه اول - معافیت کارکنان' and x.code_estekhdam = p_taahodat_estekhdam_hesab.code_estekhdam and x.code_a = p_taahodat_estekhdam_hesab.code_a and x.code_sh = p_taahodat_estekhdam_hesab.code_sh and x.code_b = p_taahodat_estekhdam_hesab.code_b and x.code_da = p_taahodat_estekhdam_hesab.code_da and x.code_dy = p_taahodat_estekhdam_hesab.code_dy)  ")

        Dim dt_mohasebe As New DataTable


        ' Finds any earlier salary calculation for this employment code in the current unit:
        ' either an earlier month of the same year or any earlier year. Only when one exists does
        ' the previous month need a voucher.
        dt_mohasebe = objDbfunctions.FunQry(" select * from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and ((sal_jari=" & Val(t3.Text) & " and mah_jari<" & Val((c1.SelectedIndex)) + 1 & " )or sal_jari<" & Val(t3.Text) & ")  ")
        ' Takes day 10 of the selected month and shifts it back one month after the calendar
        ' conversion. A mid-month day keeps the shifted date away from month edges, so it lands
        ' inside the preceding month.
        Dim dt_mohasebeAval_shr As String = shamsi_to_miliadi.tabdil(Trim(t3.Text) & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString() & "/10")
        Dim dat_han_mohasebeAval_shr As Date = DateAdd(DateInterval.Month, -1, CDate(dt_mohasebeAval_shr))
        ' The converted-back string is later cut with Mid(…,1,4) and Mid(…,6,2), so it must have
        ' the "yyyy/MM/dd" layout. For example, "1401/12/09" with employment code 7 produces the
        ' key "shr_1401_12_7".
        Dim dt_mohasebeAval_shr2 As String = MiladiToShamsi.tabdil(dat_han_mohasebeAval_shr.Year, dat_han_mohasebeAval_shr.Month, dat_han_mohasebeAval_shr.Day)
        If dt_mohasebe.Rows.Count > 0 Then

            Dim noe_atf2 As String = Trim("shr_" & Mid(dt_mohasebeAval_shr2, 1, 4) & "_" & Mid(dt_mohasebeAval_shr2, 6, 2) & "_" & Trim(t1.Text))
            ' Looks for sanad_kol voucher lines carrying the previous month's noe_atf key in the
            ' current unit. The key is quoted with doubled apostrophes.
            dt = objDbfunctions.FunQry("select code_s,date_s,sharh_articl,code_h,name_t as name_h ,mab_bad as bad,mab_bas as bas,code_g,code_k,code_m,code_t from sanad_kol where noe_atf='" & noe_atf2.Replace("'", "''") & "'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    order by r ")
            ' A missing previous-month voucher blocks the save only when both
            ' SabtHogogBadonSanadMAhGAbl and SabtHogogBadonSanadMAhGAblEstekhdam are False.
            ' Setting either one lets the calculation go ahead.
            If dt.Rows.Count < 1 And SabtHogogBadonSanadMAhGAbl = False And SabtHogogBadonSanadMAhGAblEstekhdam = False Then
                ShowMessage(1, "برای ماه قبل سند ثبت نشده است", "خطا ",
                            MessageBoxButtons.OK, MessageBoxIcon.Error,
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t1.Focus()

                Exit Sub

            End If
        End If


        ' Rebuilds name_deh from scratch with the same TDeh and Sath rules. This time the
        ' subqueries are correlated to personel_motabar_mahane, because the next query reads from
        ' that function. The fragment built earlier would refer to the wrong table.
        name_deh = ""

        If TDeh.Text.Trim <> "" Then


            name_deh = " and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
        End If

        dt_us = objDbfunctions.FunQry_sys("select max(Sath) from UserD where    Id='" & set_data.code_karbar & "' and Sath>'0'  ")
        If dt_us.Rows.Count > 0 Then
            If Val(dt_us.Rows(0).Item(0).ToString) = 5 Then
                name_deh &= " and code_dy in( select  code_dy from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy  ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 4 Then
                name_deh &= " and code_da in( select  code_da from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da   ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 3 Then
                name_deh &= " and code_b in( select  code_b from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b    ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 2 Then
                name_deh &= " and code_sh in( select  code_sh from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a and personel_motabar_mahane.code_sh=code_sh   ) "
            End If
            If Val(dt_us.Rows(0).Item(0).ToString) = 1 Then
                name_deh &= " and code_a in( select  code_a from Fensaro_SysAll.dbo.UserD where Id='" & set_data.code_karbar & "' and  personel_motabar_mahane.code_a=code_a   ) "
            End If
        End If
        If NoeMali <> 3 Then
            name_deh = ""
        End If
        Dim dt_personel_motabar As New DataTable
        ' Selects, from personel_motabar_mahane over aval_mah to payan_mah, personnel of this
        ' employment code who have no positive normal-work or entitled-leave entries this month.
        ' It also leaves out personnel with an active g_fal flag whose DateG_fal is on or before
        ' akhar_mah.
        dt_personel_motabar = objDbfunctions.FunQry("select code_p from personel_motabar_mahane('" & aval_mah & "','" & payan_mah & "') where code_estekhdam=" & Val(t1.Text) & "  and code_p not in(select code_p from p_Ev_Etelaate_Mahane where code_estakhdam='" & Val(t1.Text) & "'     and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy    " & name_deh & "    AND sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "'  and (name like N'%کارکرد عادی%' or name like N'%مرخصی استحقاقی%') and magdar>'0' )  and code_p not in (select code_p from p_etlate_persnel where g_fal='1' and DateG_fal<='" & akhar_mah & "'   and personel_motabar_mahane.code_a=code_a   and personel_motabar_mahane.code_sh=code_sh and personel_motabar_mahane.code_b=code_b and personel_motabar_mahane.code_da=code_da and personel_motabar_mahane.code_dy=code_dy    " & name_deh & "  )  " & name_deh)
        ' An effective-work (name_mazaya) formula must be defined in p_avmazaya_mohasebat for this
        ' employment code and unit. Without one, the save stops.
        dt_personel_motabar = objDbfunctions.FunQry(" SELECT ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam=" & Val(t1.Text) & "  and   name_mazaya=N'کارکرد موثر'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")
        If dt_personel_motabar.Rows.Count < 1 Then
            ShowMessage(1, "برای کارکرد موثر خصوصیات ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub

        End If


        ' Finds the fiscal-year code whose shoro to payan range contains the first day of the
        ' month. The dates are compared as strings, which orders correctly only while both sides
        ' keep the same fixed-width year/month/day layout.
        dt = objDbfunctions.FunQry("select code from p_sal_mali where shoro<='" & Trim(t3.Text).Replace("'", "''") & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString() & "/01' and payan>='" & Trim(t3.Text).Replace("'", "''") & "/" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString() & "/01'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")
        Dim salmali As Integer = 0
        ' If no fiscal year matches, salmali stays 0. The calendar query below then finds nothing,
        ' and the save stops with the missing work calendar message.
        If dt.Rows.Count > 0 Then

            salmali = Val(dt.Rows(0).Item(0).ToString)
        End If

        ' Requires at least one p_tagvim_datagrid row for this fiscal year, employment code, unit
        ' and month with positive saat or dagige. The fiscal year must also lie within year/01/01
        ' to year/12/30.
        dt = objDbfunctions.FunQry("select salmali from p_tagvim_datagrid where  salmali='" & salmali & "' and code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and mah='" & Val(c1.SelectedIndex + 1).ToString & "' and (saat> '0' or  dagige> '0' )and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and salmali in (select code from p_sal_mali where  shoro>='" & Trim(t3.Text).Replace("'", "''") & "/01/01' and  payan<='" & Trim(t3.Text).Replace("'", "''") & "/12/30'and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )  ")

        If dt.Rows.Count < 1 Then

            ShowMessage(1, "برای ماه فوق تقویم کاری ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub

        End If

        ' With NoeMali = 0 the check for an already registered salary voucher is skipped entirely.
        ' The key has the form "shr_<year>_<month>_<employment code>".
        If NoeMali <> 0 Then
            Dim noe_atf As String = Trim("shr_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString() & "_" & Trim(t1.Text))
            Dim noe_atf_ino As String = Trim("sph_" & Trim(t3.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString())
            If TDeh.Text <> "" Then

                ' With a unit chosen in TDeh, only that unit's sanad2 rows are searched. An
                ' existing voucher blocks the save only while set_data.BSH is 0.
                dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & noe_atf.Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ")
                If dt.Rows.Count > 0 And set_data.BSH = 0 Then
                    ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End If

            Else
                ' Without TDeh the key is searched in every unit, and each match brings its
                ' dehyari name. The names are joined with " , " so the error message lists every
                ' unit that already has the voucher.
                dt = objDbfunctions.FunQry("select DISTINCT  noe_atf,(select name_dy from dehyari where a.code_dy=code_dy and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_a=code_a) as n  from sanad2 as a where noe_atf = '" & noe_atf.Replace("'", "''") & "'   ")

                If dt.Rows.Count > 0 And set_data.BSH = 0 Then
                    Dim name_dehyari As String = ""
                    For i = 0 To dt.Rows.Count - 1
                        If i = 0 Then
                            name_dehyari = dt.Rows(i).Item(1).ToString.Trim


                        Else

                            name_dehyari &= " , " & dt.Rows(i).Item(1).ToString.Trim
                        End If
                    Next
                    If name_dehyari <> "" Then
                        ShowMessage(1, "برای دهیاری " & name_dehyari & " سند حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End If

                End If

            End If
        End If


        ' code_p_grid narrows the later deletes and the final update to the personnel shown in the
        ' grid. Rows 1 to 3 holding 12, 15 and 20 give " and code_p in (12,15,20) ". The values go
        ' in unquoted, and row 0 is left out, just as the main loop also starts at 1.
        Dim code_p_grid As String = ""
        ' When NoeMali is 3, code_p_grid stays empty, so the deletes and the update cover every
        ' code_p of the employment code and month.
        If NoeMali <> 3 Then

            For G = 1 To DataGridView1.Rows.Count - 1
                If G = 1 Then
                    code_p_grid = Trim(DataGridView1.Rows(G).Cells(9).Value.ToString)
                Else
                    code_p_grid &= "," & Trim(DataGridView1.Rows(G).Cells(9).Value.ToString)
                End If
            Next
            If code_p_grid <> "" Then
                code_p_grid = "  and code_p in (" & code_p_grid & ") "

            End If
        End If


        ' Answering No ends the save after all checks have passed but before any calculation runs.
        If ShowMessage(1, "آیا می خواهید محاسبه انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question,
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim oper As Boolean = False
        Dim test_sabt As Boolean = True

        Dim code_p_ha As String = ""
        ' code_estakhdamGabli lives on G_Frm_M_gozaresh_Hogog_M0A and is reset once before the
        ' loop. Calculations within this save therefore start from 0.
        G_Frm_M_gozaresh_Hogog_M0A.code_estakhdamGabli = 0
        For i As Integer = 1 To DataGridView1.Rows.Count - 1
            ' Rows whose Cells(11) is already True are skipped entirely. Cells(11) is refreshed at
            ' the end of each processed row.
            If DataGridView1.Rows(i).Cells(11).Value = False Then
                G_Frm_M_gozaresh_Hogog_M0A.TestHogogPaye = True
                ' Points the shared set_data at this row's unit, taken from Cells(3) to Cells(7),
                ' so every set_data-based query in this iteration targets that unit. Each exit
                ' below therefore puts back the form's own code_a to code_dy.
                set_data.code_a = Trim(DataGridView1.Rows(i).Cells(3).Value.ToString)
                set_data.code_sh = Trim(DataGridView1.Rows(i).Cells(4).Value.ToString)
                set_data.code_b = Trim(DataGridView1.Rows(i).Cells(5).Value.ToString)
                set_data.code_da = Trim(DataGridView1.Rows(i).Cells(6).Value.ToString)
                set_data.code_dy = Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)
                set_data.setSalmali(DateSalentekhabi)
                code_p = Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)
                ' Removes this person's entries for the same month and unit that were recorded
                ' under a different employment code. A person then has entries only under the code
                ' being calculated.
                objDbfunctions.FunQry(" delete from p_Ev_Etelaate_Mahane where code_p='" & code_p & "' and   code_estakhdam<>" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ")

                Dim dt_mohasebe_p As New DataTable


                dt_mohasebe_p = objDbfunctions.FunQry("select code_p from p_M_Mohasebe_Hogog where  code_p='" & code_p & "'    and   code_estakhdam='" & Val(t1.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    AND sal_jari='" & Val(t3.Text) & "' and mah_jari='" & Val(c1.SelectedIndex + 1).ToString & "'  ")
                ' Calculation runs only when p_M_Mohasebe_Hogog has no row yet for this person,
                ' employment code, unit, year and month. Already calculated rows go straight to
                ' the tick refresh below.
                If dt_mohasebe_p.Rows.Count < 1 Then
                    ' id_max and sum_moavag are reset before each person's adjustments and salary
                    ' are computed.
                    id_max = G_Frm_M_gozaresh_Hogog_M0A.max_id()
                    oper = True
                    sum_moavag = 0
                    ' mohasebe_moavage is set True only for the duration of sabt_moavageAll and
                    ' turned off right after. Code that reads the flag can tell an adjustment pass
                    ' from a normal calculation.
                    G_Frm_M_gozaresh_Hogog_M0A.mohasebe_moavage = True
                    sabt_moavageAll(code_p, DataGridView1.Rows(i).Cells(1).Value.ToString)
                    G_Frm_M_gozaresh_Hogog_M0A.mohasebe_moavage = False

                    Try
                        ' A failure in frm_lode_aval shows the exception message and moves on to
                        ' the next grid row. The person stays unticked, and the rows already done
                        ' are kept.
                        G_Frm_M_gozaresh_Hogog_M0A.frm_lode_aval(Trim(t3.Text), (Val(c1.SelectedIndex) + 1).ToString, Val(t1.Text), code_p)
                    Catch ex As Exception
                        ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Continue For

                    End Try


                    Try
                        ' olaviat_hokm is assigned from Cells(1) just before frm_lode, so that
                        ' shared field holds this row's value during the call.
                        G_Frm_M_gozaresh_Hogog_M0A.olaviat_hokm = DataGridView1.Rows(i).Cells(1).Value.ToString
                        G_Frm_M_gozaresh_Hogog_M0A.frm_lode(code_p, DataGridView1.Rows(i).Cells(10).Value.ToString, Trim(t3.Text), (Val(c1.SelectedIndex) + 1).ToString, Val(t1.Text), DataGridView1.Rows(i).Cells(1).Value.ToString)
                    Catch ex As Exception
                        ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Continue For

                    End Try
                    ' A non-empty test_koli_abartat_sharti after frm_lode names the faulty
                    ' conditional expressions. The month's calculation and adjustment rows for
                    ' this employment code and unit are then deleted, limited by code_p_grid when
                    ' it is set, and the whole save ends without the final update.
                    If G_Frm_M_gozaresh_Hogog_M0A.test_koli_abartat_sharti <> "" Then
                        'abartat_sharti
                        ShowMessage(1, " عبارات شرطی عوامل حقوقی (" & G_Frm_M_gozaresh_Hogog_M0A.test_koli_abartat_sharti & ") نادرست می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                        ' Adjustment rows are keyed by sal_moaser and mah_moaser instead of
                        ' sal_jari and mah_jari. The same year and month values are used for both
                        ' tables.
                        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & code_p_grid)
                        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & code_p_grid)

                        set_data.code_a = code_a
                        set_data.code_sh = code_sh
                        set_data.code_b = code_b
                        set_data.code_da = code_da
                        set_data.code_dy = code_dy
                        set_data.setSalmali(DateSalentekhabi)
                        Exit Sub


                    End If


                    ' A False result from the insurance wage check only produces an information
                    ' message, and only when Cells(13) or Cells(14) is positive. The row's
                    ' calculation is kept and the loop continues.
                    If G_Frm_M_gozaresh_Hogog_M0A.test_hadagal_hadaksar_mabalg_mashmol_bime = False And (Val(DataGridView1.Rows(i).Cells(13).Value.ToString) > 0 Or Val(DataGridView1.Rows(i).Cells(14).Value.ToString) > 0) Then


                        ShowMessage(1, "مبلغ دستمزد روزانه بیمه تامین اجتماعی  پرسنل " & code_p & "  از حداقل حقوق کوچکتر می باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                    End If



                    ' When mohasebe_hogog comes back False, the save stops without a message of
                    ' its own. Only the shared unit codes are restored.
                    If G_Frm_M_gozaresh_Hogog_M0A.mohasebe_hogog = False Then

                        set_data.code_a = code_a
                        set_data.code_sh = code_sh
                        set_data.code_b = code_b
                        set_data.code_da = code_da
                        set_data.code_dy = code_dy
                        set_data.setSalmali(DateSalentekhabi)
                        Exit Sub

                    End If
                    ' Effective work longer than the work calendar rolls back this employment
                    ' code's month results, just like the conditional-expression failure above,
                    ' and ends the save.
                    If G_Frm_M_gozaresh_Hogog_M0A.test_karkart_moaser_ba_tagvim = False Then
                        ShowMessage(1, "کارکرد موثر پرسنل " & code_p & " از تقویم کاری بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

                        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & code_p_grid)
                        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Moavage where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_moaser=" & Val(t3.Text) & " and mah_moaser=" & Val(c1.SelectedIndex) + 1 & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   " & code_p_grid)

                        set_data.code_a = code_a
                        set_data.code_sh = code_sh
                        set_data.code_b = code_b
                        set_data.code_da = code_da
                        set_data.code_dy = code_dy
                        set_data.setSalmali(DateSalentekhabi)
                        Exit Sub


                    End If
                    ' Negative net pay does not stop the loop. The person's code_p is collected
                    ' into a list joined with "_", such as "12_15", and reported once after the
                    ' loop.
                    If G_Frm_M_gozaresh_Hogog_M0A.khalese_pardakhti < 0 Then
                        test_sabt = False
                        If code_p_ha = "" Then
                            code_p_ha = code_p
                        Else
                            code_p_ha &= "_" & code_p
                        End If
                    End If
                End If
                If test_sabt = False Then

                    test_sabt = True

                End If

                Try
                    ' Re-reads the month's calculated code_p values for the current unit and
                    ' filters them on this row's Cells(9). The tick in Cells(11) then shows
                    ' whether a calculation row now exists. Any error here is ignored, so it
                    ' cannot stop the loop.
                    If DataGridView1.Rows.Count > 0 And DataGridView1.Columns.Count > 3 Then


                        Dim dt_mohasebe_count As New DataTable

                        dt_mohasebe_count = objDbfunctions.FunQry("select code_p from p_M_Mohasebe_Hogog where code_estakhdam=" & Val(t1.Text) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "  ")
                        dt_mohasebe_count.DefaultView.RowFilter = "  code_p='" & Trim(DataGridView1.Rows(i).Cells(9).Value.ToString) & "' "
                        If dt_mohasebe_count.DefaultView.Count > 0 Then
                            DataGridView1.Rows(i).Cells(11).Value = True
                        Else
                            DataGridView1.Rows(i).Cells(11).Value = False

                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        Next
        ' The negative net pay list is shown after all rows are processed. The saved calculations
        ' stay in place.
        If code_p_ha <> "" Then
            ShowMessage(1, "خالص پرداختی پرسنل " & code_p_ha & " منفی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
        Try
            ' Marks the month's entries for this employment code as saved, with sabt '1' and flag
            ' '0'. MohasebeMoavage takes CheckBox1's Boolean converted to text. This update is not
            ' limited by unit codes, only by code_p_grid. A False return from funNonQry is turned
            ' into an exception carrying strerr.
            If Not objDbfunctions.funNonQry(" update p_Ev_Etelaate_Mahane set  sabt='1',flag='0',MohasebeMoavage='" & CheckBox1.Checked & "' where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & "" & code_p_grid) Then Throw New Exception(objDbfunctions.strerr)

            ' set_sabt runs only after the update succeeds. A failed update shows its message and
            ' skips it.
            set_sabt()
        Catch ex As Exception
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try
        ' Restores the shared set_data unit codes and fiscal year from the form's own fields. The
        ' Catch repeats the same steps, so a failed restore gets one more attempt before any
        ' exception leaves sabt.
        Try
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
        Catch ex As Exception
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)

        End Try
    End Sub

End Class
