' Computes one amount for one employee row and one column of DataGridView1, writes it into that
' cell, and adds it to class-level running totals such as sum_mazaya, maliat_masmol, bime_masmol,
' bime_mashmol_baznashastagi and mogarrymahaval. The column header text is the item name, and its
' catalogue type picks one of three paths: a value entered for the month, an amount from the
' person's current decree prorated by days, or a "~"-separated formula whose tokens are replaced
' by looked-up numbers and then evaluated. Fields such as sal, mah, the code_* keys,
' karkard_moaser, gaybat, dt_HM and dt_HKT must be set before each call. karkard_moaser is saved
' on entry and written back at several exits.
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports Fensaro.set_data
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports System.Math

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' rows is the grid row whose column 0 holds the person code (code_p) that filters almost every
    ''' query. column is the grid column whose trimmed header is the item name and whose row-0 cell
    ''' holds the code_makhfi that picks the item's property row, so row 0 of the grid must carry
    ''' those codes. Nothing is returned; the results are the cell's Value, Tag and ToolTipText and
    ''' the totals it adds into. Calling it twice for the same cell adds the amount to the totals
    ''' twice.
    ''' </summary>
    Private Sub mazaya(ByVal rows As Integer, ByVal column As Integer)
        Dim hozor As Integer
        Dim tatili As Integer
        Dim gaybat_mozaf As Integer
        Dim hoghogh_mabna As Integer
        Dim aelemandi As Integer
        Dim fogholadeh_shoghl As Integer
        Dim mazaya_non As Integer
        Dim mazaya_eydi As Integer
        Dim mazaya_eydi_padash As Integer
        Dim mazaya_payankar As Integer
        Dim mazaya_mandeMorkhasi As Integer
        Dim mablagh_hoghogh_mabna As Integer

        ' Entry value of karkard_moaser. Later steps overwrite the field: a full month when no
        ' days were worked, or karkard_moaserAliAli for one header. The early returns and the end
        ' of the routine copy this value back when set_narmafzar.NoeMali is not 3.
        Dim out_moaser As Double = karkard_moaser
        If Trim(DataGridView1.Columns(column).HeaderText) = "فوق العاده مدرک تحصیلی" Then
            hozor = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "ماموریت با بیتوته" Then
            tatili = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "ماموریت بدون بیتوته" Then
            gaybat_mozaf = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "حقوق پایه" Then
            hoghogh_mabna = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "کمک هزینه عائله مندی" Then
            aelemandi = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "فوق العاده شغل" Then
            fogholadeh_shoghl = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "جیره نقدی" Then
            mazaya_non = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "عیدی" Then
            mazaya_eydi = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "عیدی و پاداش" Then
            mazaya_eydi_padash = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "پایان کار" Then
            mazaya_payankar = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "مانده مرخصی" Then
            mazaya_mandeMorkhasi = 0
        End If
        If Trim(DataGridView1.Columns(column).HeaderText) = "حقوق مبنا" Then
            mablagh_hoghogh_mabna = 0
        End If
        ' type_moavage and mablagh_moavage stay 0 unless the decree query below finds a row.
        ' type_moavage can be replaced later inside the "Maz" formula branch.
        Dim type_moavage As Integer = 0
        Dim mablagh_moavage As Double = 0
        Dim dt_moavage As New DataTable
        ' Both branches run the same query and differ only in which form supplies @date_sodor.
        ' When F_Frm_Ev_Etelaate_Mahane_Fardi2 is visible its controls are used, otherwise those
        ' of F_Frm_Ev_Etelaate_Mahane2, with "/31" appended so issue dates up to the last possible
        ' day of the chosen month match. Only the decree row with the highest olaviat among the
        ' listed decree names is kept, and it must also be executed by date_payan and have a
        ' date_atabar that is blank, null, inside the month or later than date_shoro.
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            dt_moavage = FillTable(" select NoeKar,Troz from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or  name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات' or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت' or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'   )") & "  and date_sodor<= @date_sodor" & "  and date_ejra<= '" & date_payan & "' and(  date_atabar > '" & date_shoro & "%'  or date_atabar like '" & date_payan.Replace("/31", "") & "%'   or date_atabar='' or date_atabar is null )   )", "@date_sodor", F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1) & "/31")
        Else
            dt_moavage = FillTable(" select NoeKar,Troz from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or  name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات' or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت'  or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  )") & "  and date_sodor<= @date_sodor" & "  and date_ejra<= '" & date_payan & "' and(   date_atabar > '" & date_shoro & "%'  or date_atabar like '" & date_payan.Replace("/31", "") & "%'   or date_atabar='' or date_atabar is null )   )", "@date_sodor", F_Frm_Ev_Etelaate_Mahane2.t3.Text & "/" & set_mah(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & "/31")
        End If
        ' Only the first returned row is read. Val turns non-numeric NoeKar or Troz text into 0,
        ' the same as having no row.
        If dt_moavage.Rows.Count > 0 Then
            type_moavage = Val(dt_moavage.Rows(0).Item(0).ToString)
            mablagh_moavage = Val(dt_moavage.Rows(0).Item(1).ToString)
        End If
        Dim dt_moavage_mazaya As New DataTable
        ' Kept separately so the hard-coded basis overrides in the "حکمی" case can test the item
        ' name without re-reading the header.
        Dim nameMazaya As String = Trim(DataGridView1.Columns(column).HeaderText)
        ' Gets the item's type (noe_mazaya) from the catalogue for this organisation key. Names
        ' equal to "کارکرد موثر" are excluded, so a column with that header never finds a row and
        ' returns at the next check.
        dt_moavage_mazaya = objDbfunctions.FunQry("select noe_mazaya from p_av_moarefi_mazaya where name_mazaya=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and name_mazaya<>N'کارکرد موثر'", ClsFunction.DataType.DataTable)
        ' No catalogue row means the column is not a known item. karkard_moaser is written back
        ' and the cell keeps whatever it held.
        If dt_moavage_mazaya.Rows.Count < 1 Then
            If Not set_narmafzar.NoeMali = 3 Then
                karkard_moaser = out_moaser
            End If
            Exit Sub
        Else
            ' For "عیدی و پاداش" outside NoeMali 3, processing continues only if some catalogue
            ' row with that name has type "ورودی". This lookup has no code_* filter, so a row from
            ' any organisation satisfies it. Otherwise the routine returns with the cell
            ' untouched.
            If Trim(DataGridView1.Columns(column).HeaderText) = "عیدی و پاداش" And Not set_narmafzar.NoeMali = 3 Then
                If Not set_narmafzar.NoeMali = 3 Then
                    karkard_moaser = out_moaser
                End If

                Dim dt_20sale_gozashtade As New DataTable
                dt_20sale_gozashtade = objDbfunctions.FunQry("select name_mazaya from  p_av_moarefi_mazaya where  name_mazaya=N'عیدی و پاداش' and noe_mazaya=N'ورودی' ", ClsFunction.DataType.DataTable)
                If dt_20sale_gozashtade.Rows.Count < 1 Then
                    Exit Sub
                End If
            End If
        End If

        ' Snapshots taken after the catalogue checks. The "حکمی" case copies them back into
        ' karkard_moaser, karkard_moaserAliAli and gaybat when it finishes. The zero-work branch
        ' below changes both fields first, so these hold the values from before that change.
        Dim out_moaser_aliAli As Double = karkard_moaser
        Dim out_gaybat As Double = gaybat
        ' Handles zero effective work days for any item whose type is not "ورودی". Items whose
        ' header is not in the list below return with the cell unchanged. Listed items carry on
        ' and are computed as if the whole month had been worked.
        If karkard_moaser = 0 And Not dt_moavage_mazaya.Rows(0).Item(0).ToString.Trim = "ورودی" Then
            ' Headers outside this list leave here after karkard_moaser is written back (unless
            ' NoeMali is 3). Their cell, Tag and tooltip keep whatever values were there before
            ' the call.
            If Not Trim(DataGridView1.Columns(column).HeaderText) = "عیدی" And Not Trim(DataGridView1.Columns(column).HeaderText) = "پاداش" And Not Trim(DataGridView1.Columns(column).HeaderText) = "عیدی و پاداش" And Not Trim(DataGridView1.Columns(column).HeaderText) = "پایان کار" And Not Trim(DataGridView1.Columns(column).HeaderText) = "کمک هزینه عائله مندی" And Not Trim(DataGridView1.Columns(column).HeaderText) = "بن کارگری" And Not Trim(DataGridView1.Columns(column).HeaderText) = "حق بن" And Not Trim(DataGridView1.Columns(column).HeaderText) = "اضافه کاری" And Not Trim(DataGridView1.Columns(column).HeaderText) = "حقوق مبنا" Then
                If Not set_narmafzar.NoeMali = 3 Then
                    karkard_moaser = out_moaser
                End If

                Exit Sub
            End If
            ' For the listed headers, gaybat is cleared. Unless NoeMali is 3, karkard_moaser
            ' becomes set_data.setrozmar(mah), so day-based bases and formulas see a full month.
            ' gaybat gets its saved value back only at the end of the "حکمی" case.
            gaybat = 0
            If Not set_narmafzar.NoeMali = 3 Then
                karkard_moaser = set_data.setrozmar(Val(mah))
            End If
            ' With NoeMali 3, the "کمک هزینه عائله مندی" column is skipped when no days were
            ' worked. The same happens with NoeMali 1 and any name_shercat other than "سازمان
            ' نمونه". The NoeMali 1 return comes after karkard_moaser was replaced by the full
            ' month and does not write it back.
            If set_narmafzar.NoeMali = 3 And Trim(DataGridView1.Columns(column).HeaderText) = "کمک هزینه عائله مندی" Then

                Exit Sub
            End If
            If set_narmafzar.NoeMali = 1 And Trim(DataGridView1.Columns(column).HeaderText) = "کمک هزینه عائله مندی" And Not set_data.name_shercat = "سازمان نمونه" Then

                Exit Sub
            End If
        End If

        ' This header uses the separate day count in karkard_moaserAliAli for every basis and
        ' formula below. The "حکمی" case resets both day fields to out_moaser_aliAli afterwards.
        If Trim(DataGridView1.Columns(column).HeaderText) = "فوق العاده مدرک تحصیلی" Then
            karkard_moaser = karkard_moaserAliAli
        End If


        ' These flags route the finished amount. Each one that is True adds the amount to one
        ' family of totals (tax, insurance, pension, anbashtgar). The code_estakhdam-specific
        ' daily-wage totals are fed only when estegrar is set.
        Dim dt_moaf As New DataTable
        Dim moaf_isr_calc As Boolean = False
        Dim moaf_isr_count As Boolean = False
        Dim if_bazneshastagi As Boolean = False
        Dim if_anbashtgar As Boolean = False
        Dim if_estegrarar As Boolean = False

        Dim code_masmol_mohsebe_moaf_isr As String = ""
        ' Reads the item's property row for this employment code (code_estakhdam) and for the
        ' code_makhfi held in row 0 of this column. maliat, bime, bazneshastegi, anbashtgar and
        ' estegrar decide which totals receive the amount. mabnaye_mohasebe gives the proration
        ' basis used by the "حکمی" case.
        dt_moaf = objDbfunctions.FunQry("select maliat,bime,mabnaye_mohasebe,bazneshastegi,anbashtgar,moavage_sale_jari,moavage_na_pazir,estegrar from p_av_mazaya_khososiat where name_mazaya=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi='" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & "'", ClsFunction.DataType.DataTable)
        ' Without a property row every flag stays False and the basis stays empty. The amount then
        ' reaches only the cell and sum_mazaya, and a "حکمی" item gets 0 unless a hard-coded
        ' override below sets a basis.
        If dt_moaf.Rows.Count > 0 Then
            moaf_isr_calc = dt_moaf.Rows(0).Item(0)
            moaf_isr_count = dt_moaf.Rows(0).Item(1)
            code_masmol_mohsebe_moaf_isr = Trim(dt_moaf.Rows(0).Item(2).ToString)
            if_bazneshastagi = dt_moaf.Rows(0).Item("bazneshastegi")
            if_anbashtgar = dt_moaf.Rows(0).Item("anbashtgar")
            if_estegrarar = dt_moaf.Rows(0).Item("estegrar")

            Dim calc_moavage As Boolean = False
            ' When mohasebe_moavage is set and the item is flagged moavage_na_pazir, the amount is
            ' not computed but copied from stored results for this person, item, year and month.
            ' The first source is the newest p_M_Mohasebe_Moavage row (highest id), with
            ' p_M_Mohasebe_Hogog as the fallback. Rows are matched on a noe_amalkar that starts
            ' with the first character of the column's Name.
            If mohasebe_moavage = True Then
                If dt_moaf.Rows(0).Item("moavage_na_pazir") = True Then

                    Dim dt_moavage_mashmol As New DataTable
                    dt_moavage_mashmol = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%' and id in (select max(id) from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%')  ", ClsFunction.DataType.DataTable)
                    ' Falls back to p_M_Mohasebe_Hogog with the same filters but no max(id)
                    ' restriction. If that table returns several rows, only the first is used.
                    If dt_moavage_mashmol.Rows.Count < 1 Then
                        dt_moavage_mashmol = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%'", ClsFunction.DataType.DataTable)

                    End If
                    ' The copied value goes into the cell and into the same totals a computed
                    ' value would reach. Tag and tooltip are cleared because there is no formula
                    ' to show. Within this branch mohasebe_moavage is True, so of the two
                    ' anbashtgar totals only mogarrymahaval_gabl changes.
                    If dt_moavage_mashmol.Rows.Count > 0 Then
                        DataGridView1.Rows(rows).Cells(column).Value = Val(dt_moavage_mashmol.Rows(0).Item(0).ToString)
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_mazaya = sum_mazaya + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString))
                        If moaf_isr_calc = True Then
                            maliat_masmol = (maliat_masmol + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString)))
                            maliat_masmolFormul = maliat_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            maliat_masmolMohasebe = maliat_masmolMohasebe + " + " + dt_moavage_mashmol.Rows(0).Item(0).ToString
                            maliat_masmol_asli = maliat_masmol_asli + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString))
                        End If
                        If moaf_isr_count = True Then


                            bime_masmol = (bime_masmol + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString)))
                            bime_masmolAsli = bime_masmolAsli + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString))
                            bime_masmolFormul = bime_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            bime_masmolMahsol = bime_masmolMahsol + " + " + dt_moavage_mashmol.Rows(0).Item(0).ToString
                        End If
                        If if_bazneshastagi = True Then
                            bime_mashmol_baznashastagi = (bime_mashmol_baznashastagi + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString)))
                            bime_mashmol_baznashastagiFormul = bime_mashmol_baznashastagiFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            bime_mashmol_baznashastagiMohasebe = bime_mashmol_baznashastagiMohasebe + " + " + dt_moavage_mashmol.Rows(0).Item(0).ToString
                        End If

                        If if_anbashtgar = True And mohasebe_moavage = False Then
                            mogarrymahaval = mogarrymahaval + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString))
                        End If
                        If if_anbashtgar = True Then
                            mogarrymahaval_gabl = mogarrymahaval_gabl + (Val(dt_moavage_mashmol.Rows(0).Item(0).ToString))
                        End If
                        calc_moavage = True
                    Else
                        DataGridView1.Rows(rows).Cells(column).Value = 0
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        calc_moavage = True
                    End If
                End If
                If dt_moaf.Rows(0).Item("moavage_sale_jari") = True Then


                    If Not Val(sal) = Val(sal) Then
                        Dim dt_moavage_mashmol_sal_jari As New DataTable
                        dt_moavage_mashmol_sal_jari = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%' and id in (select max(id) from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%')  ", ClsFunction.DataType.DataTable)
                        If dt_moavage_mashmol_sal_jari.Rows.Count < 1 Then
                            dt_moavage_mashmol_sal_jari = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim(DataGridView1.Columns(column).HeaderText.ToString) & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(DataGridView1.Columns(column).Name.ToString), 1, 1) & "%'", ClsFunction.DataType.DataTable)
                        End If
                        If dt_moavage_mashmol_sal_jari.Rows.Count > 0 Then
                            DataGridView1.Rows(rows).Cells(column).Value = Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString)
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_mazaya = sum_mazaya + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString))
                            If moaf_isr_calc = True Then
                                maliat_masmol = (maliat_masmol + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString)))
                                maliat_masmolFormul = maliat_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                                maliat_masmolMohasebe = maliat_masmolMohasebe + " + " + dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString
                                maliat_masmol_asli = maliat_masmol_asli + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString))
                            End If
                            If moaf_isr_count = True Then


                                bime_masmol = (bime_masmol + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString)))
                                bime_masmolAsli = bime_masmolAsli + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString))
                                bime_masmolFormul = bime_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                                bime_masmolMahsol = bime_masmolMahsol + " + " + dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString
                            End If
                            If if_bazneshastagi = True Then
                                bime_mashmol_baznashastagi = (bime_mashmol_baznashastagi + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString)))
                                bime_mashmol_baznashastagiFormul = bime_mashmol_baznashastagiFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                                bime_mashmol_baznashastagiMohasebe = bime_mashmol_baznashastagiMohasebe + " + " + dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString
                            End If

                            If if_anbashtgar = True And mohasebe_moavage = False Then
                                mogarrymahaval = mogarrymahaval + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString))
                            End If
                            If if_anbashtgar = True Then
                                mogarrymahaval_gabl = mogarrymahaval_gabl + (Val(dt_moavage_mashmol_sal_jari.Rows(0).Item(0).ToString))
                            End If
                            calc_moavage = True
                        Else
                            DataGridView1.Rows(rows).Cells(column).Value = 0
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            calc_moavage = True
                        End If
                    End If
                End If
            End If

            ' A stored-value path was taken, so the type-specific computation below must not run
            ' and add the item a second time. karkard_moaser is written back before returning.
            If calc_moavage = True Then


                If Not set_narmafzar.NoeMali = 3 Then
                    karkard_moaser = out_moaser
                End If

                Exit Sub
            End If
        End If
        ' calkol will hold the earlier decree number and fix_day the number of days of the month
        ' before the current decree took effect. Both stay empty or 0 unless the current decree
        ' starts inside the month.
        Dim calkol As String = ""
        Dim fix_day As Integer = 0
        Dim prtCode As String = 0
        Dim mablagh_moaf_isr_calc As Integer = 0
        Dim prtNo As Integer = 0
        Dim code_saretar As String = ""
        ' dt_HM is read as a list of decree numbers, with the current decree in row 0 and an
        ' earlier one in row 1 when present. A non-empty sh_hokmMoavage on
        ' F_Frm_Ev_Etelaate_Mahane2 replaces the current number but not its date_ejra.
        If dt_HM.Rows.Count > 0 Then
            code_saretar = Trim(dt_HM.Rows(0).Item(0).ToString)
            If Not F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage = "" Then
                code_saretar = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
            End If
            Dim date_ejra As String = Trim(dt_HM.Rows(0).Item("date_ejra").ToString)
            ' Proration applies only when the current decree's date_ejra is strictly after day 01
            ' of the month and before setmaxdate. The dates are compared as text, which orders
            ' correctly only for fixed-width year/month/day strings. A decree starting on day 01
            ' or earlier pays the whole month at its own rate.
            If date_ejra > sal.ToString & "/" & set_mah(mah) & "/01" And date_ejra < setmaxdate(sal, mah) Then

                If dt_HM.Rows.Count > 1 Then
                    calkol = Trim(dt_HM.Rows(1).Item(0).ToString)
                    ' Substring(8, 2) takes the day from a yyyy/mm/dd string, and one is
                    ' subtracted so fix_day counts the days before it. For example, a date ending
                    ' in "/11" gives fix_day 10: the earlier decree pays 10/30 and the current one
                    ' 20/30 under the fixed basis.
                    fix_day = Val(date_ejra.Substring(8, 2)) - 1
                    prtCode = Val(set_Roz(mah)) - fix_day
                End If

            End If
        End If
        Dim dt_onvanhokm As New DataTable
        Dim dsstkhsp As New DataTable

        ' The catalogue type of the item chooses how the amount is produced. A type matching none
        ' of the three cases leaves the cell untouched and only restores karkard_moaser at the
        ' end.
        Select Case Trim(dt_moavage_mazaya.Rows(0).Item(0).ToString)
            Case "ورودی"
                Try


                    ' A "ورودی" item takes the magdar typed in for this person, year and month. It
                    ' looks for a p_Ev_Etelaate_Mahane row with the same name and a noe starting
                    ' with "M". With no row, the cell, Tag and every total stay unchanged. A
                    ' failing query or conversion is swallowed by the empty Catch with the same
                    ' effect.
                    dt_onvanhokm = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where    sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "' and noe like 'M%' ", ClsFunction.DataType.DataTable)
                    If dt_onvanhokm.Rows.Count > 0 Then
                        DataGridView1.Rows(rows).Cells(column).Value = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                        DataGridView1.Rows(rows).Cells(column).Tag = 0
                        DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_mazaya = sum_mazaya + (Val(dt_onvanhokm.Rows(0).Item(0).ToString))
                        If moaf_isr_calc = True Then
                            maliat_masmol = maliat_masmol + (Val(dt_onvanhokm.Rows(0).Item(0).ToString))
                            maliat_masmolFormul = maliat_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            maliat_masmolMohasebe = maliat_masmolMohasebe + " + " + dt_onvanhokm.Rows(0).Item(0).ToString
                            maliat_masmol_asli = maliat_masmol_asli + (Val(dt_onvanhokm.Rows(0).Item(0).ToString))
                        End If

                        ' mablamaliat10 is overwritten rather than added to, so it holds the
                        ' amount of the last such column processed. The value is still added to
                        ' the tax total above when the maliat flag is set.
                        If Trim(DataGridView1.Columns(column).HeaderText) = "پاداش برجستگی آخر سال" Then
                            mablamaliat10 = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                        End If
                        If moaf_isr_count = True Then


                            bime_masmol = (bime_masmol + (Val(dt_onvanhokm.Rows(0).Item(0).ToString)))
                            bime_masmolAsli = bime_masmolAsli + (Val(dt_onvanhokm.Rows(0).Item(0).ToString))
                            bime_masmolFormul = bime_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            bime_masmolMahsol = bime_masmolMahsol + " + " + dt_onvanhokm.Rows(0).Item(0).ToString
                        End If
                        If if_bazneshastagi = True Then
                            bime_mashmol_baznashastagi = (bime_mashmol_baznashastagi + (Val(dt_onvanhokm.Rows(0).Item(0).ToString)))
                            bime_mashmol_baznashastagiFormul = bime_mashmol_baznashastagiFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            bime_mashmol_baznashastagiMohasebe = bime_mashmol_baznashastagiMohasebe + " + " + dt_onvanhokm.Rows(0).Item(0).ToString
                        End If

                        If if_anbashtgar = True And mohasebe_moavage = False Then
                            mogarrymahaval = mogarrymahaval + (Val(dt_onvanhokm.Rows(0).Item(0).ToString))
                        End If
                        If if_anbashtgar = True Then
                            mogarrymahaval_gabl = mogarrymahaval_gabl + (Val(dt_onvanhokm.Rows(0).Item(0).ToString))
                        End If

                    End If

                Catch ex As Exception

                End Try
            ' A "حکمی" item takes its monthly amount from the person's current decree in
            ' p_Ev_Ahkam_Hogog. The amount is scaled by the basis in mabnaye_mohasebe, blended
            ' with the earlier decree when fix_day is set, then written and totalled. Exceptions
            ' inside are swallowed, leaving the cell as it was.
            Case "حکمی"
                Dim saghfmali As Integer = 0
                Dim count_day As Integer

                If Trim(DataGridView1.Columns(column).HeaderText) = "حق مسئولیت" Then
                    saghfmali = 0
                End If
                ' Without a current decree number nothing is written or totalled for the item. The
                ' day and absence fields are still restored after the Try.
                If Not code_saretar = "" Then


                    Try

                        ' Reads the item's amount on the current decree. When calkol is known, the
                        ' same amount on the earlier decree is read into dsstkhsp for proration.
                        dt_onvanhokm = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & code_saretar & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_mazaya=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        If Not calkol = "" Then
                            dsstkhsp = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & calkol & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_mazaya=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                        End If
                        ' No decree amount becomes a zero row. The item then writes 0 into the
                        ' cell and clears its Tag and tooltip instead of keeping a stale value.
                        If dt_onvanhokm.Rows.Count = 0 Then
                            dt_onvanhokm.Rows.Add(0)
                        End If
                        If dt_onvanhokm.Rows.Count > 0 Then
                            Dim mablagh_hokm_gabl As Integer = 0
                            Dim mablagh_hokm As Integer = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                            If dsstkhsp.Rows.Count > 0 Then
                                mablagh_hokm_gabl = Val(dsstkhsp.Rows(0).Item(0).ToString)
                            End If
                            ' For one hard-coded year and month, two item and employment-code
                            ' combinations are forced onto the "بر اساس کارکرد موثر" basis
                            ' whatever their stored basis says.
                            If nameMazaya = "فوق العاده جذب" And sal = 1393 And mah = 6 And code_estakhdam = 1 Then
                                code_masmol_mohsebe_moaf_isr = "بر اساس کارکرد موثر"
                            End If
                            If nameMazaya = "حقوق پایه" And sal = 1393 And mah = 6 And code_estakhdam = 6 Then
                                code_masmol_mohsebe_moaf_isr = "بر اساس کارکرد موثر"
                            End If
                            ' "بطور ثابت" pays the full monthly amount regardless of days worked,
                            ' split by calendar days when there is an earlier decree. Example:
                            ' current 3,000,000, earlier 2,400,000, fix_day 10 gives
                            ' CInt(3,000,000*20/30)=2,000,000 plus CInt(2,400,000*10/30)=800,000,
                            ' so 2,800,000.
                            If code_masmol_mohsebe_moaf_isr = "بطور ثابت" Then
                                saghfmali = Val(mablagh_hokm.ToString)
                                mablagh_moaf_isr_calc = Val(mablagh_hokm.ToString)
                                If mablagh_hokm_gabl > 0 Then
                                    saghfmali = CInt(Val(mablagh_hokm.ToString) * (30 - fix_day) / 30) + CInt(Val(mablagh_hokm_gabl.ToString) * fix_day / 30)
                                    mablagh_moaf_isr_calc = CInt(Val(mablagh_hokm.ToString) * (30 - fix_day) / 30) + CInt(Val(mablagh_hokm_gabl.ToString) * fix_day / 30)
                                End If

                            End If
                            ' "بر اساس کارکرد موثر" pays amount/30 per effective work day.
                            ' Example: 3,000,000 with karkard_moaser 20 gives 2,000,000. Storing
                            ' into Integer rounds any fraction with banker's rounding.
                            If code_masmol_mohsebe_moaf_isr = "بر اساس کارکرد موثر" Then

                                saghfmali = Val(mablagh_hokm.ToString) / 30 * karkard_moaser
                                mablagh_moaf_isr_calc = Val(mablagh_hokm.ToString) / 30 * karkard_moaser

                                ' With an earlier decree, days beyond fix_day are paid at the
                                ' current rate and the first fix_day days at the earlier rate.
                                ' Example: fix_day 10, 25 days, rates 3,000,000 and 2,400,000 give
                                ' 1,500,000 plus 800,000, so 2,300,000. If karkard_moaser does not
                                ' exceed fix_day, all days use the earlier rate.
                                If mablagh_hokm_gabl > 0 Then
                                    If karkard_moaser > fix_day Then
                                        saghfmali = CInt(Val(mablagh_hokm.ToString) * (karkard_moaser - fix_day) / 30) + CInt(Val(mablagh_hokm_gabl.ToString) * fix_day / 30)
                                        mablagh_moaf_isr_calc = CInt(Val(mablagh_hokm.ToString) * (karkard_moaser - fix_day) / 30) + CInt(Val(mablagh_hokm_gabl.ToString) * fix_day / 30)
                                    Else
                                        saghfmali = Val(mablagh_hokm_gabl.ToString) / 30 * karkard_moaser
                                        mablagh_moaf_isr_calc = Val(mablagh_hokm_gabl.ToString) / 30 * karkard_moaser
                                    End If
                                End If
                                If set_narmafzar.NoeMali = 3 And type_moavage > 0 And karkard_moaser > 15 Then

                                End If
                            End If

                            ' The "بر اساس 30 روز" basis divides by the month's real length. The
                            ' length is 31 for months 1 to 6 and 30 for months 7 to 11. Month 12
                            ' uses 30 or 29 depending on whether shamsi_to_miliadi.tabdil yields a
                            ' valid date for day 30. Example: month 2, amount 3,100,000 and 20
                            ' days give 3,100,000/31*20 = 2,000,000.
                            If code_masmol_mohsebe_moaf_isr = "بر اساس 30 روز" Then
                                count_day = 30

                                If Val(mah) < 7 Then
                                    count_day = 31
                                End If
                                If Val(mah) > 6 And Val(mah) < 12 Then
                                    count_day = 30
                                End If
                                If Val(mah) = 12 Then
                                    If IsDate(shamsi_to_miliadi.tabdil(sal.ToString & "/" & set_mah(Val(mah) & "/30"))) = True Then
                                        count_day = 30
                                    Else
                                        count_day = 29
                                    End If
                                End If


                                saghfmali = Val(mablagh_hokm.ToString) / count_day * karkard_moaser
                                mablagh_moaf_isr_calc = Val(mablagh_hokm.ToString) / count_day * karkard_moaser
                                ' The blend by fix_day works as in the work-day basis, except that
                                ' the divisor is count_day instead of 30.
                                If mablagh_hokm_gabl > 0 Then
                                    If karkard_moaser > fix_day Then
                                        saghfmali = CInt(Val(mablagh_hokm.ToString) * (karkard_moaser - fix_day) / count_day) + CInt(Val(mablagh_hokm_gabl.ToString) * fix_day / count_day)
                                        mablagh_moaf_isr_calc = CInt(Val(mablagh_hokm.ToString) * (karkard_moaser - fix_day) / count_day) + CInt(Val(mablagh_hokm_gabl.ToString) * fix_day / count_day)
                                    Else
                                        saghfmali = Val(mablagh_hokm_gabl.ToString) / count_day * karkard_moaser
                                        mablagh_moaf_isr_calc = Val(mablagh_hokm_gabl.ToString) / count_day * karkard_moaser
                                    End If
                                End If
                                ' Hard-coded case for NoeMali 3: exactly 15 days in the first half
                                ' of one year always pays half the amount, whatever the month
                                ' length. For example, 3,100,000 gives 1,550,000 instead of
                                ' 1,500,000.
                                If set_narmafzar.NoeMali = 3 And karkard_moaser = 15 And sal = 1402 And mah < 7 Then
                                    saghfmali = Val(mablagh_hokm.ToString) / 30 * 15
                                    mablagh_moaf_isr_calc = Val(mablagh_hokm.ToString) / 30 * 15
                                End If


                            End If


                            ' For the "پس انداز" header, under either spelling, the amount is
                            ' moved into pasandazDehyari, which is overwritten rather than added
                            ' to. The cell, sum_mazaya, the tax total and the pension total get 0.
                            ' The insurance total still receives mablagh_moaf_isr_calc, and the
                            ' anbashtgar totals still receive the full decree amount.
                            If Trim(DataGridView1.Columns(column).HeaderText) = "پس انداز" Or Trim(DataGridView1.Columns(column).HeaderText) = "پس اندار" Then
                                pasandazDehyari = saghfmali
                                saghfmali = 0
                            End If


                            ' Items flagged estegrar add to the daily-wage totals. DastMozdeRozane
                            ' takes the unprorated amount/30, rounded half-to-even by Math.Round.
                            ' DastMozdeRozaneAsli keeps the unrounded Decimal, and DastMozdeMahane
                            ' takes the prorated amount. Example: 2,500,000 adds 83,333 to
                            ' DastMozdeRozane and 83,333.33… to DastMozdeRozaneAsli.
                            If if_estegrarar = True Then


                                DastMozdeRozane = (DastMozdeRozane + Round(Val(CDbl(mablagh_hokm.ToString) / 30)))
                                DastMozdeMahane += (mablagh_moaf_isr_calc)


                                DastMozdeRozaneMohasebe = DastMozdeRozaneMohasebe + " + " + (mablagh_moaf_isr_calc.ToString)
                                DastMozdeRozaneFormol = DastMozdeRozaneFormol + " + " + DataGridView1.Columns(column).HeaderText.Trim

                                DastMozdeRozaneAsli = DastMozdeRozaneAsli + CDec(CDbl(mablagh_hokm.ToString) / 30)
                                DastMozdeRozaneAsliMohasebe = DastMozdeRozaneAsliMohasebe + " + " + CDec(CDbl(mablagh_hokm.ToString) / 30).ToString
                                DastMozdeRozaneAsliFormol = DastMozdeRozaneAsliFormol + " + " + DataGridView1.Columns(column).HeaderText.Trim
                            End If

                            ' Tag 0 and an empty tooltip mark a value that has no formula. The tax
                            ' and pension totals use saghfmali, while the insurance total uses
                            ' mablagh_moaf_isr_calc. The two are equal except in the "پس انداز"
                            ' case above.
                            DataGridView1.Rows(rows).Cells(column).Value = saghfmali
                            DataGridView1.Rows(rows).Cells(column).Tag = 0
                            DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_mazaya = sum_mazaya + saghfmali
                            If moaf_isr_calc = True Then
                                maliat_masmol = (maliat_masmol + (saghfmali))
                                maliat_masmol_asli = maliat_masmol_asli + saghfmali

                                maliat_masmolFormul = maliat_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                                maliat_masmolMohasebe = maliat_masmolMohasebe + " + " + saghfmali.ToString

                            End If
                            If moaf_isr_count = True Then


                                bime_masmol = (bime_masmol + mablagh_moaf_isr_calc)
                                bime_masmolAsli = bime_masmolAsli + mablagh_moaf_isr_calc

                                bime_masmolFormul = bime_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                                bime_masmolMahsol = bime_masmolMahsol + " + " + mablagh_moaf_isr_calc.ToString
                            End If
                            If if_bazneshastagi = True Then
                                bime_mashmol_baznashastagi = (bime_mashmol_baznashastagi + (saghfmali))
                                bime_mashmol_baznashastagiFormul = bime_mashmol_baznashastagiFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                                bime_mashmol_baznashastagiMohasebe = bime_mashmol_baznashastagiMohasebe + " + " + saghfmali.ToString
                            End If

                            ' The anbashtgar totals receive the full decree amount mablagh_hokm,
                            ' not the prorated one. mogarrymahaval is updated only when
                            ' mohasebe_moavage is False.
                            If if_anbashtgar = True And mohasebe_moavage = False Then
                                mogarrymahaval = mogarrymahaval + CInt(Val(mablagh_hokm.ToString))
                            End If
                            If if_anbashtgar = True Then
                                mogarrymahaval_gabl = mogarrymahaval_gabl + CInt(Val(mablagh_hokm.ToString))
                            End If
                        End If

                    Catch ex As Exception

                    End Try
                End If
                ' The day and absence fields go back to the snapshots taken after the catalogue
                ' checks. This undoes the full-month substitution and the karkard_moaserAliAli
                ' substitution for the next item.
                karkard_moaser = out_moaser_aliAli
                karkard_moaserAliAli = out_moaser_aliAli
                gaybat = out_gaybat
            ' A "محاسباتی" item is computed from a stored expression. It is split on "~", each
            ' named token is replaced by a number from the database or a field, the pieces are
            ' joined back and evaluated, and the result is capped for holiday bonuses under
            ' NoeMali 3. Any exception shows a message naming the column.
            Case "محاسباتی"

                Dim dt_mazaya As New DataTable

                Dim dt_my_mazaya As New DataTable

                Try
                    Dim mablagh_mazaya As Double = 0
                    Dim nahve_mohasebe_mazaya As String = ""
                    Dim dt_mazaya_mohasebi As New DataTable

                    ' The item's own mabnaye_mohasebe is the starting unit basis for "kar" tokens.
                    ' A "kar" token may replace it with the work item's noe_karkard, and the
                    ' replacement stays for later tokens of the same expression.
                    dt_mazaya_mohasebi = objDbfunctions.FunQry(" SELECT mabnaye_mohasebe from p_av_mazaya_khososiat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_mazaya=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt_mazaya_mohasebi.Rows.Count > 0 Then
                        nahve_mohasebe_mazaya = Trim(dt_mazaya_mohasebi.Rows(0).Item(0).ToString)
                    End If
                    ' The expression row for this employment code and for the code_khososiat held
                    ' in row 0 of the column has three columns. ebarat_mohasabati is the token
                    ' expression, ebarat_sharti an optional condition, and
                    ' tarjome_ebarat_mohasabati the display form used for the tooltip. With no row
                    ' the cell and totals are left unchanged.
                    dt_onvanhokm = objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avmazaya_mohasebat   where code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_khososiat=" & Val(DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_mazaya=N'" & Trim(DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt_onvanhokm.Rows.Count > 0 Then
                        Dim ebarat_tarjome As String = Trim(dt_onvanhokm.Rows(0).Item("tarjome_ebarat_mohasabati").ToString)
                        ' A non-empty condition is only recorded with the column's header in
                        ' dt_abartat_sharti; it does not affect the amount computed here.
                        If Not Trim(dt_onvanhokm.Rows(0).Item(1).ToString) = "" Then
                            dt_abartat_sharti.Rows.Add(Trim(dt_onvanhokm.Rows(0).Item(1).ToString), Trim(DataGridView1.Columns(column).HeaderText))

                        End If
                        Dim ebarat As String = Trim(dt_onvanhokm.Rows(0).Item(0).ToString)
                        Dim mysplit() As String
                        ' Splitting on "~" gives one piece per operand or operator, and joining
                        ' with "" afterwards rebuilds the expression. Only pieces longer than one
                        ' character are examined, so operators and one-digit numbers pass through
                        ' unchanged.
                        mysplit = Split(ebarat, "~")



                        For i As Integer = 0 To mysplit.GetUpperBound(0)
                            If Not mysplit(i) = "" And mysplit(i).Length > 1 Then
                                Dim mystr As String

                                ' Unless NoeMali is 3, the token "Mazaya8" becomes the current
                                ' karkard_moaser before the prefix test. With NoeMali 3 it keeps
                                ' its text and falls into the "Maz" branch, where it is looked up
                                ' as a catalogue parameter.
                                If mysplit(i).Trim = "Mazaya8" And Not set_narmafzar.NoeMali = 3 Then
                                    mysplit(i) = karkard_moaser
                                End If
                                ' Only the first three characters choose the branch. "T1", "T2",
                                ' "T3" and "TF" therefore match only when the whole token is
                                ' exactly those two characters. "TM2", "TM3", "kar", "MH1", "Maz",
                                ' "kos" and "taa" match any token with that prefix. Any other
                                ' token, such as "30" or "100", is left as written.
                                mystr = Mid(Trim(mysplit(i)), 1, 3)

                                If mystr = "T1" Then
                                    Dim dt_prt As New DataTable

                                    ' T1 becomes tabai1 from the person's p_ep_bime_darmani row
                                    ' with the latest tarikh_ejra on or before day 01 of the
                                    ' payroll month, or 0 when there is none. T2 and T3 below do
                                    ' the same with tabai2 and tabai3.
                                    dt_prt = objDbfunctions.FunQry(" select tabai1 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_prt.Rows.Count > 0 Then
                                        mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                    Else
                                        mysplit(i) = 0
                                    End If



                                ElseIf mystr = "T2" Then

                                    Dim dt_prt As New DataTable

                                    dt_prt = objDbfunctions.FunQry(" select tabai2 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_prt.Rows.Count > 0 Then
                                        mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                    Else
                                        mysplit(i) = 0
                                    End If
                                ElseIf mystr = "T3" Then

                                    Dim dt_prt As New DataTable

                                    dt_prt = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_prt.Rows.Count > 0 Then
                                        mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                    Else
                                        mysplit(i) = 0
                                    End If

                                ElseIf mystr = "TF" Then
                                    Dim dt_prt As New DataTable

                                    ' TF uses tabai3 when a p_ep_bime_darmani row exists.
                                    ' Otherwise it uses TedadFarzand from the latest
                                    ' p_ep_bime_Ejtemai row dated on or before day 01 of the
                                    ' month, and 0 when neither table has a row.
                                    dt_prt = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_prt.Rows.Count > 0 Then
                                        mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                    Else
                                        dt_prt = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                        If dt_prt.Rows.Count > 0 Then
                                            mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                        Else
                                            mysplit(i) = 0
                                        End If
                                    End If

                                ElseIf mystr = "TM2" Then
                                    Dim dt_prt As New DataTable

                                    ' TM2 and TM3 read MabT2 and MabT3 from the same latest
                                    ' p_ep_bime_darmani row, giving 0 when none exists.
                                    dt_prt = objDbfunctions.FunQry(" select MabT2 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)

                                    If dt_prt.Rows.Count > 0 Then
                                        mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                    Else
                                        mysplit(i) = 0
                                    End If
                                ElseIf mystr = "TM3" Then
                                    Dim dt_prt As New DataTable

                                    dt_prt = objDbfunctions.FunQry(" select MabT3 from p_ep_bime_darmani as a  where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_prt.Rows.Count > 0 Then
                                        mysplit(i) = Val(dt_prt.Rows(0).Item(0).ToString)
                                    Else
                                        mysplit(i) = 0
                                    End If
                                ElseIf mystr = "kar" Then
                                    Dim mablagh_mahesabati As Double = 0

                                    ' Maps the token to a work item name through
                                    ' p_av_karkard.parameter. It then sums this month's
                                    ' p_Ev_Etelaate_Mahane rows whose name contains that work
                                    ' name, in noe order. For "کارکرد عیدی" the LIKE pattern's "_"
                                    ' matches exactly one character between the two parts of the
                                    ' name.
                                    dt_mazaya = objDbfunctions.FunQry("select name_karkard from p_av_karkard where parameter='" & Trim(mysplit(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_mazaya.Rows.Count > 0 Then

                                        If dt_mazaya.Rows(0).Item(0).ToString.Trim = "کارکرد عیدی" Then
                                            dt_my_mazaya = objDbfunctions.FunQry("select name,magdar,code_makhfi from p_Ev_Etelaate_Mahane where    sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and name like N'%کارکرد عیدی _ روز%'  order by noe", ClsFunction.DataType.DataTable)
                                        Else
                                            dt_my_mazaya = objDbfunctions.FunQry("select name,magdar,code_makhfi from p_Ev_Etelaate_Mahane where    sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and name like N'%" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "%'  order by noe", ClsFunction.DataType.DataTable)

                                        End If
                                        If dt_my_mazaya.Rows.Count > 0 Then
                                            ' noe_karkard is read from the work item's property
                                            ' row, using the code_makhfi of the first matched
                                            ' monthly row. It decides the unit the rows are
                                            ' converted to. If it is not found, the item's own
                                            ' basis from above stays in force.
                                            dt_mazaya_mohasebi = objDbfunctions.FunQry(" SELECT noe_karkard from p_av_karkard_khososiat   where  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi=" & Val(dt_my_mazaya.Rows(0).Item(2).ToString) & " and  name_karkard=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                            If dt_mazaya_mohasebi.Rows.Count > 0 Then
                                                nahve_mohasebe_mazaya = Trim(dt_mazaya_mohasebi.Rows(0).Item(0).ToString)
                                            End If
                                            For x As Integer = 0 To dt_my_mazaya.Rows.Count - 1

                                                ' Day-based units: rows named with "روز" or "مورد"
                                                ' add as they are, hours are divided by saat_roz,
                                                ' and minutes by 60*saat_roz. Example with saat_roz
                                                ' 8: 2 days, 4 hours and 30 minutes give 2 + 0.5 +
                                                ' 0.0625 = 2.5625. A name containing both "ساعت" and
                                                ' "دقیقه" counts only as minutes.
                                                If nahve_mohasebe_mazaya = "روز" Or nahve_mohasebe_mazaya = "روز/ساعت/دقیقه" Then
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "روز") Or InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "مورد") Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString))
                                                    End If
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "ساعت") And InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "دقیقه") < 1 Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString) / saat_roz)
                                                    End If
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "دقیقه") Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString) / (60 * saat_roz))
                                                    End If
                                                End If
                                                ' Hour-based units: days are multiplied by saat_roz,
                                                ' hours add as they are, and minutes are divided by
                                                ' 60. Example with saat_roz 8: 2 days, 4 hours and
                                                ' 30 minutes give 16 + 4 + 0.5 = 20.5. The two
                                                ' hour-based spellings handled next use the same
                                                ' rules.
                                                If nahve_mohasebe_mazaya = "ساعت / دقیقه" Then
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "روز") Or InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "مورد") Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString) * saat_roz)
                                                    End If
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "ساعت") And InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "دقیقه") < 1 Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString))
                                                    End If
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "دقیقه") Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString) / 60)
                                                    End If
                                                End If
                                                If nahve_mohasebe_mazaya = "ساعت" Or nahve_mohasebe_mazaya = "بر مبنای ساعت" Then
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "روز") Or InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "مورد") Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString) * saat_roz)
                                                    End If
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "ساعت") And InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "دقیقه") < 1 Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString))
                                                    End If
                                                    If InStr(dt_my_mazaya.Rows(x).Item(0).ToString, "دقیقه") Then
                                                        mablagh_mahesabati = mablagh_mahesabati + (Val(dt_my_mazaya.Rows(x).Item(1).ToString) / 60)
                                                    End If
                                                End If
                                            Next

                                        End If
                                    End If
                                    ' "karkardMah" ignores the summed rows and becomes the month
                                    ' length: 31 for months 1 to 6 and 30 for months 7 to 11.
                                    ' Month 12 is 30 or 29 depending on whether the converted
                                    ' day-30 date is valid.
                                    If Trim(mysplit(i)) = "karkardMah" Then
                                        If Val(mah) < 7 Then
                                            mablagh_mahesabati = 31
                                        End If
                                        If Val(mah) < 12 And Val(mah) > 6 Then
                                            mablagh_mahesabati = 30
                                        End If
                                        If Val(mah) = 12 Then
                                            If IsDate(shamsi_to_miliadi.tabdil(sal.ToString & "/" & set_mah(mah) & "/30")) = True Then
                                                mablagh_mahesabati = 30
                                            Else
                                                mablagh_mahesabati = 29
                                            End If
                                        End If

                                    End If

                                    ' For the three holiday-bonus headers under NoeMali 3,
                                    ' mablagh_mazaya keeps the value of the last "kar" token. It
                                    ' is later used as the day count that scales the yearly caps.
                                    If (Trim(DataGridView1.Columns(column).HeaderText) = "عیدی و پاداش" Or Trim(DataGridView1.Columns(column).HeaderText) = "عیدی" Or Trim(DataGridView1.Columns(column).HeaderText) = "پاداش") And set_narmafzar.NoeMali = 3 Then
                                        mablagh_mazaya = mablagh_mahesabati
                                    End If
                                    mysplit(i) = mablagh_mahesabati.ToString
                                    ' A zero "حق ماموریت" count empties the whole expression and
                                    ' leaves the token loop. No other token of this expression is
                                    ' substituted.
                                    If Trim(DataGridView1.Columns(column).HeaderText) = "حق ماموریت" And Val(mablagh_mahesabati) = 0 Then
                                        mysplit = Split("", "~")
                                        Exit For

                                    End If


                                ElseIf mystr = "MH1" Then

                                    ' MH1 becomes the sum of every item on the current decree,
                                    ' prorated with the earlier decree's sum when calkol is set.
                                    ' Example: 10,000,000 current and 8,000,000 earlier with
                                    ' fix_day 15 give 5,000,000 + 4,000,000 = 9,000,000.
                                    ' code_saretar is rebuilt from dt_HM here because the "kos"
                                    ' and "taa" branches overwrite it with a dt_HKT number.
                                    Dim pay As Integer = 0
                                    code_saretar = ""
                                    If dt_HM.Rows.Count > 0 Then
                                        code_saretar = Trim(dt_HM.Rows(0).Item(0).ToString)
                                        If Not F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage = "" Then
                                            code_saretar = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
                                        End If
                                    End If
                                    If Not code_saretar = "" Then


                                        dt_onvanhokm = objDbfunctions.FunQry(" SELECT sum(mablag) from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & code_saretar & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
                                    End If
                                    If Not calkol = "" Then
                                        dsstkhsp = objDbfunctions.FunQry(" SELECT sum(mablag) from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & calkol & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    End If

                                    If dt_onvanhokm.Rows.Count = 0 Then
                                        dt_onvanhokm.Rows.Add(0)
                                    End If
                                    If dt_onvanhokm.Rows.Count > 0 Then
                                        Dim pay_mashol As Integer
                                        prtNo = 0
                                        pay = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                                        If dsstkhsp.Rows.Count > 0 Then
                                            pay_mashol = (30 - fix_day)
                                            pay = CInt(Val(dt_onvanhokm.Rows(0).Item(0).ToString) * pay_mashol / 30) + CInt(Val(dsstkhsp.Rows(0).Item(0).ToString) * fix_day / 30)
                                        End If

                                    End If

                                    mysplit(i) = pay.ToString

                                ElseIf mystr = "Maz" Then
                                    Dim mablagh_mahesabati As Double = 0

                                    ' Maz resolves a catalogue item by its parameter and evaluates
                                    ' that item according to its own type. A "ورودی" item gives
                                    ' this month's entered value; a "حکمی" item gives its decree
                                    ' amount. With no catalogue match the token is left as
                                    ' written.
                                    dt_mazaya = objDbfunctions.FunQry("select name_mazaya,noe_mazaya from p_av_moarefi_mazaya where parameter='" & Trim(mysplit(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If dt_mazaya.Rows.Count > 0 Then
                                        Dim noe_moohasebe As String = Trim(dt_mazaya.Rows(0).Item(1).ToString)
                                        If noe_moohasebe = "ورودی" Then

                                            Try


                                                dt_onvanhokm = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where      sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and noe like 'M%' ", ClsFunction.DataType.DataTable)
                                                If dt_onvanhokm.Rows.Count > 0 Then
                                                    mablagh_mahesabati = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                                                End If

                                            Catch ex As Exception

                                            End Try

                                        ElseIf noe_moohasebe = "حکمی" Then


                                            Dim dt_khososiat As New DataTable
                                            ' Confirms that the referenced item has an active
                                            ' property version for this employment code. That
                                            ' version is the highest code_makhfi whose execution
                                            ' year and month are not after the payroll month and
                                            ' whose issue year and month are not after the
                                            ' selection on F_Frm_Ev_Etelaate_Mahane2. It must also
                                            ' have geyre_faal 0 and sabt 1, and a
                                            ' sal_etabar/mah_etabar that has not passed, where 0
                                            ' or null means no end.
                                            dt_khososiat = FillTable("SELECT        p_av_mazaya_khososiat.code_makhfi, p_av_mazaya_khososiat.mabnaye_mohasebe FROM            p_av_moarefi_mazaya RIGHT OUTER JOIN  p_av_mazaya_khososiat ON p_av_moarefi_mazaya.code_dy = p_av_mazaya_khososiat.code_dy AND p_av_moarefi_mazaya.code_da = p_av_mazaya_khososiat.code_da AND p_av_moarefi_mazaya.code_b = p_av_mazaya_khososiat.code_b AND p_av_moarefi_mazaya.code_sh = p_av_mazaya_khososiat.code_sh AND   p_av_moarefi_mazaya.code_a = p_av_mazaya_khososiat.code_a AND p_av_moarefi_mazaya.name_mazaya = p_av_mazaya_khososiat.name_mazaya where p_av_mazaya_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_mazaya_khososiat AS a   WHERE         code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and    a.name_mazaya = p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_mazaya_khososiat.geyre_faal='0' and p_av_mazaya_khososiat.sabt='1' and (p_av_mazaya_khososiat.sal_etabar>" & sal & "  or  p_av_mazaya_khososiat.sal_etabar='0' or  p_av_mazaya_khososiat.sal_etabar is null  or  (p_av_mazaya_khososiat.sal_etabar= " & sal & "   and     p_av_mazaya_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_mazaya_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'        and p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'      and p_av_mazaya_khososiat.code_a='" & code_a & "'  and p_av_mazaya_khososiat.code_sh='" & code_sh & "' and p_av_mazaya_khososiat.code_b='" & code_b & "' and p_av_mazaya_khososiat.code_da='" & code_da & "' and p_av_mazaya_khososiat.code_dy='" & code_dy & "'  and    (p_av_moarefi_mazaya.noe_mazaya = N'حکمی') and   (p_av_moarefi_mazaya.name_mazaya=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))

                                            If dt_khososiat.Rows.Count > 0 Then

                                                code_saretar = ""
                                                If dt_HM.Rows.Count > 0 Then
                                                    code_saretar = Trim(dt_HM.Rows(0).Item(0).ToString)
                                                    If Not F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage = "" Then
                                                        code_saretar = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
                                                    End If
                                                End If
                                                If Not code_saretar = "" Then


                                                    Try

                                                        dt_onvanhokm = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & code_saretar & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_mazaya=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                                        If Not calkol = "" Then
                                                            dsstkhsp = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & calkol & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_mazaya=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                        End If
                                                        ' A decree without this item adds a zero row, so the
                                                        ' token resolves to 0 rather than keeping the amount
                                                        ' from an earlier query.
                                                        If dt_onvanhokm.Rows.Count = 0 Then
                                                            dt_onvanhokm.Rows.Add(0)
                                                        End If
                                                        If dt_onvanhokm.Rows.Count > 0 Then
                                                            Dim mablagh_saghf_moaf_isr As Integer = 0

                                                            Dim pay_mashol As Integer
                                                            prtNo = 0
                                                            mablagh_saghf_moaf_isr = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                                                            If dsstkhsp.Rows.Count > 0 Then
                                                                pay_mashol = (30 - fix_day)
                                                                ' Proration with the earlier decree follows the
                                                                ' fixed basis: (30 - fix_day)/30 at the current rate
                                                                ' plus fix_day/30 at the earlier one, each part
                                                                ' rounded by CInt.
                                                                mablagh_saghf_moaf_isr = CInt(Val(dt_onvanhokm.Rows(0).Item(0).ToString) * pay_mashol / 30) + CInt(Val(dsstkhsp.Rows(0).Item(0).ToString) * fix_day / 30)
                                                            End If

                                                            ' For NoeMali 3, one hard-coded year and its first
                                                            ' three months, the decree amount is replaced by
                                                            ' figures built from the fixed value tablegha*30.
                                                            ' The percentage depends on the Daraje of the
                                                            ' dehyari row (EKhati), the latest decree's
                                                            ' code_estakhdam (moo), the highest degree, TedadDeh
                                                            ' (farzad) and the Sabege and Shagel fields. Items
                                                            ' matching none of the rules keep the decree amount.
                                                            If set_narmafzar.NoeMali = 3 And Val(sal) = 1399 And Val(mah) < 4 Then

                                                                Dim EKhati As Integer = 1
                                                                Dim mablaghpasandaz As Integer = 0
                                                                Dim marakhasi As Integer = 0
                                                                Dim tahsil As String = ""
                                                                Dim sarpaarast As String = ""
                                                                Dim tarikhestkhdam_amdjadid As String = ""
                                                                Dim tabghe As Integer = 0
                                                                Dim dt_madrak As New DataTable
                                                                Dim dt_Darajeh As New DataTable
                                                                Dim dt_noemarakhasi As New DataTable
                                                                Dim dt_tarikh_estekhdam As New DataTable
                                                                Dim dt_md As New DataTable
                                                                Dim farzad As Integer = 0

                                                                ' Reads the current decree's date_ejra, NoeKar,
                                                                ' date_sodor and TedadDeh. date_ejra becomes the
                                                                ' cut-off date for the tabghe lookup below.
                                                                dt_tarikh_estekhdam = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_sodor,TedadDeh FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and  sh_hokm =N'" & code_saretar & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                                If dt_tarikh_estekhdam.Rows.Count > 0 Then

                                                                    tarikhestkhdam_amdjadid = Trim(dt_tarikh_estekhdam.Rows(0).Item(0).ToString)
                                                                    type_moavage = Val(dt_tarikh_estekhdam.Rows(0).Item(1).ToString)
                                                                    sarpaarast = Trim(dt_tarikh_estekhdam.Rows(0).Item(2).ToString)
                                                                    farzad = Val(dt_tarikh_estekhdam.Rows(0).Item(3).ToString)

                                                                End If


                                                                dt_madrak = objDbfunctions.FunQry("SELECT name_madrak from p_ep_tahsilat_show where  balatarin='1' and code_p = '" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                                                                If dt_madrak.Rows.Count > 0 Then
                                                                    tahsil = Trim(dt_madrak.Rows(0).Item(0).ToString)
                                                                End If

                                                                ' tabghe is TedadFarzand from the latest
                                                                ' p_ep_bime_Ejtemai row on or before that cut-off,
                                                                ' then tabai2 from p_ep_bime_darmani, and otherwise
                                                                ' 0.
                                                                dt_md = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and     code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & tarikhestkhdam_amdjadid & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & tarikhestkhdam_amdjadid & "' )  ", ClsFunction.DataType.DataTable)
                                                                If dt_md.Rows.Count > 0 Then
                                                                    tabghe = Val(dt_md.Rows(0).Item(0).ToString)
                                                                Else
                                                                    dt_md = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and     code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and a.tarikh_ejra <= '" & tarikhestkhdam_amdjadid & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and b.tarikh_ejra <= '" & tarikhestkhdam_amdjadid & "' )  ", ClsFunction.DataType.DataTable)
                                                                    If dt_md.Rows.Count > 0 Then
                                                                        tabghe = Val(dt_md.Rows(0).Item(0).ToString)
                                                                    End If

                                                                End If
                                                                Dim if_khastegar As Boolean = False

                                                                Dim moo As Integer = 1
                                                                ' Takes the person's decree row with the highest
                                                                ' olaviat. Sabege goes into marakhasi, Shagel into
                                                                ' if_khastegar, SabegeDehtar into mablaghpasandaz
                                                                ' and code_estakhdam into moo. moo defaults to 1
                                                                ' when there is no row.
                                                                dt_noemarakhasi = objDbfunctions.FunQry("SELECT date_estakhdam,Sabege,Shagel,SabegeDehtar,code_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", ClsFunction.DataType.DataTable)
                                                                If dt_noemarakhasi.Rows.Count > 0 Then
                                                                    marakhasi = Val(dt_noemarakhasi.Rows(0).Item(1).ToString)
                                                                    if_khastegar = dt_noemarakhasi.Rows(0).Item(2)
                                                                    mablaghpasandaz = Val(dt_noemarakhasi.Rows(0).Item(3).ToString)
                                                                    moo = Val(dt_noemarakhasi.Rows(0).Item(4).ToString)
                                                                End If

                                                                dt_noemarakhasi = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_Hogog  where name_amalkar=N'کارکرد موثر'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                                                                If dt_noemarakhasi.Rows.Count > 0 Then
                                                                End If

                                                                ' EKhati is the Daraje of this organisation's
                                                                ' dehyari row and defaults to 1. Values outside 1 to
                                                                ' 6 match no percentage below.
                                                                dt_Darajeh = objDbfunctions.FunQry("select Daraje from dehyari where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                                If dt_Darajeh.Rows.Count > 0 Then
                                                                    EKhati = (Val(dt_Darajeh.Rows(0).Item(0).ToString))
                                                                End If
                                                                Dim tablegha As Integer = 0

                                                                tablegha = 611809
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "حقوق پایه" Then
                                                                End If
                                                                ' "حقوق مبنا" becomes tablegha*30, which is
                                                                ' 611809*30 = 18,354,270.
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "حقوق مبنا" Then
                                                                    mablagh_saghf_moaf_isr = tablegha * 30
                                                                End If


                                                                ' "مزایای سرپرستی" applies only for moo 1. It pays
                                                                ' 10%, 20% or 30% of tablegha*30 for EKhati 1–2, 3–4
                                                                ' or 5–6. For example, EKhati 3 gives
                                                                ' 18,354,270*20/100 = 3,670,854.
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "مزایای سرپرستی" Then

                                                                    If moo = 1 Then
                                                                        If EKhati = 1 Or EKhati = 2 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 10 / 100)
                                                                        End If
                                                                        If EKhati = 3 Or EKhati = 4 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 20 / 100)
                                                                        End If
                                                                        If EKhati = 5 Or EKhati = 6 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 30 / 100)
                                                                        End If
                                                                    End If
                                                                End If

                                                                ' "فوق العاده شغل" with moo 1 pays 5%, 10% or 15% by
                                                                ' EKhati pair. With moo 3 it pays 5%, 10%, 15% or
                                                                ' 20% for farzad up to 10, 11–20, 21–30 or above 30;
                                                                ' farzad 12 gives 1,835,427. Any other moo uses the
                                                                ' degree name, and unmatched degrees keep the decree
                                                                ' amount.
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "فوق العاده شغل" Then

                                                                    If moo = 1 Then
                                                                        If EKhati = 1 Or EKhati = 2 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 5 / 100)
                                                                        End If
                                                                        If EKhati = 3 Or EKhati = 4 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 10 / 100)

                                                                        End If
                                                                        If EKhati = 5 Or EKhati = 6 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 15 / 100)
                                                                        End If


                                                                    End If
                                                                    If moo <> 1 And moo <> 3 Then
                                                                        If tahsil = "فوق دیپلم" Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 5 / 100)
                                                                        End If
                                                                        If tahsil = "کارشناسی" Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 10 / 100)
                                                                        End If
                                                                        If tahsil = "کارشناسی ارشد" Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 15 / 100)
                                                                        End If
                                                                        If tahsil = "دکتری یا معادل آن" Or (tahsil = "فوق دکتری یا معادل آن" And if_khastegar = False) Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 15 / 100)
                                                                        End If
                                                                    End If

                                                                    If moo = 3 Then
                                                                        If farzad <= 10 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 5 / 100)
                                                                        End If
                                                                        If farzad > 10 And farzad <= 20 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 10 / 100)
                                                                        End If
                                                                        If farzad > 20 And farzad <= 30 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 15 / 100)
                                                                        End If
                                                                        If farzad > 30 Then
                                                                            mablagh_saghf_moaf_isr = (tablegha * 30 * 20 / 100)
                                                                        End If
                                                                    End If
                                                                End If
                                                                ' "کمک هزینه عائله مندی" pays 10% of tablegha*30 per
                                                                ' tabghe, and only when marakhasi exceeds 720 and
                                                                ' if_khastegar is False. For example, tabghe 2 gives
                                                                ' 18,354,270*20/100 = 3,670,854. With tabghe 0 the
                                                                ' amount becomes 0.
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "کمک هزینه عائله مندی" And Not if_khastegar = True Then
                                                                    If marakhasi > 720 And Not if_khastegar = True Then
                                                                        mablagh_saghf_moaf_isr = (tablegha * 30 * 10 * tabghe / 100)
                                                                    End If
                                                                End If
                                                                ' When if_khastegar is False, "کمک هزینه مسکن" and
                                                                ' "کمک هزینه خوار وبار" take fixed amounts and "پس
                                                                ' انداز" takes 5% of tablegha*30. When if_khastegar
                                                                ' is True they keep the decree amount.
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "کمک هزینه مسکن" And Not if_khastegar = True Then
                                                                    mablagh_saghf_moaf_isr = 1000000
                                                                    If if_khastegar = True Then
                                                                        mablagh_saghf_moaf_isr = 0
                                                                    End If

                                                                End If
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "کمک هزینه خوار وبار" And Not if_khastegar = True Then

                                                                    mablagh_saghf_moaf_isr = 4000000
                                                                    If if_khastegar = True Then
                                                                        mablagh_saghf_moaf_isr = 0
                                                                    End If

                                                                End If
                                                                If Trim(dt_mazaya.Rows(0).Item(0).ToString) = "پس انداز" And Not if_khastegar = True Then
                                                                    mablagh_saghf_moaf_isr = (tablegha * 30 * 5 / 100)
                                                                End If
                                                            End If

                                                            mablagh_mahesabati = mablagh_saghf_moaf_isr
                                                        End If
                                                    Catch ex As Exception

                                                    End Try
                                                End If
                                            End If
                                        End If
                                        ' The resolved number replaces the token text, so the
                                        ' joined expression contains plain figures in place of
                                        ' parameter names.
                                        mysplit(i) = mablagh_mahesabati.ToString
                                    End If

                                ElseIf mystr = "kos" Then

                                    Dim mablagh_mahesabati As Double = 0

                                    ' kos works like Maz but on the p_av_moarefi_kosorat
                                    ' catalogue. Its entered values come from monthly rows with
                                    ' noe starting "C". Its decree amounts come from
                                    ' p_Ev_kosorat_hokm_kosor, using the number in row 0 of
                                    ' dt_HKT, and must have a date_ejra on or before date_payan.
                                    dt_mazaya = objDbfunctions.FunQry("select name_kosorat,noe_kosorat from p_av_moarefi_kosorat where parameter='" & Trim(mysplit(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If dt_mazaya.Rows.Count > 0 Then
                                        Dim noe_moohasebe As String = Trim(dt_mazaya.Rows(0).Item(1).ToString)
                                        If noe_moohasebe = "ورودی" Then

                                            Try


                                                dt_onvanhokm = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and noe like 'C%'", ClsFunction.DataType.DataTable)
                                                If dt_onvanhokm.Rows.Count > 0 Then
                                                    mablagh_mahesabati = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                                                End If

                                            Catch ex As Exception

                                            End Try

                                        ElseIf noe_moohasebe = "حکمی" Then


                                            Dim dt_khososiat As New DataTable
                                            dt_khososiat = FillTable("SELECT        p_av_kosorat_khososiat.code_makhfi FROM            p_av_moarefi_kosorat RIGHT OUTER JOIN   p_av_kosorat_khososiat ON p_av_moarefi_kosorat.code_dy = p_av_kosorat_khososiat.code_dy AND p_av_moarefi_kosorat.code_da = p_av_kosorat_khososiat.code_da AND   p_av_moarefi_kosorat.code_b = p_av_kosorat_khososiat.code_b AND p_av_moarefi_kosorat.code_sh = p_av_kosorat_khososiat.code_sh AND  p_av_moarefi_kosorat.code_a = p_av_kosorat_khososiat.code_a AND p_av_moarefi_kosorat.name_kosorat = p_av_kosorat_khososiat.name_kosorat where p_av_kosorat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_kosorat_khososiat AS a   WHERE           code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  a.name_kosorat = p_av_kosorat_khososiat.name_kosorat AND a.code_estekhdam = p_av_kosorat_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_kosorat_khososiat.geyre_faal='0' and p_av_kosorat_khososiat.sabt='1' and (p_av_kosorat_khososiat.sal_etabar>" & sal & "  or  p_av_kosorat_khososiat.sal_etabar='0' or  p_av_kosorat_khososiat.sal_etabar is null  or  (p_av_kosorat_khososiat.sal_etabar= " & sal & "   and    p_av_kosorat_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_kosorat_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and p_av_kosorat_khososiat.code_a='" & code_a & "'  and p_av_kosorat_khososiat.code_sh='" & code_sh & "' and p_av_kosorat_khososiat.code_b='" & code_b & "' and p_av_kosorat_khososiat.code_da='" & code_da & "' and p_av_kosorat_khososiat.code_dy='" & code_dy & "'   and     (p_av_moarefi_kosorat.noe_kosorat = N'حکمی')  and   (p_av_moarefi_kosorat.name_kosorat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))

                                            If dt_khososiat.Rows.Count > 0 Then
                                                ' Reusing dt_moaf and code_masmol_mohsebe_moaf_isr
                                                ' here does not affect the routing flags, which were
                                                ' copied out of dt_moaf before the Select.
                                                dt_moaf = objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_kosorat_khososiat where name_kosorat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi='" & Val(dt_khososiat.Rows(0).Item(0).ToString) & "'", ClsFunction.DataType.DataTable)
                                                If dt_moaf.Rows.Count > 0 Then
                                                    code_masmol_mohsebe_moaf_isr = Trim(dt_moaf.Rows(0).Item(0).ToString)
                                                End If

                                                code_saretar = ""
                                                If dt_HKT.Rows.Count > 0 Then
                                                    code_saretar = Trim(dt_HKT.Rows(0).Item(0).ToString)
                                                    If Not F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage = "" Then
                                                    End If
                                                End If
                                                If Not code_saretar = "" Then


                                                    Try

                                                        dt_onvanhokm = objDbfunctions.FunQry(" SELECT mablag from p_Ev_kosorat_hokm_kosor   where shomare=N'" & code_saretar & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_kosorat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_onvanhokm.Rows.Count > 0 Then
                                                            Dim mablagh_moafiat As Integer = 0

                                                            mablagh_moafiat = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                                                            mablagh_mahesabati = mablagh_moafiat
                                                        End If

                                                    Catch ex As Exception

                                                    End Try
                                                End If
                                            End If
                                        End If
                                        mysplit(i) = mablagh_mahesabati.ToString
                                    End If

                                ElseIf mystr = "taa" Then

                                    Dim mablagh_mahesabati As Double = 0

                                    ' taa follows the same pattern on the p_av_moarefi_taahodat
                                    ' catalogue. Entered values come from monthly rows with noe
                                    ' starting "t", and decree amounts from
                                    ' p_Ev_taahodat_hokm_kosor under the dt_HKT number.
                                    dt_mazaya = objDbfunctions.FunQry("select name_taahodat,noe_taahodat from p_av_moarefi_taahodat where parameter='" & Trim(mysplit(i)) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                                    If dt_mazaya.Rows.Count > 0 Then
                                        Dim noe_moohasebe As String = Trim(dt_mazaya.Rows(0).Item(1).ToString)
                                        If noe_moohasebe = "ورودی" Then

                                            Try


                                                dt_onvanhokm = objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane   where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "'and noe like 't%' ", ClsFunction.DataType.DataTable)
                                                If dt_onvanhokm.Rows.Count > 0 Then
                                                    mablagh_mahesabati = Val(dt_onvanhokm.Rows(0).Item(0).ToString)
                                                End If

                                            Catch ex As Exception

                                            End Try

                                        ElseIf noe_moohasebe = "حکمی" Then


                                            Dim dt_khososiat As New DataTable
                                            dt_khososiat = FillTable(" SELECT        p_av_taahodat_khososiat.code_makhfi FROM            p_av_moarefi_taahodat RIGHT OUTER JOIN   p_av_taahodat_khososiat ON p_av_moarefi_taahodat.code_dy = p_av_taahodat_khososiat.code_dy AND p_av_moarefi_taahodat.code_da = p_av_taahodat_khososiat.code_da AND   p_av_moarefi_taahodat.code_b = p_av_taahodat_khososiat.code_b AND p_av_moarefi_taahodat.code_sh = p_av_taahodat_khososiat.code_sh AND  p_av_moarefi_taahodat.code_a = p_av_taahodat_khososiat.code_a AND p_av_moarefi_taahodat.name_taahodat = p_av_taahodat_khososiat.name_taahodat where p_av_taahodat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_taahodat_khososiat AS a   WHERE         code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and    a.name_taahodat = p_av_taahodat_khososiat.name_taahodat AND a.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_taahodat_khososiat.geyre_faal='0' and p_av_taahodat_khososiat.sabt='1' and (p_av_taahodat_khososiat.sal_etabar>" & sal & "  or  p_av_taahodat_khososiat.sal_etabar='0' or  p_av_taahodat_khososiat.sal_etabar is null  or  (p_av_taahodat_khososiat.sal_etabar= " & sal & "   and    p_av_taahodat_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_taahodat_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and p_av_taahodat_khososiat.code_a='" & code_a & "'  and p_av_taahodat_khososiat.code_sh='" & code_sh & "' and p_av_taahodat_khososiat.code_b='" & code_b & "' and p_av_taahodat_khososiat.code_da='" & code_da & "' and p_av_taahodat_khososiat.code_dy='" & code_dy & "'  and     (p_av_moarefi_taahodat.noe_taahodat = N'حکمی') and   (p_av_moarefi_taahodat.name_taahodat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))

                                            If dt_khososiat.Rows.Count > 0 Then
                                                ' Unlike kos, the basis here comes from the highest
                                                ' code_makhfi for this name and employment code,
                                                ' with no date or activity filter.
                                                dt_moaf = objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_makhfi in (select max(code_makhfi) from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                                                If dt_moaf.Rows.Count > 0 Then
                                                    code_masmol_mohsebe_moaf_isr = Trim(dt_moaf.Rows(0).Item(0).ToString)
                                                End If

                                                code_saretar = ""
                                                If dt_HKT.Rows.Count > 0 Then
                                                    code_saretar = Trim(dt_HKT.Rows(0).Item(0).ToString)
                                                    If Not F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage = "" Then
                                                    End If
                                                End If
                                                If Not code_saretar = "" Then


                                                    Try

                                                        dt_onvanhokm = objDbfunctions.FunQry(" SELECT mablag from p_Ev_taahodat_hokm_kosor   where shomare=N'" & code_saretar & "'  and code_p=N'" & Trim(DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  name_taahodat=N'" & Trim(dt_mazaya.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                        If dt_onvanhokm.Rows.Count > 0 Then
                                                            mablagh_mahesabati = CInt(Val(dt_onvanhokm.Rows(0).Item(0).ToString))

                                                        End If
                                                    Catch ex As Exception

                                                    End Try
                                                End If
                                            End If
                                        End If
                                        mysplit(i) = mablagh_mahesabati.ToString
                                    End If

                                End If
                            End If

                        Next

                        Dim mablagh As String

                        ' Rebuilds the expression from the substituted pieces and evaluates it
                        ' with Evaluator.EvalToString. Example: "Maz5~*~10~/~100" with Maz5
                        ' resolved to 2000000 becomes "2000000*10/100", which evaluates to 200000.
                        ' Val then reads the result and CInt rounds it.
                        mablagh = Join(mysplit, "")
                        mablagh = Evaluator.EvalToString(mablagh)

                        ' Under NoeMali 3, "عیدی و پاداش" is capped per year. Earlier years use a
                        ' fixed cap. Later years scale the cap by mablagh_mazaya/365. Example: 200
                        ' days with the first scaled constant gives 125392500*200/365 ≈
                        ' 68,708,219, and any larger result is cut to that.
                        If (Trim(DataGridView1.Columns(column).HeaderText) = "عیدی و پاداش") And set_narmafzar.NoeMali = 3 Then
                            Dim mablagh_eidi_kol As Double = 0
                            If Val(sal) = 1397 And CInt(Val(mablagh)) > 33421719 Then
                                mablagh = "33421719"
                            End If
                            If Val(sal) = 1398 And CInt(Val(mablagh)) > 45506430 Then
                                mablagh = "45506430"
                            End If
                            If Val(sal) = 1399 And CInt(Val(mablagh)) > 57312810 Then
                                mablagh = "57312810"
                            End If
                            If Val(sal) = 1400 And CInt(Val(mablagh)) > 79664850 Then
                                mablagh = "79664850"
                            End If
                            If Val(sal) = 1401 And CInt(Val(mablagh)) > CInt(125392500 * mablagh_mazaya / 365) Then
                                prtNo = (125392500 * mablagh_mazaya / 365)
                                mablagh = prtNo.ToString
                            End If
                            If Val(sal) = 1402 And CInt(Val(mablagh)) > CInt(159248520 * mablagh_mazaya / 365) Then
                                prtNo = (159248520 * mablagh_mazaya / 365)
                                mablagh = prtNo.ToString
                            End If
                            If Val(sal) = 1403 And CInt(Val(mablagh)) > CInt(214985520 * mablagh_mazaya / 365) Then
                                prtNo = (214985520 * mablagh_mazaya / 365)
                                mablagh = prtNo.ToString

                            End If
                            ' MablagEidiDehyari adds up the capped holiday-bonus amounts across
                            ' calls. The tax total below leaves these headers out under NoeMali 3.
                            MablagEidiDehyari = MablagEidiDehyari + CInt(Val(mablagh))
                        End If

                        ' "عیدی" and "پاداش" each have their own, lower yearly caps, scaled by the
                        ' same day count for the later years.
                        If (Trim(DataGridView1.Columns(column).HeaderText) = "عیدی" Or Trim(DataGridView1.Columns(column).HeaderText) = "پاداش") And set_narmafzar.NoeMali = 3 Then
                            If Val(sal) = 1400 And CInt(Val(mablagh)) > 39832425 Then
                                mablagh = "39832425"
                            End If
                            If Val(sal) = 1401 And CInt(Val(mablagh)) > CInt(62696250 * mablagh_mazaya / 365) Then
                                mablagh = CInt(62696250 * mablagh_mazaya / 365)
                            End If
                            If Val(sal) = 1402 And CInt(Val(mablagh)) > CInt(79624260 * mablagh_mazaya / 365) Then
                                mablagh = CInt(79624260 * mablagh_mazaya / 365)
                            End If
                            If Val(sal) = 1403 And CInt(Val(mablagh)) > CInt(107492760 * mablagh_mazaya / 365) Then
                                mablagh = CInt(107492760 * mablagh_mazaya / 365)

                            End If
                            MablagEidiDehyari = MablagEidiDehyari + CInt(Val(mablagh))
                        End If


                        ' The cell gets the rounded result. Tag keeps the substituted numeric
                        ' expression, prefixed with " + " so later text can be appended to a
                        ' formula string.
                        DataGridView1.Rows(rows).Cells(column).Value = CInt(Val(mablagh))
                        DataGridView1.Rows(rows).Cells(column).Tag = " + " + Join(mysplit, "")
                        ' The tooltip is rebuilt from the display expression. It is split on "~"
                        ' into pieces held in a ListBox used only as a list. The loop starts at
                        ' index 1, so the first character of the trimmed text is never copied.
                        Dim mysplit_all As New ListBox
                        Dim count_mablagh_tooltip As String = ""

                        For kol As Integer = 1 To Len(Trim(ebarat_tarjome)) - 1
                            If Not Trim(ebarat_tarjome)(kol) = "~" Then
                                count_mablagh_tooltip = count_mablagh_tooltip + Trim(ebarat_tarjome).ToString()(kol)
                            Else
                                mysplit_all.Items.Add(Trim(Replace(Trim(count_mablagh_tooltip), "~", "", 1, -1)))
                                count_mablagh_tooltip = ""
                            End If
                        Next

                        ' The text after the last "~" is added as the final piece. An expression
                        ' without any "~" ends up as a single piece.
                        mysplit_all.Items.Add(Trim(Replace(Trim(count_mablagh_tooltip), "~", "", 1, -1)))

                        Dim str_mablagh_mahesabati As String = ""

                        If mysplit_all.Items.Count > 0 Then
                            For del15 As Integer = 0 To mysplit_all.Items.Count - 1
                                ' Non-numeric pieces get a space before them, while numbers, "0"
                                ' and "." are appended directly. Example: pieces Base, *, 10, /,
                                ' 100 give "Base *10 /100", shown as " + Base *10 /100".
                                If Val(mysplit_all.Items.Item(del15)) = 0 And Not Trim(mysplit_all.Items.Item(del15)) = "0" And Not Trim(mysplit_all.Items.Item(del15)) = "." Then
                                    str_mablagh_mahesabati = Trim(str_mablagh_mahesabati) + " " + Trim(mysplit_all.Items.Item(del15))
                                Else
                                    str_mablagh_mahesabati = Trim(str_mablagh_mahesabati) + Trim(mysplit_all.Items.Item(del15))
                                End If
                            Next
                        Else
                            mysplit_all.Items.Clear()
                        End If

                        DataGridView1.Rows(rows).Cells(column).ToolTipText = " + " + str_mablagh_mahesabati

                        ' The overtime amount is also kept alone in mablag_azafekari, overwritten
                        ' on each call for that header.
                        If Trim(DataGridView1.Columns(column).HeaderText) = "اضافه کاری" Then
                            mablag_azafekari = CInt(Val(mablagh))
                        End If

                        sum_mazaya = sum_mazaya + CInt(Val(mablagh))

                        ' The tax total leaves out the three holiday-bonus headers under NoeMali
                        ' 3. They still reach sum_mazaya, insurance, pension and the anbashtgar
                        ' totals when their flags are set.
                        If moaf_isr_calc = True And Not (Trim(DataGridView1.Columns(column).HeaderText) = "عیدی و پاداش" And set_narmafzar.NoeMali = 3) And Not (Trim(DataGridView1.Columns(column).HeaderText) = "عیدی" And set_narmafzar.NoeMali = 3) And Not (Trim(DataGridView1.Columns(column).HeaderText) = "پاداش" And set_narmafzar.NoeMali = 3) Then
                            maliat_masmol = (maliat_masmol + CInt(Val(mablagh)))
                            maliat_masmol_asli = maliat_masmol_asli + CInt(Val(mablagh))
                            maliat_masmolFormul = maliat_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            maliat_masmolMohasebe = maliat_masmolMohasebe + " + " + CInt(Val(mablagh)).ToString

                        End If
                        If moaf_isr_count = True Then
                            bime_masmol = (bime_masmol + CInt(Val(mablagh)))
                            bime_masmolAsli = bime_masmolAsli + CInt(Val(mablagh))
                            bime_masmolFormul = bime_masmolFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            bime_masmolMahsol = bime_masmolMahsol + " + " + (Val(mablagh)).ToString
                        End If
                        If if_bazneshastagi = True Then
                            bime_mashmol_baznashastagi = (bime_mashmol_baznashastagi + CInt(Val(mablagh)))
                            bime_mashmol_baznashastagiFormul = bime_mashmol_baznashastagiFormul + " + " + (DataGridView1.Columns(column).HeaderText)
                            bime_mashmol_baznashastagiMohasebe = bime_mashmol_baznashastagiMohasebe + " + " + (Val(mablagh)).ToString
                        End If

                        ' mogarrymahaval is skipped while mohasebe_moavage is True;
                        ' mogarrymahaval_gabl receives every computed amount whose anbashtgar flag
                        ' is set.
                        If if_anbashtgar = True And mohasebe_moavage = False Then
                            mogarrymahaval = mogarrymahaval + CInt(Val(mablagh))
                        End If
                        If if_anbashtgar = True Then
                            mogarrymahaval_gabl = mogarrymahaval_gabl + CInt(Val(mablagh))
                        End If

                    End If


                Catch ex As Exception

                    ' Any error in the formula path is reported with the column header. Values
                    ' already written to the cell or totals before the error stay in place.
                    MessageBox.Show(Trim(DataGridView1.Columns(column).HeaderText) & ": " & ex.Message)
                End Try
        End Select

        ' Common exit for all three cases. Unless NoeMali is 3, karkard_moaser goes back to its
        ' entry value, so the next column starts from the same day count.
        If Not set_narmafzar.NoeMali = 3 Then
            karkard_moaser = out_moaser
        End If

    End Sub


End Class
