' Validates a leave-permit entry on this form before it is saved, by running a fixed chain of
' database checks against the entered person code, record number and dates. The chain covers the
' selected fiscal year, the last recorded date, the person's employment and decree data, the
' holiday calendar, the neighbouring permits of the same leave type, and the leave balance. Each
' check that fails shows an error message, moves focus to the field at fault and stops. The
' function reads form-level values it does not set itself: sh_hokm, code_morakhasi, code_khososiat
' and code_estekhdam_girande. It also calls mande_gabel_estefade and set_mabna, so those values
' must already be filled when it runs.
Partial Public Class D_Frm_Av_Morakhasi_Mojavez
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the entry must not be saved and False only when every check passes.
    ''' Callers should therefore treat True as "stop".
    ''' </summary>
    Private Function sabt_errors() As Boolean
        Dim dt, tbl_sabel As DataTable
        ' Defaulting to True makes every early Exit Function and every failed branch report an
        ' error without setting the result again.
        sabt_errors = True
        dt = New DataTable
        dt = objDbfunctions.FunQry("Select code from p_sal_mali where code ='" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
        ' If another user has deleted the selected fiscal year, the query returns no rows and
        ' nothing else is checked.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "سال مالی انتخاب شده توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' An empty TextBox5 means a new permit, so it is compared with the latest date of all
            ' permits in the year. When editing, only permits numbered below the current one are
            ' compared.
            If Trim(TextBox5.Text) = "" Then
                dt = objDbfunctions.FunQry("select max(tarikh) as max from p_av_morakhasi_mojavez where salmali = '" & set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
            Else
                dt = objDbfunctions.FunQry("select max(tarikh) as max from p_av_morakhasi_mojavez where salmali = '" & set_data.id_salmali & "' and shomare< '" & Val(TextBox5.Text) & "' ", ClsFunction.DataType.DataTable)
            End If
            ' Dates are compared as trimmed text, so the order is only correct when every value
            ' uses the same fixed-width layout. For example, "1402/05/10" > "1402/05/03" rejects
            ' the entry. When no earlier permit exists, MAX returns NULL, which becomes "" and
            ' never wins the comparison.
            If Trim(dt.Rows(0).Item(0).ToString) > Trim(TextBoxX16.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ های ثبت شده قبلی کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX16.Focus()
            Else
                ' The personnel code is escaped by doubling single quotes before it goes into the
                ' N'' literal. An unknown code stops the chain here.
                dt = objDbfunctions.FunQry("select name_p from p_etlate_persnel where  code_p = N'" & Replace(Trim(TextBox6.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد پرسنلی " & Trim(TextBox6.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox6.Focus()
                Else
                    ' The stored procedure is given today's server date converted by
                    ' MiladiToShamsi.tabdil. Its result is then narrowed in memory to the entered
                    ' person.
                    tbl_sabel = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", CStr(0), "", "")
                    tbl_sabel.DefaultView.RowFilter = " code_p ='" & Replace(Trim(TextBox6.Text), "'", "''") & "' "
                    ' Reading the first filtered row throws when the filter leaves no rows. The
                    ' Catch treats that as an invalid personnel code and exits with True.
                    Try
                        If Trim(tbl_sabel.DefaultView.Item(0).Item("sh_hokm").ToString) <> "" Then

                        End If
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, "کد پرسنلی فوق نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBox6.Focus()
                        Exit Function
                    End Try

                    ' The employment date is looked up by the form-level sh_hokm, not by anything
                    ' read from tbl_sabel above.
                    dt = objDbfunctions.FunQry("SELECT DISTINCT date_estakhdam  FROM p_Ev_Ahkam_Moshakhasat WHERE sh_hokm = N'" & Replace(sh_hokm, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        ' The entered date, the start date and the in_date field must each be on
                        ' or after the employment date. Only the first violation found is
                        ' reported.
                        If Trim(dt.Rows(0).Item(0).ToString) > Trim(TextBoxX16.Text) Then
                            Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام پرسنل (" & Trim(dt.Rows(0).Item(0).ToString) & ") کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBoxX16.Focus()
                            Exit Function
                        ElseIf Trim(dt.Rows(0).Item(0).ToString) > Trim(date_start.Text) And Trim(date_start.Text) <> "" Then
                            Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام پرسنل (" & Trim(dt.Rows(0).Item(0).ToString) & ") کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date_start.Focus()
                            Exit Function
                        ElseIf Trim(dt.Rows(0).Item(0).ToString) > Trim(in_date.Text) And Trim(in_date.Text) <> "" Then
                            Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام پرسنل (" & Trim(dt.Rows(0).Item(0).ToString) & ") کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            in_date.Focus()
                            Exit Function
                        End If
                    End If
                    ' The start date must not precede the first day of the execution year and
                    ' month configured for this leave type and feature pair.
                    If Trim(date_start.Text) <> "" Then
                        dt = objDbfunctions.FunQry("SELECT sale_ejra,mahe_ejra  FROM p_av_morakhasi_khososiat WHERE code_morakhasi = '" & code_morakhasi & "' and code_khososiat='" & code_khososiat & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            ' DateFunction.date_rooz builds a date from the stored year and month
                            ' with day "1", and the result is compared to the start date as text.
                            If DateFunction.date_rooz(Trim(dt.Rows(0).Item(0).ToString), Trim(dt.Rows(0).Item(1).ToString), "1") > Trim(date_start.Text) Then
                                Pmsgbox.ShowMessage(1, "تاریخ نمی تواند از تاریخ اجرای مرخصی کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                date_start.Focus()
                                Exit Function
                            End If
                        End If
                    End If
                    ' A calendar row for this year and employment code whose name_tatili is not
                    ' the neutral value marks the day as a holiday.
                    If Trim(in_date.Text) <> "" Then
                        dt = objDbfunctions.FunQry(" SELECT  COUNT(*) AS tatilat FROM p_tagvim_rooz WHERE  salmali = '" & set_data.id_salmali & "' AND code_estekhdam = '" & code_estekhdam_girande & "' AND (date_rooz = '" & Replace(Trim(in_date.Text), "'", "''") & "') AND name_tatili <> N'هیچکدام'", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            ' COUNT(*) always returns one row, so the real test is whether the
                            ' count is above zero.
                            If Val(dt.Rows(0).Item(0).ToString) > 0 Then
                                Pmsgbox.ShowMessage(1, "تاریخ وارد شده جزو روزهای تعطیل می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                in_date.Focus()
                                Exit Function
                            End If
                        End If
                    End If

                    ' Finds the permit of the same person and leave type with the highest number
                    ' below the one being edited. For a new permit, it takes the highest number
                    ' overall.
                    If Trim(TextBox5.Text) <> "" Then
                        dt = objDbfunctions.FunQry("SELECT end_date,in_date from  p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and shomare =(select max(shomare) as max from p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and code_morakhasi='" & code_morakhasi & "'  and code_p=N'" & Replace(Trim(TextBox6.Text), "'", "''") & "' and shomare<'" & Val(TextBox5.Text) & "' )", ClsFunction.DataType.DataTable)
                    Else
                        dt = objDbfunctions.FunQry("SELECT end_date,in_date from  p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and shomare =(select max(shomare) as max from p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and code_morakhasi='" & code_morakhasi & "'  and code_p=N'" & Replace(Trim(TextBox6.Text), "'", "''") & "'  )", ClsFunction.DataType.DataTable)
                    End If
                    If dt.Rows.Count > 0 Then
                        ' The previous permit's end date must be strictly before the new start
                        ' date, and its in_date strictly before the new in_date. Either clash
                        ' rejects the entry, and focus goes to the start date when it is filled.
                        If (Trim(dt.Rows(0).Item(0).ToString) <> "" And Trim(date_start.Text) <> "" And Trim(dt.Rows(0).Item(0).ToString) >= Trim(date_start.Text)) Or (Trim(dt.Rows(0).Item(1).ToString) <> "" And Trim(in_date.Text) <> "" And Trim(dt.Rows(0).Item(1).ToString) >= Trim(in_date.Text)) Then
                            Pmsgbox.ShowMessage(1, "تاریخ مرخصی باید از تاریخ مرخصی قبلی بزرگتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            If Trim(date_start.Text) <> "" Then
                                date_start.Focus()
                            Else
                                in_date.Focus()
                            End If
                            Exit Function
                        End If
                    End If
                    ' Runs only when editing. It takes the highest-numbered permit above the
                    ' current one for the same person and leave type.
                    If Trim(TextBox5.Text) <> "" Then
                        dt = objDbfunctions.FunQry("SELECT start_date,in_date from  p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and shomare =(select max(shomare) as max from p_morakhasi_mojavez_show where salmali='" & set_data.id_salmali & "' and code_morakhasi='" & code_morakhasi & "'  and code_p=N'" & Replace(Trim(TextBox6.Text), "'", "''") & "' and shomare>'" & Val(TextBox5.Text) & "' )", ClsFunction.DataType.DataTable)

                        If dt.Rows.Count > 0 Then
                            ' That later permit's start date and in_date must be strictly after
                            ' this entry's end date and in_date. Empty values on either side skip
                            ' that half of the test.
                            If (Trim(dt.Rows(0).Item(0).ToString) <> "" And Trim(date_end.Text) <> "" And Trim(dt.Rows(0).Item(0).ToString) <= Trim(date_end.Text)) Or (Trim(dt.Rows(0).Item(1).ToString) <> "" And Trim(in_date.Text) <> "" And Trim(dt.Rows(0).Item(1).ToString) <= Trim(in_date.Text)) Then
                                Pmsgbox.ShowMessage(1, "تاریخ مرخصی باید از تاریخ مرخصی بعدی کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                If Trim(date_end.Text) <> "" Then
                                    date_end.Focus()
                                Else
                                    in_date.Focus()
                                End If
                                Exit Function
                            End If
                        End If
                    End If
                    ' Each filled date is checked against the person's decree rows separately:
                    ' in_date, then start date, then end date.
                    If in_date.Text <> "" Then
                        ' A date fits a decree row when date_ejra <= date and date <= date_atabar.
                        ' An empty date_atabar counts as an open-ended decree.
                        dt = objDbfunctions.FunQry("select date_atabar,date_ejra from p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "' and ('" & Replace(Trim(in_date.Text), "'", "''") & "' <=date_atabar or date_atabar ='' ) and '" & Replace(Trim(in_date.Text), "'", "''") & "' >= date_ejra ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count < 1 Then
                            Pmsgbox.ShowMessage(1, "تاریخ مرخصی باید در محدوده تاریخ حکم کارگزینی پرسنل باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            in_date.Focus()
                            Exit Function
                        End If
                    End If
                    If date_start.Text <> "" Then
                        dt = objDbfunctions.FunQry("select date_atabar,date_ejra from p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "' and ('" & Replace(Trim(date_start.Text), "'", "''") & "' <=date_atabar or date_atabar ='' ) and '" & Replace(Trim(date_start.Text), "'", "''") & "' >= date_ejra ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count < 1 Then
                            Pmsgbox.ShowMessage(1, "تاریخ مرخصی باید در محدوده تاریخ حکم کارگزینی پرسنل باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date_start.Focus()
                            Exit Function
                        End If
                    End If
                    ' The end date gets the same decree-range test, and focus moves to it when it
                    ' fails.
                    If date_end.Text <> "" Then
                        dt = objDbfunctions.FunQry("select date_atabar,date_ejra from p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "' and ('" & Replace(Trim(date_end.Text), "'", "''") & "' <=date_atabar or date_atabar ='' ) and '" & Replace(Trim(date_end.Text), "'", "''") & "' >= date_ejra ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count < 1 Then
                            Pmsgbox.ShowMessage(1, "تاریخ مرخصی باید در محدوده تاریخ حکم کارگزینی پرسنل باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            date_end.Focus()
                            Exit Function
                        End If
                    End If
                    tbl_sabel = New DataTable
                    ' Three flag columns are each cast to one character and joined. For example,
                    ' flags 1, 0, 0 give "100", and that string selects the balance rule below.
                    dt = objDbfunctions.FunQry("SELECT CAST(adame_sodore_mojavez AS nvarchar(1)) + CAST(ejaze_pish_estefade AS nvarchar(1)) + CAST(morakhasi_bedune_hogug AS nvarchar(1)) as contorol, code_morakhasie_bedune_hogug,name_karkard FROM  p_morakhasi_khososiat_show WHERE  code_morakhasi='" & code_morakhasi & "' and code_khososiat='" & code_khososiat & "' ", ClsFunction.DataType.DataTable)

                    ' When the leave type has no feature row, or the flag string matches none of
                    ' the three cases, no balance check runs and the entry passes.
                    If dt.Rows.Count > 0 Then
                        Dim gozine_sabt As String
                        ' "100" requires mande_gabel_estefade to confirm enough balance remains.
                        ' When it fails, focus goes to whichever of date_end or hh_ta is enabled.
                        gozine_sabt = Trim(dt.Rows(0).Item(0).ToString)
                        ''' اگر مرخصی استفاده شده
                        If gozine_sabt = "100" Then
                            If Not mande_gabel_estefade() Then
                                Pmsgbox.ShowMessage(1, "مدت مرخصی نمی تواند بیشتر از مانده مرخصی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                If date_end.Enabled Then
                                    date_end.Focus()
                                ElseIf hh_ta.Enabled Then
                                    hh_ta.Focus()
                                End If
                                Exit Function
                            End If
                            ''' اگر مرخصی پیش استفاده شده
                        ElseIf gozine_sabt = "010" Then

                            ' For "010", the remaining balance fields and the requested duration
                            ' fields are both turned into minutes by DateFunction.convert_to_Min.
                            ' The request may not exceed the remaining total.
                            Dim mr, msa, mda As Integer
                            mr = Val(mande_rooz.Text)
                            msa = Val(mande_saat.Text)
                            mda = Val(mande_dagige.Text)

                            Dim tot As Integer = DateFunction.convert_to_Min(mr, msa, mda)
                            Dim md, hh, mm As Integer
                            md = Val(modat.Text)
                            hh = Val(jam_hh.Text)
                            mm = Val(jam_mm.Text)

                            If tot < DateFunction.convert_to_Min(md, hh, mm) Then
                                Pmsgbox.ShowMessage(1, "مدت مرخصی نمی تواند بیشتر از مانده کل مرخصی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Function
                            End If
                            ''' اگر مرخصی بدون حقوق
                        ElseIf gozine_sabt = "001" Then
                            ' For "001", an insufficient balance is only a problem when the
                            ' current leave type differs from the configured unpaid-leave code in
                            ' column 1.
                            If Not mande_gabel_estefade() Then
                                If Not Val(dt.Rows(0).Item(1).ToString) = code_morakhasi Then
                                    Pmsgbox.ShowMessage(1, "مدت مرخصی بیشتر از مانده مرخصی است.لطفا مرخصی بدون حقوق را انتخاب نمائید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    ' The picker form opens modally, with Tag set to the
                                    ' unpaid-leave code. It is disposed after it closes, then
                                    ' set_mabna runs, and the function still returns True so the
                                    ' save stops.
                                    F1_Frm_morakhasiha.frm_name = "mojavez_morakhasi_f1"
                                    F1_Frm_morakhasiha.Tag = Val(dt.Rows(0).Item(1).ToString)
                                    F1_Frm_morakhasiha.ShowDialog()
                                    F1_Frm_morakhasiha.Dispose()
                                    set_mabna()
                                    Exit Function
                                End If
                            End If
                        End If
                    End If
                    ' Reached only when no earlier branch exited, so this is the one path that
                    ' allows saving.
                    sabt_errors = False
                End If
            End If
        End If
    End Function

End Class
