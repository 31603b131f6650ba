' Fills one cell of DataGridView1, chosen by row and column, and adds the amount written there to
' the form-level running total sum_tahodat. The column header names an entry of
' p_av_moarefi_taahodat, row 0 of each column holds that column's code_makhfi, and cell 0 of the
' target row holds the code_p that every query combines with the five set_data codes and the
' current sal and mah. Control first passes a chain of early exits and overrides: stored results,
' eligibility checks against the latest qualifying order, and the Pasandaz flag. It then branches
' on the entry's type into a monthly input value, an order-based amount, or a tilde-separated
' formula whose tokens are replaced by looked-up numbers and then evaluated. The method also sets
' test_mashmole_bime or test_bime_baznashastagi, appends rows to dt_abartat_sharti and may default
' bime_masmol, so sal, mah, code_estakhdam, karkard_moaser, gaybat, saat_roz, dt_HKT, dt_HM and
' the NoeMafiat settings must be loaded before each call.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits Form

    ''' <summary>
    ''' rows and column are grid indexes. The outcome is the target cell's Value, Tag and
    ''' ToolTipText plus a change to sum_tahodat. Tag is the Integer 0 for plain amounts and formula
    ''' text for computed ones. Many paths end with Exit Sub and leave the cell as it was, so a
    ''' caller looping over cells sees untouched cells whenever the method declines to compute.
    ''' </summary>
    Private Sub taahodat(ByVal rows As Integer, ByVal column As Integer)
        Dim tarikh_shoro, tarikh_payan As String

        Dim dt, dt2 As DataTable
        Dim dtUshD As New DataTable
        ' dtUshD holds the entry's type in item 0 (noe_taahodat) and its stored name in item 1.
        ' Because the row is matched on name_taahodat equal to the trimmed header, item 1 holds
        ' that same name, and every later name test reads item 1 rather than the header.
        dtUshD = objDbfunctions.FunQry("select noe_taahodat,name_taahodat from p_av_moarefi_taahodat where name_taahodat=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        Dim tita As String
        ' A header with no entry in p_av_moarefi_taahodat for this set_data scope leaves the cell
        ' and sum_tahodat untouched.
        If dtUshD.Rows.Count < 1 Then
            Exit Sub
        End If
        tita = Trim(Me.DataGridView1.Columns(column).HeaderText)
        ' With zero karkard_moaser, every column except one titled exactly "پس انداز" is skipped
        ' here, including the "پس اندار" spelling. This is why the month-length branch further
        ' down, which tests karkard_moaser = 0 together with those titles, can in practice only
        ' run for "پس انداز".
        If karkard_moaser = 0 And tita <> "پس انداز" Then
            Exit Sub
        End If
        ' bime_masmol falls back to bimmashom when it is zero. This has to happen before the
        ' eligibility checks below, which exit on a zero bime_masmol, and before any "مشمول بیمه"
        ' formula token reads it.
        If bime_masmol = 0 Then bime_masmol = bimmashom

        Dim dt_mov As New DataTable

        ' Reads the column's settings row for the current code_estekhdam and for the code_makhfi
        ' kept in row 0 of this column. Val turns a blank or non-numeric row-0 cell into 0. The
        ' two flags it returns decide whether a stored result replaces the computation.
        dt_mov = objDbfunctions.FunQry("select moavage_sale_jari,moavage_na_pazir from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_makhfi='" & Val(Me.DataGridView1.Rows(0).Cells(column).Value.ToString) & "'", ClsFunction.DataType.DataTable)
        If dt_mov.Rows.Count > 0 Then

            ' Only when mohasebe_moavage is True and the settings row has moavage_na_pazir set is
            ' the amount copied from stored results instead of being computed. Otherwise control
            ' drops through to the regular path.
            If mohasebe_moavage = True Then

                If dt_mov.Rows(0)("moavage_na_pazir") = True Then
                    Dim magdar As New DataTable

                    ' Takes the newest row, by max(id), from p_M_Mohasebe_Moavage for this header
                    ' name, code_p, sal and mah. noe_amalkar must start with the first character
                    ' of the column's Name, not its header. For example, Name "t12" gives the
                    ' pattern 't%'. An empty Name gives '%', which matches any noe_amalkar.
                    magdar = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim((Me.DataGridView1.Columns(column).HeaderText.ToString)) & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(Me.DataGridView1.Columns(column).Name.ToString), 1, 1) & "%' and id in (select max(id) from p_M_Mohasebe_Moavage where name_amalkar=N'" & Trim((Me.DataGridView1.Columns(column).HeaderText.ToString)) & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(Me.DataGridView1.Columns(column).Name.ToString), 1, 1) & "%')  ", ClsFunction.DataType.DataTable)
                    If magdar.Rows.Count < 1 Then

                        ' The fallback reads p_M_Mohasebe_Hogog with the same filters but with no
                        ' max(id) narrowing, so the first row the server returns is used.
                        magdar = objDbfunctions.FunQry(" select magdar from p_M_Mohasebe_Hogog where name_amalkar=N'" & Trim((Me.DataGridView1.Columns(column).HeaderText.ToString)) & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and noe_amalkar like '" & Mid(Trim(Me.DataGridView1.Columns(column).Name.ToString), 1, 1) & "%'", ClsFunction.DataType.DataTable)
                    End If
                    ' With a stored figure, the cell gets its Val, Tag 0 and an empty tooltip, and
                    ' the figure is added to sum_tahodat. Without one, the cell becomes 0 and the
                    ' total is left alone. Both ways exit, so the eligibility checks and the type
                    ' branches are skipped for this cell.
                    If magdar.Rows.Count > 0 Then

                        Me.DataGridView1.Rows(rows).Cells(column).Value = Val(magdar.Rows(0).Item(0).ToString)
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_tahodat = sum_tahodat + Val(magdar.Rows(0).Item(0).ToString)
                        Exit Sub

                    Else
                        ' Zero is written without touching sum_tahodat, so the running total stays
                        ' consistent with the cell.
                        Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        Exit Sub
                    End If
                End If

            End If

        End If

        tarikh_shoro = (Trim(sal.ToString + "/" + set_mah(mah) + "/" + "01"))

        tarikh_payan = ""
        If Val(set_mah(mah)) < 7 Then tarikh_payan = (Trim(sal.ToString + "/" + set_mah(mah) + "/" + "31"))
        If Val(set_mah(mah)) < 12 Then tarikh_payan = (Trim(sal.ToString + "/" + set_mah(mah) + "/" + "30"))
        If Val(set_mah(mah)) = 12 Then tarikh_payan = (Trim(sal.ToString + "/" + set_mah(mah) + "/" + "29"))
        ' ol receives the olaviat of the latest qualifying order and stays 0 when none is found.
        ' The eligibility and Pasandaz checks below only accept order rows whose
        ' p_Ev_Ahkam_Moshakhasat.olaviat equals this value.
        Dim ol As Integer
        ol = 0
        dt2 = New DataTable
        ' The two queries differ only in where @date_sodor comes from. Whichever form is visible
        ' supplies its year box t3 and its month combo c1, whose SelectedIndex + 1 goes through
        ' set_mah, and the string is closed with "/31". For example, with t3 holding Y and index
        ' 2, the parameter is Y & "/" & set_mah("3") & "/31".
        If F_Frm_Ev_Etelaate_Mahane_Fardi2.Visible = True Then
            ' The subquery finds the highest olaviat among this code_p's orders whose name_hokm is
            ' in the listed set, after passing that list through ClsFunction.toPersianSQL. Those
            ' orders must be issued on or before @date_sodor and executed on or before date_payan,
            ' and date_atabar must be empty, null, or matched by the later-date conditions. The
            ' outer query returns that olaviat again as a single value.
            dt2 = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or  name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'  or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت'  or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  )") & "  and date_sodor<= @date_sodor  and date_ejra<= '" & date_payan & "' and( " & " date_atabar > '" & date_shoro & "%'  or date_atabar like '" & date_payan.Replace("/31", "") & "%'   or date_atabar='' or date_atabar is null )   )", "@date_sodor", F_Frm_Ev_Etelaate_Mahane_Fardi2.t3.Text & "/" & set_mah(CStr(F_Frm_Ev_Etelaate_Mahane_Fardi2.c1.SelectedIndex + 1)) & "/31")
        Else
            dt2 = FillTable(" select olaviat from p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  olaviat  in (select max(olaviat) from p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and " & ClsFunction.toPersianSQL(" (name_hokm=N'اصلاح حكم' or  name_hokm=N'حکم استخدام' or name_hokm=N'صدور حکم افزایش سنواتی' or name_hokm like N'%حکم افزایش حقوق%' or name_hokm=N'حکم تغییر نوع بیمه' or name_hokm=N'حکم تغییر نوع مالیات'   or name_hokm=N'پایان خدمت به دلیل تبدیل وضعیت' or name_hokm=N'افزایش حقوق 1'  or name_hokm=N'افزایش حقوق'  )") & "  and date_sodor<= @date_sodor  and date_ejra<= '" & date_payan & "' and(  " & " date_atabar > '" & date_shoro & "%'  or date_atabar like '" & date_payan.Replace("/31", "") & "%'   or date_atabar='' or date_atabar is null )   )", "@date_sodor", F_Frm_Ev_Etelaate_Mahane2.t3.Text & "/" & set_mah(CStr(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1)) & "/31")
        End If

        ' Only the first row is read. Val gives 0 for a non-numeric olaviat, which in turn makes
        ' the later olaviat checks look for order rows with olaviat 0.
        If dt2.Rows.Count > 0 Then
            ol = Val(dt2.Rows(0).Item(0).ToString)
        End If
        Dim dt_adam_mohasebe As New DataTable

        ' FunQry_sys reads the system-level shercat table. Any row at all means the
        ' adammohasebebimemaliyatmoavage flag is set to '1'.
        dt_adam_mohasebe = objDbfunctions.FunQry_sys(" select adammohasebebimemaliyatmoavage  from shercat where adammohasebebimemaliyatmoavage='1' ", ClsFunction.DataType.DataTable)

        ' When mohasebe_moavage and that flag are both on, the four listed employer-side columns
        ' are not computed. The stored p_M_Mohasebe_Hogog figure for this sal, mah and code_p is
        ' copied instead, or 0 when absent, then added to sum_tahodat, and the method exits before
        ' any eligibility check.
        If mohasebe_moavage = True And dt_adam_mohasebe.Rows.Count > 0 Then
            If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تامین اجتماعی سهم کارفرما" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه بیکاری" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه خدمات درمانی سهم کار فرما" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه بازنشستگی سهم کار فرما" Then
                Dim magdar As New DataTable
                Dim magdar_bim As Double = 0

                ' No max(id) or noe_amalkar filter here, so if several stored rows share the name,
                ' period and code_p, the first one returned wins.
                magdar = objDbfunctions.FunQry("select magdar from p_M_Mohasebe_Hogog where  name_amalkar=N'" & Trim((Me.DataGridView1.Columns(column).HeaderText.ToString)) & "'  and sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & "  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If magdar.Rows.Count > 0 Then
                    magdar_bim = Val(magdar.Rows(0).Item(0).ToString)
                End If
                Me.DataGridView1.Rows(rows).Cells(column).Value = magdar_bim
                Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                sum_tahodat = sum_tahodat + magdar_bim
                Exit Sub
            End If
        End If
        ' For this column the row must have a p_Ev_Ahkam_Sayer entry flagged chek_taminejtemai =
        ' '1' whose matching p_Ev_Ahkam_Moshakhasat row carries olaviat = ol. The join covers all
        ' five scope codes, sh_hokm and code_p.
        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تامین اجتماعی سهم کارفرما" Then
            Dim dtBime As New DataTable
            dtBime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai    FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_taminejtemai = '1')" & " and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & ol & "' ", ClsFunction.DataType.DataTable)

            ' No eligible order row, or a zero bime_masmol even after the fallback to bimmashom,
            ' leaves the cell and total untouched.
            If dtBime.Rows.Count < 1 Or bime_masmol = 0 Then
                Exit Sub
            End If

            ' test_mashmole_bime is only set to True in this method and nothing here clears it, so
            ' it stays True across later calls until something outside resets it.
            test_mashmole_bime = True
        End If

        ' NoeMafiatBimeTakmili = -1 skips this column entirely. Further down, the value 3 adds
        ' MabBimeTakmiliSahmkarkar to the amount, 2 cancels the amount to zero, and 4 rewrites the
        ' formula before it is evaluated.
        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = -1 Then
            Exit Sub
        End If

        ' The same switch exists for the two listed names with NoeMafiatBimeomr. Here -1 skips the
        ' column, and 3 and 2 later add MabBimeOmrSahmkarkar or cancel the amount, mirroring the
        ' previous setting.
        If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = -1 Then
            Exit Sub
        End If

        ' This uses the same chek_taminejtemai = '1' test and the same bime_masmol guard as the
        ' first eligibility check, and on success sets the same test_mashmole_bime flag.
        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه بیکاری" Then
            Dim dtBime As New DataTable
            dtBime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai    FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_taminejtemai = '1')" & " and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and  p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and  p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and  p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and  p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and  p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & ol & "' ", ClsFunction.DataType.DataTable)

            If dtBime.Rows.Count < 1 Or bime_masmol = 0 Then
                Exit Sub
            End If
            test_mashmole_bime = True
        End If

        ' This column is gated on chek_bimedarmani = '1' instead, with the bime_masmol guard and
        ' the test_mashmole_bime flag unchanged.
        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه خدمات درمانی سهم کار فرما" Then
            Dim dtBime As New DataTable
            dtBime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai    FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_bimedarmani = '1')" & " and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and  p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and  p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and  p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and  p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and  p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & ol & "'", ClsFunction.DataType.DataTable)
            If dtBime.Rows.Count < 1 Or bime_masmol = 0 Then
                Exit Sub
            End If
            test_mashmole_bime = True
        End If

        ' This check is gated on chek_bimebazneshastagi = '1' and filters the scope codes on the
        ' p_Ev_Ahkam_Moshakhasat side of the join. Its guard is bime_mashmol_baznashastagi rather
        ' than bime_masmol, and it sets test_bime_baznashashtagi.
        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه بازنشستگی سهم کار فرما" Then
            Dim dtBime As New DataTable
            dtBime = objDbfunctions.FunQry(" SELECT  p_Ev_Ahkam_Sayer.code_p, p_Ev_Ahkam_Sayer.sh_hokm, p_Ev_Ahkam_Moshakhasat.olaviat,  p_Ev_Ahkam_Sayer.shomare_bimetaminejtemai   , p_Ev_Ahkam_Moshakhasat.date_ejra,p_Ev_Ahkam_Moshakhasat.date_sodor  FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN  p_Ev_Ahkam_Sayer ON  p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     (p_Ev_Ahkam_Sayer.chek_bimebazneshastagi ='1')" & " and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Moshakhasat.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Moshakhasat.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Moshakhasat.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Moshakhasat.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Moshakhasat.code_dy='" & set_data.code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & ol & "'", ClsFunction.DataType.DataTable)

            If dtBime.Rows.Count < 1 Or bime_mashmol_baznashastagi = 0 Then
                Exit Sub
            End If
            test_bime_baznashashtagi = True

        End If

        ' For any of the three header spellings, the row needs a p_Ev_Ahkam_Sayer entry with
        ' Pasandaz = '1' at olaviat ol. Otherwise the method exits without writing, so the cell
        ' keeps any earlier value.
        If Trim(Me.DataGridView1.Columns(column).HeaderText) = "پس انداز کارمندان رسمی" Or Trim(Me.DataGridView1.Columns(column).HeaderText) = "پس انداز" Or Trim(Me.DataGridView1.Columns(column).HeaderText) = "پس اندار" Then
            Dim dtSe As New DataTable

            dtSe = objDbfunctions.FunQry("  SELECT p_Ev_Ahkam_Sayer.Pasandaz " & _
                "   FROM         p_Ev_Ahkam_Moshakhasat RIGHT OUTER JOIN " & _
                " p_Ev_Ahkam_Sayer ON p_Ev_Ahkam_Moshakhasat.code_dy = p_Ev_Ahkam_Sayer.code_dy AND p_Ev_Ahkam_Moshakhasat.code_da = p_Ev_Ahkam_Sayer.code_da AND   p_Ev_Ahkam_Moshakhasat.code_b = p_Ev_Ahkam_Sayer.code_b And p_Ev_Ahkam_Moshakhasat.code_sh = p_Ev_Ahkam_Sayer.code_sh And  p_Ev_Ahkam_Moshakhasat.code_a = p_Ev_Ahkam_Sayer.code_a And  p_Ev_Ahkam_Moshakhasat.sh_hokm = p_Ev_Ahkam_Sayer.sh_hokm AND   p_Ev_Ahkam_Moshakhasat.code_p = p_Ev_Ahkam_Sayer.code_p  WHERE     " & _
                "(p_Ev_Ahkam_Sayer.Pasandaz = '1')" & " and p_Ev_Ahkam_Sayer.code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and p_Ev_Ahkam_Sayer.code_a='" & set_data.code_a & "'  and p_Ev_Ahkam_Sayer.code_sh='" & set_data.code_sh & "' and p_Ev_Ahkam_Sayer.code_b='" & set_data.code_b & "' and p_Ev_Ahkam_Sayer.code_da='" & set_data.code_da & "' and p_Ev_Ahkam_Sayer.code_dy='" & set_data.code_dy & "'   and  p_Ev_Ahkam_Moshakhasat.olaviat='" & ol & "'", ClsFunction.DataType.DataTable)
            If dtSe.Rows.Count < 1 Then
                Exit Sub
            End If

        End If

        dt = New DataTable
        Dim amalkar As String

        ' noe_taahodat selects how the amount is obtained: monthly input, order-based, or formula.
        ' A type matching none of the three cases writes nothing and adds nothing.
        amalkar = dtUshD.Rows(0).Item(0).ToString
        Select Case Trim(amalkar)

            Case ("ورودی")

                ' Any exception in this branch is swallowed. The cell keeps whatever was last
                ' written, and sum_tahodat keeps whatever was added before the failure.
                Try
                    ' Reads the magdar entered for this sal, mah, code_p and header name, limited
                    ' to noe values starting with 't'.
                    dt = (objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane " & _
                      "  where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & _
                      " and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'" & _
                     "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "' and noe like 't%' ", ClsFunction.DataType.DataTable))
                    ' When nothing was entered, a zero row is added so the lines below write 0 the
                    ' normal way. The query selects only magdar, so the table has a single column
                    ' and Rows.Add(0) fits it.
                    If dt.Rows.Count < 1 Then
                        dt.Rows.Add(0)
                    End If

                    ' The entered value is written and added first. The adjustments below then
                    ' work relative to it rather than recomputing it.
                    Me.DataGridView1.Rows(rows).Cells(column).Value = Val(dt.Rows(0).Item(0).ToString)
                    Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                    sum_tahodat = sum_tahodat + Val(dt.Rows(0).Item(0).ToString)
                    Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                    ' Mode 3 stacks the fixed share on top. For example, with 500000 entered and
                    ' MabBimeTakmiliSahmkarkar at 200000, the cell becomes 700000 and sum_tahodat
                    ' grows by 700000 in total.
                    If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then

                        Me.DataGridView1.Rows(rows).Cells(column).Value = Val(dt.Rows(0).Item(0).ToString) + MabBimeTakmiliSahmkarkar
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        sum_tahodat = sum_tahodat + MabBimeTakmiliSahmkarkar
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                    End If
                    ' Mode 2 cancels the amount: the cell becomes 0 and the value just added is
                    ' subtracted again, so the net change to sum_tahodat is zero.
                    If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 2 Then

                        Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        sum_tahodat = sum_tahodat - Val(dt.Rows(0).Item(0).ToString)
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                    End If
                    ' Same stacking and cancelling for the two listed names, driven by
                    ' NoeMafiatBimeomr and MabBimeOmrSahmkarkar. Only one of the two name groups
                    ' can match, because item 1 holds a single name.
                    If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then

                        Me.DataGridView1.Rows(rows).Cells(column).Value = Val(dt.Rows(0).Item(0).ToString) + MabBimeOmrSahmkarkar
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        sum_tahodat = sum_tahodat + MabBimeOmrSahmkarkar
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                    End If
                    If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 2 Then

                        Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        sum_tahodat = sum_tahodat - Val(dt.Rows(0).Item(0).ToString)
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                    End If

                Catch ex As Exception

                End Try

            ' Order-based amounts come from the order number in dt_HKT, except for one special
            ' column handled first.
            Case ("حکمی")

                ' With NoeMali = 3 and the header "سپرده بر حقوق", the amount comes from
                ' pasandazDehyari instead of any order. Convert.ToInt32 rounds a fractional Double
                ' to the nearest integer, halves to even. This part has no Try, so a conversion
                ' failure propagates to the caller.
                If set_narmafzar.NoeMali = 3 Then
                    If Trim(Me.DataGridView1.Columns(column).HeaderText) = "سپرده بر حقوق" Then
                        Dim u As Integer

                        u = Convert.ToInt32(pasandazDehyari)
                        Me.DataGridView1.Rows(rows).Cells(column).Value = CInt(u)
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                        sum_tahodat = sum_tahodat + u
                        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Value = u + MabBimeTakmiliSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            sum_tahodat = sum_tahodat + MabBimeTakmiliSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 2 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            sum_tahodat = sum_tahodat - u
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Value = u + MabBimeOmrSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            sum_tahodat = sum_tahodat + MabBimeOmrSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 2 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            sum_tahodat = sum_tahodat - u
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        ' Leaves before the order lookup, so this column never reads
                        ' p_Ev_taahodat_hokm_kosor.
                        Exit Sub

                    End If

                End If
                ' sh_hokmMo is the first value of the form-level dt_HKT, loaded outside this
                ' method. When dt_HKT is empty it stays "", and the branch below is skipped,
                ' leaving the cell unwritten.
                Dim sh_hokmMo As String = ""

                If dt_HKT.Rows.Count > 0 Then

                    sh_hokmMo = Trim(dt_HKT.Rows(0).Item(0).ToString)
                    If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                    End If

                End If

                If sh_hokmMo <> "" Then
                    Dim dtKos As New DataTable
                    Dim flagk As String = ""
                    ' flagk gets this column's mabnaye_mohasebe for the current code_estekhdam and
                    ' code_makhfi. It stays "" when no settings row exists, which selects the
                    ' absence-based formula below.
                    dtKos = (objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_makhfi ='" & Val(Me.DataGridView1.Rows(0).Cells(column).Value.ToString) & "'", ClsFunction.DataType.DataTable))
                    If dtKos.Rows.Count > 0 Then
                        flagk = Trim(dtKos.Rows(0).Item(0).ToString)
                    End If
                    ' Failures in the lookup or arithmetic are swallowed. The cell and total then
                    ' reflect only the steps completed before the exception.
                    Try
                        Dim dt_ko As Integer
                        ' Reads mablag from p_Ev_taahodat_hokm_kosor for the order number
                        ' (shomare), code_p and header name, limited to date_ejra on or before
                        ' date_payan. Only the first returned row is used.
                        dt = objDbfunctions.FunQry(" SELECT mablag from p_Ev_taahodat_hokm_kosor   where shomare=N'" & sh_hokmMo & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_taahodat=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            dt_ko = 0
                            ' There are three bases. "بطور ثابت" keeps the full mablag. "بر اساس
                            ' کارکرد موثر" prorates by karkard_moaser over 30. Anything else,
                            ' including an empty flagk, subtracts one thirtieth per day of gaybat.
                            ' With mablag 900000 this gives 900000, 600000 for karkard 20, and
                            ' 900000 − 90000 = 810000 for gaybat 3.
                            If flagk = "بطور ثابت" Then
                                dt_ko = Val(dt.Rows(0).Item(0).ToString)
                            ElseIf flagk = "بر اساس کارکرد موثر" Then
                                ' dt_ko is an Integer, so the Double result is rounded to the
                                ' nearest integer, halves to even. For example, 1000000 / 30 × 25
                                ' = 833333.33 becomes 833333.
                                dt_ko = Val(dt.Rows(0).Item(0).ToString) / 30 * karkard_moaser
                            Else
                                dt_ko = Val(dt.Rows(0).Item(0).ToString) - CInt((Val(dt.Rows(0).Item(0).ToString)) / 30 * gaybat)
                            End If

                            ' After the write and the addition, the same mode 3 and mode 2
                            ' adjustments as in the input case are applied to dt_ko.
                            Me.DataGridView1.Rows(rows).Cells(column).Value = dt_ko
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""
                            sum_tahodat = sum_tahodat + dt_ko
                            If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then

                                Me.DataGridView1.Rows(rows).Cells(column).Value = dt_ko + MabBimeTakmiliSahmkarkar
                                Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                                sum_tahodat = sum_tahodat + MabBimeTakmiliSahmkarkar
                                Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                            End If
                            If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 2 Then

                                Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                                Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                                sum_tahodat = sum_tahodat - dt_ko
                                Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                            End If
                            If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then

                                Me.DataGridView1.Rows(rows).Cells(column).Value = dt_ko + MabBimeOmrSahmkarkar
                                Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                                sum_tahodat = sum_tahodat + MabBimeOmrSahmkarkar
                                Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                            End If
                            If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 2 Then

                                Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                                Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                                sum_tahodat = sum_tahodat - dt_ko
                                Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                            End If
                        End If

                    Catch ex As Exception

                    End Try
                End If

            ' Formula case: the column's stored expression is filled in token by token and
            ' evaluated.
            Case ("محاسباتی")
                Dim noe_karkard As String = ""
                Dim dtkar As New DataTable

                ' noe_karkard starts as the column's own mabnaye_mohasebe. A "kar" token
                ' overwrites it with the unit of the work entry it finds. When that lookup fails,
                ' the previous value stays and drives the unit conversion.
                dtkar = (objDbfunctions.FunQry(" SELECT mabnaye_mohasebe from p_av_taahodat_khososiat  " & _
                    " where code_estekhdam='" & Val(code_estakhdam) & "'" & _
                "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_makhfi=" & Val(Me.DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_taahodat=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable))
                If dtkar.Rows.Count > 0 Then
                    noe_karkard = Trim(dtkar.Rows(0).Item(0).ToString)
                End If

                Dim dt_em As New DataTable
                Dim dt_sh As New DataTable

                ' Any exception from the queries, the evaluator or a conversion is swallowed. A
                ' cell already written stays written, and sum_tahodat keeps only what was added
                ' before the failure.
                Try
                    ' Reads the formula for this code_estekhdam, for code_khososiat equal to the
                    ' row-0 code, and for the header name. Item 0 is the tilde-separated
                    ' expression, item 1 an optional condition, and tarjome_ebarat_mohasabati a
                    ' readable form used for the tooltip.
                    dt = (objDbfunctions.FunQry(" SELECT ebarat_mohasabati,ebarat_sharti,tarjome_ebarat_mohasabati from p_avtaahodat_mohasebat  " & _
                        " where code_estekhdam='" & Val(code_estakhdam) & "'" & _
                    "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_khososiat=" & Val(Me.DataGridView1.Rows(0).Cells(column).Value.ToString) & " and  name_taahodat=N'" & Trim(Me.DataGridView1.Columns(column).HeaderText) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable))
                    ' Without a formula row nothing is written and nothing is added.
                    If dt.Rows.Count > 0 Then
                        ' Mode 4 rewrites every "+~1~" into "+~2~" in the in-memory expression
                        ' before it is split. For example, "~A~+~1~" becomes "~A~+~2~".
                        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 4 Then
                            dt.Rows(0).Item(0) = dt.Rows(0).Item(0).ToString.Replace("+~1~", "+~2~")
                        End If
                        Dim tarjome_ebarat_mohasebati As String = Trim(dt.Rows(0).Item("tarjome_ebarat_mohasabati").ToString)
                        ' A non-empty condition is appended, together with the header, to the
                        ' form-level dt_abartat_sharti. Nothing here clears that table, so it
                        ' gains one row per conditioned column on every call.
                        If Trim(dt.Rows(0).Item(1).ToString) <> "" Then
                            dt_abartat_sharti.Rows.Add(Trim(dt.Rows(0).Item(1).ToString), Trim(Me.DataGridView1.Columns(column).HeaderText))
                        End If
                        Dim ebarat As String = Trim(dt.Rows(0).Item(0).ToString)
                        ' Splitting on "~" leaves operators and literals as their own tokens.
                        ' Substitution replaces tokens in place, and Join puts them back in order.
                        ' For example, "~Y~*~50000~" splits into "", "Y", "*", "50000", "".
                        Dim separator2() As String = Split(ebarat, "~")
                        Dim op_kh_m As String
                        For j As Integer = 0 To separator2.GetUpperBound(0)

                            ' Only tokens of two or more characters are inspected. Single
                            ' characters such as operators, parentheses or a one-digit literal
                            ' pass through unchanged, and the empty tokens from leading or
                            ' trailing tildes disappear on Join.
                            If separator2(j) <> "" And separator2(j).Length > 1 Then
                                ' "Mazaya8" becomes the karkard_moaser figure unless NoeMali = 3.
                                ' In that case it goes on to the "Maz" prefix check below, because
                                ' its first three characters are "Maz", and is looked up as a
                                ' p_av_moarefi_mazaya parameter.
                                If separator2(j).Trim = "Mazaya8" And Not set_narmafzar.NoeMali = 3 Then
                                    separator2(j) = karkard_moaser

                                End If
                                ' op_kh_m holds at most the first three characters. This means
                                ' "T1", "T2", "T3" and "TF" match only tokens of exactly two
                                ' characters. A token like "T12" yields "T12", matches nothing,
                                ' and stays in the expression as literal text for the evaluator.
                                op_kh_m = Mid(Trim(separator2(j)), 1, 3)
                                If op_kh_m = "T1" Then
                                    Dim dt_bde As New DataTable
                                    ' Reads tabai1 from this code_p's p_ep_bime_darmani row with
                                    ' the latest tarikh_ejra on or before the first day of the
                                    ' period (sal / set_mah(mah) / 01). Without such a row the
                                    ' token becomes 0.
                                    dt_bde = objDbfunctions.FunQry(" select tabai1 from p_ep_bime_darmani as a " & _
                                     " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_bde.Rows.Count > 0 Then
                                        separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                    Else
                                        separator2(j) = 0
                                    End If
                                ElseIf op_kh_m = "T2" Then
                                    Dim dt_bde As New DataTable
                                    ' Same date rule as the previous token, reading tabai2.
                                    dt_bde = objDbfunctions.FunQry(" select tabai2 from p_ep_bime_darmani as a " & _
                                     " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_bde.Rows.Count > 0 Then
                                        separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                    Else
                                        separator2(j) = 0
                                    End If
                                ElseIf op_kh_m = "T3" Then
                                    Dim dt_bde As New DataTable
                                    ' Same date rule again, reading tabai3.
                                    dt_bde = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a " & _
                                     " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)
                                    If dt_bde.Rows.Count > 0 Then
                                        separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                    Else
                                        separator2(j) = 0
                                    End If
                                ElseIf op_kh_m = "TF" Then
                                    Dim dt_bde As New DataTable
                                    ' Reads tabai3 as the previous token does, but when no
                                    ' p_ep_bime_darmani row exists it falls back to TedadFarzand
                                    ' from p_ep_bime_Ejtemai under the same date rule, and only
                                    ' then to 0.
                                    dt_bde = objDbfunctions.FunQry(" select tabai3 from p_ep_bime_darmani as a " & _
                                     " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_bde.Rows.Count > 0 Then
                                        separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                    Else
                                        dt_bde = objDbfunctions.FunQry(" select TedadFarzand from p_ep_bime_Ejtemai as a " & _
                                                                        " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_Ejtemai as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01')", ClsFunction.DataType.DataTable)

                                        If dt_bde.Rows.Count > 0 Then
                                            separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                        Else
                                            separator2(j) = 0
                                        End If
                                    End If
                                ElseIf op_kh_m = "TM2" Then
                                    Dim dt_bde As New DataTable
                                    ' Prefix "TM2" reads MabT2 with the same
                                    ' latest-row-before-period rule, 0 when absent.
                                    dt_bde = objDbfunctions.FunQry(" select MabT2 from p_ep_bime_darmani as a " & _
                                     " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_bde.Rows.Count > 0 Then
                                        separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                    Else
                                        separator2(j) = 0
                                    End If
                                ElseIf op_kh_m = "TM3" Then
                                    Dim dt_bde As New DataTable
                                    ' Prefix "TM3" reads MabT3 the same way.
                                    dt_bde = objDbfunctions.FunQry(" select MabT3 from p_ep_bime_darmani as a " & _
                                     " where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    and  a.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  b.tarikh_ejra <= '" & sal.ToString & "/" & set_mah(mah) & "/01' )", ClsFunction.DataType.DataTable)
                                    If dt_bde.Rows.Count > 0 Then
                                        separator2(j) = Val(dt_bde.Rows(0).Item(0).ToString)
                                    Else
                                        separator2(j) = 0
                                    End If

                                ElseIf op_kh_m = "kar" Then
                                    ' k_r accumulates the token's work value in the unit chosen by
                                    ' noe_karkard. It stays 0 when the parameter, the monthly
                                    ' entries or the unit is missing.
                                    Dim k_r As Double
                                    k_r = 0
                                    ' The whole trimmed token is used as the parameter key to find
                                    ' name_karkard in p_av_karkard.
                                    dt_em = objDbfunctions.FunQry("select name_karkard from p_av_karkard where parameter='" & Trim(separator2(j)) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_em.Rows.Count > 0 Then

                                        ' Collects this month's p_Ev_Etelaate_Mahane entries whose
                                        ' name contains name_karkard, of any noe, ordered by noe.
                                        ' Every match is summed, not just the first.
                                        dt_sh = objDbfunctions.FunQry("select name,magdar,code_makhfi from p_Ev_Etelaate_Mahane where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & " and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and name like N'%" & Trim(dt_em.Rows(0).Item(0).ToString) & "%'  order by noe", ClsFunction.DataType.DataTable)
                                        If dt_sh.Rows.Count > 0 Then
                                            ' The unit is looked up with the code_makhfi of the
                                            ' first matching entry and stored back into the shared
                                            ' noe_karkard variable.
                                            dtkar = objDbfunctions.FunQry(" SELECT noe_karkard from p_av_karkard_khososiat   where  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_makhfi=" & Val(dt_sh.Rows(0).Item(2).ToString) & " and  name_karkard=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                            If dtkar.Rows.Count > 0 Then
                                                noe_karkard = Trim(dtkar.Rows(0).Item(0).ToString)
                                            End If

                                            For i As Integer = 0 To dt_sh.Rows.Count - 1

                                                ' For a day-based unit, entries named with "روز" or
                                                ' "مورد" count as they are, hour entries are divided
                                                ' by saat_roz, and minute entries by 60 × saat_roz.
                                                ' With saat_roz 8, entries of 2, 4 and 30 give 2 +
                                                ' 0.5 + 0.0625 = 2.5625.
                                                If noe_karkard = "روز" Or noe_karkard = "روز/ساعت/دقیقه" Then

                                                    ' InStr returns a position, 0 when absent. Or-ing
                                                    ' two positions, or And-ing a position with True
                                                    ' (-1), stays nonzero exactly when the text is
                                                    ' found, so these tests act as "contains" checks.
                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "روز") Or InStr(dt_sh.Rows(i).Item(0).ToString, "مورد") Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString)

                                                    End If
                                                    ' An entry whose name holds both the hour word and
                                                    ' the minute word is excluded here and counted only
                                                    ' by the minute rule below, so it is never counted
                                                    ' twice.
                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "ساعت") And (InStr(dt_sh.Rows(i).Item(0).ToString, "دقیقه") < 1) Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString) / saat_roz
                                                    End If

                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "دقیقه") Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString) / (60 * saat_roz)
                                                    End If
                                                End If

                                                ' For an hour-based unit, day entries are multiplied
                                                ' by saat_roz, hours count as they are, and minutes
                                                ' are divided by 60. With saat_roz 8, entries of 2,
                                                ' 4 and 30 give 16 + 4 + 0.5 = 20.5. The "ساعت" unit
                                                ' below uses identical rules.
                                                If noe_karkard = "ساعت / دقیقه" Then

                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "روز") Or InStr(dt_sh.Rows(i).Item(0).ToString, "مورد") Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString) * saat_roz

                                                    End If
                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "ساعت") And (InStr(dt_sh.Rows(i).Item(0).ToString, "دقیقه") < 1) Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString)
                                                    End If

                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "دقیقه") Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString) / 60
                                                    End If
                                                End If

                                                If noe_karkard = "ساعت" Then

                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "روز") Or InStr(dt_sh.Rows(i).Item(0).ToString, "مورد") Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString) * saat_roz

                                                    End If
                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "ساعت") And (InStr(dt_sh.Rows(i).Item(0).ToString, "دقیقه") < 1) Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString)
                                                    End If

                                                    If InStr(dt_sh.Rows(i).Item(0).ToString, "دقیقه") Then
                                                        k_r += Val(dt_sh.Rows(i).Item(1).ToString) / 60
                                                    End If
                                                End If
                                            Next
                                        End If
                                    End If
                                    ' The sum goes back into the expression as text. A zero result
                                    ' therefore contributes "0" rather than being dropped.
                                    separator2(j) = k_r.ToString

                                ElseIf op_kh_m = "MH1" Then

                                    ' Prefix "MH1" becomes the Integer sum of mablag in
                                    ' p_Ev_Ahkam_Hogog for the order number from dt_HM. A
                                    ' non-empty F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage replaces
                                    ' that number. The Integer assignment rounds any fractional
                                    ' sum.
                                    Dim magdar As Integer = 0
                                    Dim sh_hokmMo As String = ""
                                    If dt_HM.Rows.Count > 0 Then
                                        sh_hokmMo = Trim(dt_HM.Rows(0).Item(0).ToString)

                                        If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then

                                            sh_hokmMo = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
                                        End If
                                    End If
                                    If sh_hokmMo <> "" Then
                                        dt = objDbfunctions.FunQry(" SELECT sum(mablag) from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & sh_hokmMo & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
                                    End If
                                    If dt.Rows.Count > 0 Then
                                        magdar = Val(dt.Rows(0).Item(0).ToString)
                                    End If
                                    separator2(j) = magdar.ToString

                                ElseIf op_kh_m = "Maz" Then
                                    ' Prefix "Maz" looks up the parameter in p_av_moarefi_mazaya.
                                    ' Its name and its type (item 1) then choose between a monthly
                                    ' input value and an order-based amount. kar1 stays 0 when
                                    ' neither yields a value.
                                    Dim kar1 As Double = 0
                                    dt_em = objDbfunctions.FunQry("select name_mazaya,noe_mazaya from p_av_moarefi_mazaya where parameter='" & Trim(separator2(j)) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_em.Rows.Count > 0 Then

                                        Select Case Trim(dt_em.Rows(0).Item(1).ToString)
                                            Case ("ورودی")

                                                Try
                                                    ' For an input-type item, the token becomes this
                                                    ' month's entered magdar under the same name,
                                                    ' limited to noe starting with 'M'.
                                                    dt = (objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane  " & _
                                                          " where    sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & _
                                                          " and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'" & _
                                                         "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and noe like 'M%'", ClsFunction.DataType.DataTable))
                                                    If dt.Rows.Count > 0 Then


                                                        kar1 = Val(dt.Rows(0).Item(0).ToString)
                                                    End If

                                                Catch ex As Exception

                                                End Try

                                            Case ("حکمی")

                                                Dim dt_kos As New DataTable
                                                ' Selects the settings row in force for this name
                                                ' and code_estekhdam: the max code_makhfi among rows
                                                ' executed on or before (sal, mah) and issued on or
                                                ' before the t3 year (@sale_sodor) and c1 month. The
                                                ' row must be active (geyre_faal '0', sabt '1'). It
                                                ' must also be valid through the period, where
                                                ' sal_etabar 0 or null means open-ended. Item 1 is
                                                ' its mabnaye_mohasebe.
                                                dt_kos = FillTable("SELECT        p_av_mazaya_khososiat.code_makhfi, p_av_mazaya_khososiat.mabnaye_mohasebe FROM            p_av_moarefi_mazaya RIGHT OUTER JOIN " & _
                                                        " p_av_mazaya_khososiat ON p_av_moarefi_mazaya.code_dy = p_av_mazaya_khososiat.code_dy AND p_av_moarefi_mazaya.code_da = p_av_mazaya_khososiat.code_da AND p_av_moarefi_mazaya.code_b = p_av_mazaya_khososiat.code_b AND p_av_moarefi_mazaya.code_sh = p_av_mazaya_khososiat.code_sh AND   p_av_moarefi_mazaya.code_a = p_av_mazaya_khososiat.code_a AND p_av_moarefi_mazaya.name_mazaya = p_av_mazaya_khososiat.name_mazaya" & _
                                                        " where p_av_mazaya_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_mazaya_khososiat AS a   WHERE       code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and " & _
                                                        " a.name_mazaya = p_av_mazaya_khososiat.name_mazaya AND a.code_estekhdam = p_av_mazaya_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_mazaya_khososiat.geyre_faal='0' and p_av_mazaya_khososiat.sabt='1' and (p_av_mazaya_khososiat.sal_etabar>" & sal & "  or  p_av_mazaya_khososiat.sal_etabar='0' or  p_av_mazaya_khososiat.sal_etabar is null  or  (p_av_mazaya_khososiat.sal_etabar= " & sal & "   and    p_av_mazaya_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_mazaya_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and p_av_mazaya_khososiat.code_a='" & set_data.code_a & "'  and p_av_mazaya_khososiat.code_sh='" & set_data.code_sh & "' and p_av_mazaya_khososiat.code_b='" & set_data.code_b & "' and p_av_mazaya_khososiat.code_da='" & set_data.code_da & "' and p_av_mazaya_khososiat.code_dy='" & set_data.code_dy & "'  and     (p_av_moarefi_mazaya.noe_mazaya = N'حکمی') and   (p_av_moarefi_mazaya.name_mazaya=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                                                If dt_kos.Rows.Count > 0 Then
                                                    Dim dt21 As New DataTable

                                                    Dim flagk As String = ""
                                                    dt21 = (objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_mazaya_khososiat where name_mazaya=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_makhfi='" & Val(dt_kos.Rows(0).Item(0).ToString) & "'", ClsFunction.DataType.DataTable))
                                                    If dt21.Rows.Count > 0 Then
                                                        flagk = Trim(dt21.Rows(0).Item(0).ToString)
                                                    End If
                                                    ' The order number comes from dt_HM, and
                                                    ' F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage overrides
                                                    ' it when non-empty. Without either, nothing is read
                                                    ' and the token becomes 0.
                                                    Dim sh_hokmMo As String = ""
                                                    If dt_HM.Rows.Count > 0 Then
                                                        sh_hokmMo = Trim(dt_HM.Rows(0).Item(0).ToString)

                                                        If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then

                                                            sh_hokmMo = F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage
                                                        End If
                                                    End If
                                                    If sh_hokmMo <> "" Then

                                                        Try
                                                            ' Reads this item's mablag on that order for code_p.
                                                            ' Only the first row is used, and without one kar1
                                                            ' stays 0.
                                                            dt = objDbfunctions.FunQry(" SELECT mablag from p_Ev_Ahkam_Hogog   where sh_hokm=N'" & sh_hokmMo & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_mazaya=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' ", ClsFunction.DataType.DataTable)
                                                            If dt.Rows.Count > 0 Then


                                                                ' baz receives the final amount. baz2 stays 0 and is
                                                                ' only added in the absence formula.
                                                                Dim baz As Integer = 0
                                                                Dim baz2 As Integer = 0

                                                                Dim magdar As Integer = Val(dt.Rows(0).Item(0).ToString)
                                                                ' When NoeMali = 3, sal equals the literal shown and
                                                                ' mah is below 4, the stored mablag is replaced for
                                                                ' the specific item names handled below. Every other
                                                                ' item name keeps its stored amount.
                                                                If set_narmafzar.NoeMali = 3 And Val(sal) = 1399 And Val(mah) < 4 Then

                                                                    Dim mohandes As Integer = 1
                                                                    Dim sabege As Integer = 0
                                                                    Dim shart_kasri As Integer = 0
                                                                    Dim madrak As String = ""
                                                                    Dim mobtakar As String = ""
                                                                    Dim nesbat As Integer = 0
                                                                    Dim moohar As String = ""
                                                                    Dim tedad_tabai As Integer = 0
                                                                    Dim dt_k, dt_d_dehyari, dt_sar, dt_bime_darmani, dt_sen As New DataTable
                                                                    Dim tedad_seton As Integer = 0

                                                                    ' From the order's p_Ev_Ahkam_Moshakhasat_show row,
                                                                    ' mobtakar gets date_ejra, which later bounds the
                                                                    ' dependant lookup, and tedad_seton gets TedadDeh,
                                                                    ' which is read again further down.
                                                                    dt_sen = objDbfunctions.FunQry("SELECT date_ejra,NoeKar,date_sodor,TedadDeh FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and  sh_hokm =N'" & sh_hokmMo & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                                    If dt_sen.Rows.Count > 0 Then
                                                                        mobtakar = Trim(dt_sen.Rows(0).Item(0).ToString)
                                                                        nesbat = Val(dt_sen.Rows(0).Item(1).ToString)
                                                                        moohar = Trim(dt_sen.Rows(0).Item(2).ToString)
                                                                        tedad_seton = Val(dt_sen.Rows(0).Item(3).ToString)
                                                                    End If
                                                                    ' madrak is the name_madrak of the row flagged
                                                                    ' balatarin = '1' for this code_p. It stays "" when
                                                                    ' no such row exists.
                                                                    dt_k = objDbfunctions.FunQry("SELECT name_madrak from p_ep_tahsilat_show where  balatarin='1' and code_p = '" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                                                                    If dt_k.Rows.Count > 0 Then
                                                                        madrak = Trim(dt_k.Rows(0).Item(0).ToString)
                                                                    End If

                                                                    ' dt_bime_darmani has just been created empty, so
                                                                    ' the Else path runs. It reads tabai2 from the
                                                                    ' latest p_ep_bime_darmani row dated on or before
                                                                    ' mobtakar, and tedad_tabai stays 0 without one.
                                                                    If dt_bime_darmani.Rows.Count > 0 Then
                                                                        tedad_tabai = Val(dt_bime_darmani.Rows(0).Item(0).ToString)
                                                                    Else
                                                                        dt_bime_darmani = objDbfunctions.FunQry(" select tabai2  from p_ep_bime_darmani as a where   code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'  and     code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and a.tarikh_ejra <= '" & mobtakar & "' and  a.tarikh_ejra in (select max(tarikh_ejra) from p_ep_bime_darmani as b where a.code_p=b.code_p    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and b.tarikh_ejra <= '" & mobtakar & "' )  ", ClsFunction.DataType.DataTable)
                                                                        If dt_bime_darmani.Rows.Count > 0 Then
                                                                            tedad_tabai = Val(dt_bime_darmani.Rows(0).Item(0).ToString)

                                                                        End If
                                                                    End If
                                                                    Dim done As Boolean = False
                                                                    Dim sarparast As Integer = 1

                                                                    ' From the row with the highest olaviat: sabege
                                                                    ' comes from Sabege, done from Shagel, shart_kasri
                                                                    ' from SabegeDehtar, and sarparast from
                                                                    ' code_estakhdam. Shagel is assigned directly, so a
                                                                    ' value that cannot convert to Boolean throws into
                                                                    ' the surrounding catch. With no row, the defaults
                                                                    ' are done False and sarparast 1.
                                                                    dt_d_dehyari = objDbfunctions.FunQry("SELECT date_estakhdam,Sabege,Shagel,SabegeDehtar,code_estakhdam FROM p_Ev_Ahkam_Moshakhasat_show where code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   AND olaviat IN (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show  where   code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   )", ClsFunction.DataType.DataTable)
                                                                    If dt_d_dehyari.Rows.Count > 0 Then

                                                                        sabege = Val(dt_d_dehyari.Rows(0).Item(1).ToString)
                                                                        done = dt_d_dehyari.Rows(0).Item(2)

                                                                        shart_kasri = Val(dt_d_dehyari.Rows(0).Item(3).ToString)
                                                                        sarparast = Val(dt_d_dehyari.Rows(0).Item(4).ToString)
                                                                    End If

                                                                    dt_d_dehyari = objDbfunctions.FunQry("select sum(magdar) from  p_M_Mohasebe_Hogog  where name_amalkar=N'کارکرد موثر'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                                                                    If dt_d_dehyari.Rows.Count > 0 Then

                                                                    End If

                                                                    ' mohandes is the scope's Daraje from the dehyari
                                                                    ' table and stays 1 when absent. It selects the
                                                                    ' percentage tier below.
                                                                    dt_sar = objDbfunctions.FunQry("select Daraje from dehyari where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                                                    If dt_sar.Rows.Count > 0 Then
                                                                        mohandes = Val(dt_sar.Rows(0).Item(0).ToString)
                                                                    End If

                                                                    Dim gozine_marziye As Integer = 0
                                                                    ' All the amounts below are percentages of this
                                                                    ' fixed base multiplied by 30.
                                                                    gozine_marziye = 611809
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "حقوق پایه" Then

                                                                    End If

                                                                    ' For "حقوق مبنا", the amount is 611809 × 30 =
                                                                    ' 18354270.
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "حقوق مبنا" Then
                                                                        magdar = gozine_marziye * 30
                                                                    End If

                                                                    ' Applies only when sarparast = 1. Daraje 1–2 gives
                                                                    ' 10%, 3–4 gives 20%, and 5–6 gives 30% of 18354270,
                                                                    ' that is 1835427, 3670854 or 5506281. Any other
                                                                    ' Daraje keeps the stored mablag.
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "مزایای سرپرستی" Then
                                                                        If sarparast = 1 Then

                                                                            If mohandes = 1 Or mohandes = 2 Then

                                                                                magdar = gozine_marziye * 30 * 10 / 100
                                                                            End If

                                                                            If mohandes = 3 Or mohandes = 4 Then

                                                                                magdar = gozine_marziye * 30 * 20 / 100
                                                                            End If

                                                                            If mohandes = 5 Or mohandes = 6 Then

                                                                                magdar = gozine_marziye * 30 * 30 / 100
                                                                            End If

                                                                        End If

                                                                    End If

                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "فوق العاده شغل" Then

                                                                        If sarparast = 1 Then
                                                                            If mohandes = 1 Or mohandes = 2 Then
                                                                                baz = gozine_marziye * 30 * 5 / 100
                                                                            End If
                                                                            If mohandes = 3 Or mohandes = 4 Then
                                                                                baz = gozine_marziye * 30 * 10 / 100
                                                                            End If

                                                                            If mohandes = 5 Or mohandes = 6 Then
                                                                                baz = gozine_marziye * 30 * 15 / 100
                                                                            End If

                                                                        End If
                                                                        If Not sarparast = 1 And Not sarparast = 3 Then
                                                                            If madrak = "فوق دیپلم" Then
                                                                                baz = gozine_marziye * 30 * 5 / 100

                                                                            End If
                                                                            If madrak = "کارشناسی" Then
                                                                                baz = gozine_marziye * 30 * 10 / 100

                                                                            End If
                                                                            If madrak = "کارشناسی ارشد" Then
                                                                                baz = gozine_marziye * 30 * 15 / 100

                                                                            End If
                                                                            If madrak = "دکتری یا معادل آن" Or madrak = "فوق دکتری یا معادل آن" And Not done = True Then
                                                                                baz = gozine_marziye * 30 * 15 / 100

                                                                            End If

                                                                        End If


                                                                        If sarparast = 3 Then
                                                                            If tedad_seton <= 10 Then
                                                                                baz = gozine_marziye * 30 * 5 / 100
                                                                            End If
                                                                            If tedad_seton > 10 And tedad_seton <= 20 Then
                                                                                baz = gozine_marziye * 30 * 10 / 100
                                                                            End If
                                                                            If tedad_seton > 20 And tedad_seton <= 30 Then
                                                                                baz = gozine_marziye * 30 * 15 / 100
                                                                            End If
                                                                            If tedad_seton > 30 Then

                                                                                baz = gozine_marziye * 30 * 20 / 100
                                                                            End If
                                                                        End If
                                                                    End If

                                                                    ' With done False and sabege above 720, the amount
                                                                    ' is 10% of 18354270 per dependant in tedad_tabai.
                                                                    ' For example, 2 dependants give 3670854. With
                                                                    ' sabege of 720 or less, the stored mablag stays.
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "کمک هزینه عائله مندی" And Not done = True Then

                                                                        If sabege > 720 And Not done = True Then
                                                                            magdar = gozine_marziye * 30 * 10 * tedad_tabai / 100
                                                                        End If

                                                                    End If

                                                                    ' A fixed 1000000 replaces the stored amount
                                                                    ' whenever done is False. When done is True, the
                                                                    ' stored mablag is kept.
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "کمک هزینه مسکن" And Not done = True Then
                                                                        magdar = 1000000
                                                                        If done = True Then
                                                                            magdar = 0
                                                                        End If

                                                                    End If

                                                                    ' Same rule as the previous item with a fixed
                                                                    ' 4000000.
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "کمک هزینه خوار وبار" And Not done = True Then

                                                                        magdar = 4000000
                                                                        If done = True Then
                                                                            magdar = 0
                                                                        End If

                                                                    End If
                                                                    ' 5% of 18354270 is 917713.5. Storing it in the
                                                                    ' Integer magdar rounds to even, giving 917714.
                                                                    If Trim(dt_em.Rows(0).Item(0).ToString) = "پس انداز" And Not done = True Then

                                                                        magdar = gozine_marziye * 30 * 5 / 100


                                                                    End If
                                                                End If


                                                                ' The effective row's mabnaye_mohasebe decides the
                                                                ' final amount. "بطور ثابت" takes magdar unchanged,
                                                                ' which replaces any value baz held before.
                                                                If Trim(dt_kos.Rows(0).Item(1).ToString) = "بطور ثابت" Then

                                                                    baz = Val(magdar.ToString)
                                                                Else

                                                                    If Trim(dt_kos.Rows(0).Item(1).ToString) = "بر اساس کارکرد موثر" Then

                                                                        ' With zero karkard_moaser on a "پس انداز"-titled
                                                                        ' column, the amount is scaled by month length:
                                                                        ' ×31/30 for mah 1–6, ×30/30 for 7–11, and ×29/30
                                                                        ' for 12. For example, magdar 3000000 gives 3100000
                                                                        ' in mah 2 and 2900000 in mah 12. The title tested
                                                                        ' is the outer column's header, not the item's name.
                                                                        If karkard_moaser = 0 And (Trim(Me.DataGridView1.Columns(column).HeaderText) = "پس انداز" Or Trim(Me.DataGridView1.Columns(column).HeaderText) = "پس اندار") Then

                                                                            If Val(mah) < 7 Then baz = Val(magdar.ToString) / 30 * 31
                                                                            If Val(mah) > 6 And Val(mah) < 12 Then baz = Val(magdar.ToString) / 30 * 30
                                                                            If Val(mah) = 12 Then baz = Val(magdar.ToString) / 30 * 29
                                                                        Else
                                                                            ' Prorated by effective days. For example, 3000000 /
                                                                            ' 30 × 22 = 2200000. The result is rounded into the
                                                                            ' Integer baz.
                                                                            baz = Val(magdar.ToString) / 30 * karkard_moaser

                                                                        End If

                                                                    Else
                                                                        ' Any other basis subtracts one thirtieth per day of
                                                                        ' gaybat. For example, 3000000 − CInt(3000000 / 30 ×
                                                                        ' 2) = 2800000.
                                                                        baz = Val(magdar.ToString) - CInt((Val(magdar.ToString)) / 30 * gaybat) + baz2

                                                                    End If
                                                                End If
                                                                kar1 = baz

                                                            End If

                                                        Catch ex As Exception

                                                        End Try
                                                    End If
                                                End If
                                        End Select
                                        ' The token is replaced even when kar1 is still 0, so an
                                        ' unresolved item contributes "0" to the expression.
                                        separator2(j) = kar1.ToString
                                    End If

                                ElseIf op_kh_m = "kos" Then
                                    ' Prefix "kos" looks up the parameter in p_av_moarefi_kosorat.
                                    ' Two reserved names preset kar1 from shared totals, and the
                                    ' type branch below may then replace that preset.
                                    Dim kar1 As Double = 0
                                    dt_em = objDbfunctions.FunQry("select name_kosorat,noe_kosorat from p_av_moarefi_kosorat where parameter='" & Trim(separator2(j)) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_em.Rows.Count > 0 Then

                                        ' "مشمول بیمه" takes bime_masmol, which already includes
                                        ' the bimmashom fallback applied at the start.
                                        If Trim(dt_em.Rows(0).Item(0).ToString) = "مشمول بیمه" Then

                                            kar1 = bime_masmol

                                        End If
                                        ' "مشمول بازنشستگی" normally takes
                                        ' bime_mashmol_baznashastagi. For the "بیمه خدمات درمانی
                                        ' سهم کار فرما" column, a positive
                                        ' bime_mashmol_baznashastagiAsli is used instead.
                                        If Trim(dt_em.Rows(0).Item(0).ToString) = "مشمول بازنشستگی" Then

                                            kar1 = bime_mashmol_baznashastagi

                                            If (Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه خدمات درمانی سهم کار فرما") And bime_mashmol_baznashastagiAsli > 0 Then

                                                kar1 = bime_mashmol_baznashastagiAsli

                                            End If

                                        End If


                                        Select Case Trim(dt_em.Rows(0).Item(1).ToString)

                                            Case ("ورودی")

                                                Try
                                                    ' For an input-type item, this month's entered
                                                    ' magdar with noe starting with 'C' replaces any
                                                    ' preset, but only when such an entry exists.
                                                    dt = (objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane  " & _
                                                          " where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & _
                                                          " and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'" & _
                                                         "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and noe like 'C%'", ClsFunction.DataType.DataTable))
                                                    If dt.Rows.Count > 0 Then
                                                        kar1 = Val(dt.Rows(0).Item(0).ToString)


                                                    End If

                                                Catch ex As Exception

                                                End Try

                                            Case ("حکمی")

                                                Dim dt_kos As New DataTable
                                                ' Finds the settings row in force with the same
                                                ' rules as the "Maz" token, here on the
                                                ' p_av_kosorat_khososiat tables. Only its
                                                ' code_makhfi is returned.
                                                dt_kos = FillTable("SELECT        p_av_kosorat_khososiat.code_makhfi FROM            p_av_moarefi_kosorat RIGHT OUTER JOIN  " & _
                                                        " p_av_kosorat_khososiat ON p_av_moarefi_kosorat.code_dy = p_av_kosorat_khososiat.code_dy AND p_av_moarefi_kosorat.code_da = p_av_kosorat_khososiat.code_da AND   p_av_moarefi_kosorat.code_b = p_av_kosorat_khososiat.code_b AND p_av_moarefi_kosorat.code_sh = p_av_kosorat_khososiat.code_sh AND  p_av_moarefi_kosorat.code_a = p_av_kosorat_khososiat.code_a AND p_av_moarefi_kosorat.name_kosorat = p_av_kosorat_khososiat.name_kosorat where p_av_kosorat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_kosorat_khososiat AS a   WHERE       code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  a.name_kosorat = p_av_kosorat_khososiat.name_kosorat AND a.code_estekhdam = p_av_kosorat_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_kosorat_khososiat.geyre_faal='0' and p_av_kosorat_khososiat.sabt='1' and (p_av_kosorat_khososiat.sal_etabar>" & sal & "  or  p_av_kosorat_khososiat.sal_etabar='0' or  p_av_kosorat_khososiat.sal_etabar is null  or  (p_av_kosorat_khososiat.sal_etabar= " & sal & "   and    p_av_kosorat_khososiat.mah_etabar>=" & Val(mah) & "  ))and   p_av_kosorat_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and  p_av_kosorat_khososiat.code_a='" & set_data.code_a & "'  and  p_av_kosorat_khososiat.code_sh='" & set_data.code_sh & "' and  p_av_kosorat_khososiat.code_b='" & set_data.code_b & "' and  p_av_kosorat_khososiat.code_da='" & set_data.code_da & "' and  p_av_kosorat_khososiat.code_dy='" & set_data.code_dy & "'   and     (p_av_moarefi_kosorat.noe_kosorat = N'حکمی') and   (p_av_moarefi_kosorat.name_kosorat=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                                                If dt_kos.Rows.Count > 0 Then
                                                    Dim dt21 As New DataTable

                                                    Dim flagk As String = ""
                                                    dt21 = (objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_kosorat_khososiat where name_kosorat=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_makhfi='" & Val(dt_kos.Rows(0).Item(0).ToString) & "'", ClsFunction.DataType.DataTable))
                                                    If dt21.Rows.Count > 0 Then
                                                        flagk = Trim(dt21.Rows(0).Item(0).ToString)
                                                    End If
                                                    ' This token reads the order number from dt_HKT
                                                    ' rather than dt_HM, with no override applied. An
                                                    ' empty dt_HKT leaves kar1 as it was.
                                                    Dim sh_hokmMo As String = ""
                                                    If dt_HKT.Rows.Count > 0 Then
                                                        sh_hokmMo = Trim(dt_HKT.Rows(0).Item(0).ToString)

                                                        If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                                                        End If
                                                    End If
                                                    If sh_hokmMo <> "" Then
                                                        Try
                                                            ' Reads mablag from p_Ev_kosorat_hokm_kosor for that
                                                            ' order, code_p and name, limited to date_ejra on or
                                                            ' before date_payan. The value is rounded into kar1
                                                            ' with no prorating, unlike the column-level order
                                                            ' case.
                                                            dt = objDbfunctions.FunQry(" SELECT mablag from p_Ev_kosorat_hokm_kosor   where shomare=N'" & sh_hokmMo & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_kosorat=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                            If dt.Rows.Count > 0 Then
                                                                Dim dt_ko As Integer = 0

                                                                dt_ko = Val(dt.Rows(0).Item(0).ToString)

                                                                kar1 = dt_ko
                                                            End If

                                                        Catch ex As Exception

                                                        End Try
                                                    End If

                                                End If

                                        End Select
                                        separator2(j) = kar1.ToString
                                    End If

                                ElseIf op_kh_m = "taa" Then
                                    ' Prefix "taa" looks up the parameter in p_av_moarefi_taahodat
                                    ' and resolves it by type exactly as the "kos" token does,
                                    ' with no reserved-name presets.
                                    Dim kar1 As Double = 0
                                    dt_em = objDbfunctions.FunQry("select name_taahodat,noe_taahodat from p_av_moarefi_taahodat where parameter='" & Trim(separator2(j)) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                    If dt_em.Rows.Count > 0 Then

                                        Select Case Trim(dt_em.Rows(0).Item(1).ToString)

                                            Case ("ورودی")

                                                Try
                                                    ' For an input-type item, the token becomes this
                                                    ' month's entered magdar with noe starting with 't',
                                                    ' and 0 when nothing was entered.
                                                    dt = (objDbfunctions.FunQry(" SELECT magdar from p_Ev_Etelaate_Mahane  " & _
                                                        " where     sal_jari=" & Val(sal) & " and mah_jari=" & Val(mah) & _
                                                        " and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'" & _
                                                       "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and noe like 't%'", ClsFunction.DataType.DataTable))
                                                    If dt.Rows.Count > 0 Then
                                                        kar1 = Val(dt.Rows(0).Item(0).ToString)
                                                    End If

                                                Catch ex As Exception

                                                End Try

                                            Case ("حکمی")

                                                Dim dt_kos As New DataTable
                                                ' Finds the settings row in force with the same
                                                ' date, validity and activity rules as the other
                                                ' item lookups, here on the p_av_taahodat_khososiat
                                                ' tables.
                                                dt_kos = FillTable("SELECT        p_av_taahodat_khososiat.code_makhfi FROM            p_av_moarefi_taahodat RIGHT OUTER JOIN  " & _
                                                                               " p_av_taahodat_khososiat ON p_av_moarefi_taahodat.code_dy = p_av_taahodat_khososiat.code_dy AND p_av_moarefi_taahodat.code_da = p_av_taahodat_khososiat.code_da AND   p_av_moarefi_taahodat.code_b = p_av_taahodat_khososiat.code_b AND p_av_moarefi_taahodat.code_sh = p_av_taahodat_khososiat.code_sh AND  p_av_moarefi_taahodat.code_a = p_av_taahodat_khososiat.code_a AND p_av_moarefi_taahodat.name_taahodat = p_av_taahodat_khososiat.name_taahodat where p_av_taahodat_khososiat.code_makhfi  IN   (SELECT  max(code_makhfi)   FROM         p_av_taahodat_khososiat AS a   WHERE       code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  a.name_taahodat = p_av_taahodat_khososiat.name_taahodat AND a.code_estekhdam = p_av_taahodat_khososiat.code_estekhdam  and (a.sale_ejra<" & sal & "  or  (a.sale_ejra= " & sal & "   and    a.mahe_ejra<=" & Val(mah) & "  )) AND (a.sale_sodor < @sale_sodor  OR  (a.sale_sodor =  @sale_sodor  AND a.mahe_sodor <=" & Val(F_Frm_Ev_Etelaate_Mahane2.c1.SelectedIndex + 1) & " ))   ) and p_av_taahodat_khososiat.geyre_faal='0' and p_av_taahodat_khososiat.sabt='1' and (p_av_taahodat_khososiat.sal_etabar>" & sal & "  or  p_av_taahodat_khososiat.sal_etabar='0' or  p_av_taahodat_khososiat.sal_etabar is null  or  (p_av_taahodat_khososiat.sal_etabar= " & sal & "   and    p_av_taahodat_khososiat.mah_etabar>=" & Val(mah) & "  )) and   p_av_taahodat_khososiat.code_estekhdam='" & Val(code_estakhdam) & "'      and  p_av_taahodat_khososiat.code_a='" & set_data.code_a & "'  and  p_av_taahodat_khososiat.code_sh='" & set_data.code_sh & "' and  p_av_taahodat_khososiat.code_b='" & set_data.code_b & "' and  p_av_taahodat_khososiat.code_da='" & set_data.code_da & "' and  p_av_taahodat_khososiat.code_dy='" & set_data.code_dy & "'  and     (p_av_moarefi_taahodat.noe_taahodat = N'حکمی') and   (p_av_moarefi_taahodat.name_taahodat=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "')      ", "@sale_sodor", Val(F_Frm_Ev_Etelaate_Mahane2.t3.Text))
                                                If dt_kos.Rows.Count > 0 Then
                                                    Dim dt21 As New DataTable

                                                    Dim flagk As String = ""
                                                    dt21 = (objDbfunctions.FunQry("select mabnaye_mohasebe from p_av_taahodat_khososiat where name_taahodat=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and  code_estekhdam='" & Val(code_estakhdam) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and  code_makhfi='" & Val(dt_kos.Rows(0).Item(0).ToString) & "'", ClsFunction.DataType.DataTable))
                                                    If dt21.Rows.Count > 0 Then
                                                        flagk = Trim(dt21.Rows(0).Item(0).ToString)
                                                    End If
                                                    Dim sh_hokmMo As String = ""
                                                    If dt_HKT.Rows.Count > 0 Then
                                                        sh_hokmMo = Trim(dt_HKT.Rows(0).Item(0).ToString)

                                                        If F_Frm_Ev_Etelaate_Mahane2.sh_hokmMoavage <> "" Then
                                                        End If
                                                    End If
                                                    If sh_hokmMo <> "" Then
                                                        Try
                                                            ' Reads mablag from p_Ev_taahodat_hokm_kosor for the
                                                            ' dt_HKT order number, code_p and item name, limited
                                                            ' to date_ejra on or before date_payan.
                                                            dt = objDbfunctions.FunQry(" SELECT mablag from p_Ev_taahodat_hokm_kosor   where shomare=N'" & sh_hokmMo & "'  and code_p=N'" & Trim(Me.DataGridView1.Rows(rows).Cells(0).Value.ToString) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and  name_taahodat=N'" & Trim(dt_em.Rows(0).Item(0).ToString) & "' and date_ejra<='" & date_payan & "' ", ClsFunction.DataType.DataTable)
                                                            If dt.Rows.Count > 0 Then
                                                                Dim dt_ko As Integer = 0

                                                                dt_ko = Val(dt.Rows(0).Item(0).ToString)

                                                                kar1 = dt_ko
                                                            End If

                                                        Catch ex As Exception

                                                        End Try
                                                    End If

                                                End If

                                        End Select
                                        separator2(j) = kar1.ToString
                                    End If
                                End If

                            End If

                        Next
                        ' The substituted tokens are joined back into one arithmetic string and
                        ' evaluated by Evaluator.EvalToString. CInt(Val(...)) rounds half to even,
                        ' so "2.5*50000" gives 125000. A result that Val cannot parse becomes 0.
                        Dim j_k As String = Join(separator2, "")
                        j_k = Evaluator.EvalToString(j_k)
                        Me.DataGridView1.Rows(rows).Cells(column).Value = CInt(Val(j_k))
                        ' Tag keeps the substituted expression prefixed with " + ". For computed
                        ' cells Tag therefore holds text, while every other path leaves the
                        ' Integer 0 there.
                        Me.DataGridView1.Rows(rows).Cells(column).Tag = " + " + Join(separator2, "")

                        Dim separator As New ListBox
                        Dim row As String = ""

                        ' Walks the readable form from its second character, skipping a leading
                        ' "~", and cuts it at each tilde. The ListBox serves only as a list. For
                        ' example, "~A~*~2~" yields the items A, *, 2 and a final empty item.
                        For i As Integer = 1 To Len(Trim(tarjome_ebarat_mohasebati)) - 1
                            If Trim(tarjome_ebarat_mohasebati)(i) <> "~" Then
                                row = row & Trim(tarjome_ebarat_mohasebati)(i)
                            Else
                                separator.Items.Add(Trim(Replace(Trim(row), "~", "")))

                                row = ""
                            End If
                        Next

                        ' The trailing segment is always added, even when empty, so the list holds
                        ' at least one item.
                        separator.Items.Add(Trim(Replace(Trim(row), "~", "")))

                        Dim e_s As String = ""
                        If separator.Items.Count > 0 Then
                            For i As Integer = 0 To separator.Items.Count - 1
                                ' Numeric items and the items "0" and "." are glued to the text
                                ' before them, so "1", ".", "5" reads "1.5". Every other item,
                                ' such as a word, an operator or the empty tail, is preceded by a
                                ' space. The earlier example becomes "A *2 ".
                                If Val(separator.Items.Item(i)) = 0 And Not Trim(separator.Items.Item(i)) = "0" And Not Trim(separator.Items.Item(i)) = "." Then
                                    e_s = Trim(e_s) & " " & Trim(separator.Items.Item(i))
                                Else
                                    e_s = Trim(e_s) & Trim(separator.Items.Item(i))
                                End If
                            Next
                        Else
                            separator.Items.Clear()
                        End If
                        ' The tooltip shows the readable formula, not the substituted numbers,
                        ' which remain in Tag.
                        Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = " + " + e_s

                        ' The computed amount is added once. The mode adjustments below then add
                        ' the fixed share on top or subtract this amount again. Either adjustment
                        ' also resets Tag to 0 and clears the tooltip, dropping the formula text.
                        sum_tahodat = sum_tahodat + CInt(Val(j_k))
                        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 3 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Value = CInt(Val(j_k)) + MabBimeTakmiliSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            sum_tahodat = sum_tahodat + MabBimeTakmiliSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        ' Mode 2 writes 0 and removes the amount just added, so the net change to
                        ' sum_tahodat is zero.
                        If Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه تکمیلی" And NoeMafiatBimeTakmili = 2 Then


                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                            sum_tahodat = sum_tahodat - CInt(Val(j_k))
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        ' Mode 3 for the two listed names adds MabBimeOmrSahmkarkar to both the
                        ' cell and the total. For example, 125000 plus a share of 50000 gives
                        ' 175000.
                        If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 3 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Value = CInt(Val(j_k)) + MabBimeOmrSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            sum_tahodat = sum_tahodat + MabBimeOmrSahmkarkar
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                        If (Trim(dtUshD.Rows(0).Item(1).ToString) = "عمر و حوادث" Or Trim(dtUshD.Rows(0).Item(1).ToString) = "بیمه عمر") And NoeMafiatBimeomr = 2 Then

                            Me.DataGridView1.Rows(rows).Cells(column).Tag = 0
                            Me.DataGridView1.Rows(rows).Cells(column).Value = 0
                            sum_tahodat = sum_tahodat - CInt(Val(j_k))
                            Me.DataGridView1.Rows(rows).Cells(column).ToolTipText = ""

                        End If
                    End If

                Catch ex As Exception

                End Try

        End Select

    End Sub

End Class
