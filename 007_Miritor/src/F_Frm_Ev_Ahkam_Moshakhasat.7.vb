' Validates a decree entry before it is saved, by running a fixed sequence of checks on the form's
' fields and on the same person's stored decrees. sabt_erore returns True only when every check
' passes. Most failing checks show an error through Pmsgbox, select and focus the offending box,
' and leave early so the result stays False. Every query goes through objDbfunctions.FunQry and is
' scoped by the same code_a, code_sh, code_b, code_da and code_dy values. t5.Tag holds the decree
' number being edited, so that record is left out of the duplicate and ordering checks. When
' olaviat is still 0, it is filled from max_olavit before the checks that look at the decree
' ranked just before it.
Imports Miritor.modPublic
Imports Miritor.ClsFunction
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits Form

    ''' <summary>
    ''' Returns True only when control reaches the last line. Every Exit Function leaves the Boolean
    ''' at its default False, so False means some check failed.
    ''' </summary>
    Private Function sabt_erore() As Boolean
        Dim dt As DataTable
        Dim bEror As Boolean = False
        ' _sath and sath2 receive the execution date and the validity date of a leave decree at
        ' the preceding rank. They are compared with tt7 further down.
        Dim _sath As String, sath2 As String
        ' Saving is allowed only while the list c1 on F_Frm_Ev_Ahkam shows its first item. The
        ' message ties that item to active personnel.
        If (F_Frm_Ev_Ahkam.c1.SelectedItem <> F_Frm_Ev_Ahkam.c1.Items.Item(0)) Then
            Pmsgbox.ShowMessage(1, "پرسنل فعال انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        ' Decree type (tt1), decree number (t5) and employment code (tt2) are required. A value of
        ' only spaces counts as empty because of Trim.
        If Trim(tt1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع حکم را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt1.SelectAll()
            tt1.Focus()
            Exit Function
        End If
        If Trim(t5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره حکم را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.SelectAll()
            t5.Focus()
            Exit Function
        End If

        If Trim(tt2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt2.SelectAll()
            tt2.Focus()
            Exit Function
        End If
        ' t7 is expected to be filled from the tt2 lookup, so an empty t7 means the typed code was
        ' not found. Focus therefore goes back to tt2, not t7.
        If Trim(t7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد استخدام فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt2.SelectAll()
            tt2.Focus()
            Exit Function
        End If
        dt = New DataTable()
        ' Re-reads the employment code from p_estekhdam just before saving, so a code deleted by
        ' another user since the lookup is caught. Val turns text such as "007" into 7 before it
        ' is quoted into the query.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(tt2.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        ' The service place is optional. The check only fires when a code was typed in t11 but no
        ' matching name appeared in t12.
        If Trim(t11.Text) <> "" And Trim(t12.Text) = "" Then
            Pmsgbox.ShowMessage(1, "کد محل خدمت فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t11.SelectAll()
            t11.Focus()
            Exit Function
        End If

        If Trim(c1.Text) = "" Then

        End If
        ' The job code is likewise optional: it fails only when tt3 holds a code and t14 stayed
        ' empty.
        If Trim(t14.Text) = "" And Trim(tt3.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " کد شغل فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt3.SelectAll()
            tt3.Focus()
            Exit Function
        End If
        ' Dates are typed as Shamsi text. Validity is tested by converting with
        ' shamsi_to_miliadi.tabdil and asking IsDate whether the result is a real date.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(tt5.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt5.SelectAll()
            tt5.Focus()
            Exit Function
        End If
        If IsDate(shamsi_to_miliadi.tabdil(Trim(tt6.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt6.SelectAll()
            tt6.Focus()
            Exit Function
        End If
        ' The monthly-information check runs only while tt7 is enabled. The year comes from
        ' characters 1 to 4 of tt6 and the month from characters 6 and 7, so "1402/07/15" gives
        ' year 1402 and month 7. When in_Etelate_mahane returns True the save is refused; this
        ' method shows no message of its own for it.
        If tt7.Enabled = True Then
            If MyRecord.in_Etelate_mahane(0, Val(Mid(tt6.Text, 1, 4)), Val(Mid(tt6.Text, 6, 2)), True, Trim(t1.Text)) Then
                tt6.Focus()
                Exit Function
            End If
        End If

        ' Dates are compared as plain strings, which orders correctly only for fixed-width
        ' year/month/day text. For example, "1402/12/01" > "1402/11/30" holds, because the month
        ' characters are compared first.
        If Trim(tt6.Text) > MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور از تاریخ روز بزرگتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt6.SelectAll()
            tt6.Focus()
            Exit Function
        End If

        If IsDate(shamsi_to_miliadi.tabdil(Trim(tt7.Text))) = False Then
            Pmsgbox.ShowMessage(1, " لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt7.SelectAll()
            tt7.Focus()
            Exit Function
        End If

        ' Execution date tt7 must not precede employment date tt5, using the same string ordering.
        If Trim(tt7.Text) < Trim(tt5.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نباید از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt7.SelectAll()
            tt7.Focus()
            Exit Function
        End If
        ' Reads date_estakhdam from the person's saved records (sabt='1'). Only the first returned
        ' row is used, and the whole check is skipped when NoeMali is 3.
        dt = objDbfunctions.FunQry("SELECT date_estakhdam FROM p_Ev_Ahkam_Moshakhasat where code_p =N'" & Replace(Trim(t1.Text), "'", "''") & "' and sabt='1'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 And set_narmafzar.NoeMali <> 3 Then
            If (Trim(tt5.Text) <= Trim(dt.Rows(0).Item(0).ToString) And tt5.Enabled = True And set_narmafzar.NoeMali <> 3) Then
            End If
            ' The new execution date may not fall before the employment date stored on that
            ' earlier record.
            If Trim(tt7.Text) < Trim(dt.Rows(0).Item(0).ToString) Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرا نباید از تاریخ استخدام قبلی کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt7.SelectAll()
                tt7.Focus()
                Exit Function
            End If
        End If

        ' Decree numbers must be unique within the five codes. The sh_hokm<>t5.Tag filter keeps an
        ' edited decree from clashing with its own stored row.
        dt = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(Trim(t5.Text), "'", "''") & "' and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "شماره حکم فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.SelectAll()
            t5.Focus()
            Exit Function
        End If
        ' Validity date tt8 is optional and is only checked when something was typed.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(tt8.Text))) = False And Trim(tt8.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt8.SelectAll()
            tt8.Focus()
            Exit Function
        End If
        ' The issue date must be strictly later than the issue date of every other decree of this
        ' person. An existing "1402/05/10" blocks a new "1402/05/10" as well as anything earlier.
        dt = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat where date_sodor >=N'" & Replace(Trim(tt6.Text), "'", "''") & "' and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "' and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند از تاریخ صدور آخرین حکم کمتر یا مساوی  ثبت شود", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt6.SelectAll()
            tt6.Focus()
            Exit Function

        End If
 
        ' For a new decree only: the person must still exist in p_etlate_persnel, and a g_fal
        ' value of True blocks the save.
        If F_Frm_Ev_Ahkam.new_hokm = True Then
            dt = objDbfunctions.FunQry("SELECT g_fal FROM p_etlate_persnel where code_p =N'" & Replace(Trim(t1.Text), "'", "''") & "'        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پرسنل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt1.SelectAll()
                tt1.Focus()
                Exit Function
            End If
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item(0) = True Then
                    Pmsgbox.ShowMessage(1, "پرسنل فوق جزو پرسنل فعال نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    tt1.SelectAll()
                    tt1.Focus()
                    Exit Function
                End If
            End If
        End If

        ' The execution date may not be earlier than set_data.date_system, compared as text.
        If set_data.date_system > Trim(tt7.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt7.SelectAll()
            tt7.Focus()
            Exit Function
        End If

        ' When a validity date is given, it may not precede the execution date. Focus goes to tt7,
        ' not tt8.
        If Trim(tt8.Text) < Trim(tt7.Text) And Trim(tt8.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "تاریخ اعتبار نباید از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            tt7.SelectAll()
            tt7.Focus()
            Exit Function
        End If
        ' Returns a row only when the person's highest-ranked other decree (MAX olaviat, excluding
        ' t5.Tag) has the end-of-service status "پایان خدمت". Otherwise the table is empty and the
        ' re-employment checks below are skipped.
        dt = objDbfunctions.FunQry("SELECT (olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "' and code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'and  vaziat=N'" & "پایان خدمت" & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    AND olaviat in (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where   code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'  and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' A nonzero rank means the latest decree ended the person's service, so the new decree
            ' is treated as a re-employment.
            If Val(dt.Rows(0).Item(0).ToString) <> 0 Then
                ' Fetches that end-of-service decree's validity date, leaving out blank and null
                ' values. If none is found, the date comparison is skipped.
                dt = objDbfunctions.FunQry(" SELECT date_atabar FROM p_Ev_Ahkam_Moshakhasat_show where date_atabar<>'' and date_atabar is not null and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "' and code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'and  vaziat=N'" & "پایان خدمت" & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND olaviat in (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where   code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'  and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", DataType.DataTable)
                If dt.Rows.Count < 1 Then
                Else
                    ' The new employment date tt5 must be strictly after that validity date; an
                    ' equal date also fails.
                    If Trim(dt.Rows(0).Item(0).ToString) >= Trim(tt5.Text) Then
                        Pmsgbox.ShowMessage(1, "تاریخ استخدام از تاریخ اعتبار حکم پایان خدمت کوچکتر است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        tt5.SelectAll()
                        tt5.Focus()
                        Exit Function

                    End If
                End If
                ' Finds rows for the chosen title that differ from the initial-employment triple
                ' (noe, zaman, vaziat) in any field. After an end of service only that kind of
                ' decree is allowed. A title with no rows at all passes.
                dt = objDbfunctions.FunQry("SELECT noe from p_Ev_Anvae_Hokm where (noe<>N'" & "حقوق" & "' or zaman<>N'" & "در ابتدای استخدام" & "' or vaziat<>N'" & "مشغول به خدمت" & "') and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "نوع حکم فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    tt1.SelectAll()
                    tt1.Focus()
                    Exit Function
                End If
            End If
        End If
        ' A non-empty Tag means an existing decree is being edited. An empty Tag means a new one
        ' is being entered.
        If Trim(t5.Tag) <> "" Then
            ' If the edited decree has rank 1, it is the person's first decree. Its type must then
            ' still match the initial-employment triple.
            dt = objDbfunctions.FunQry("SELECT olaviat FROM p_Ev_Ahkam_Moshakhasat where  sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and olaviat='1'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                dt = objDbfunctions.FunQry("SELECT noe from p_Ev_Anvae_Hokm where noe=N'" & "حقوق" & "' and zaman=N'" & "در ابتدای استخدام" & "' and vaziat=N'" & "مشغول به خدمت" & "' and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)

                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "نوع حکم فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    tt1.SelectAll()
                    tt1.Focus()
                    Exit Function
                End If
            End If
        Else
            ' A new decree for a person with no decrees at all must also be of the
            ' initial-employment type.
            dt = objDbfunctions.FunQry("SELECT olaviat FROM p_Ev_Ahkam_Moshakhasat where  code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                dt = objDbfunctions.FunQry("SELECT noe from p_Ev_Anvae_Hokm where noe=N'" & "حقوق" & "' and zaman=N'" & "در ابتدای استخدام" & "' and vaziat=N'" & "مشغول به خدمت" & "' and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "نوع حکم فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    tt1.SelectAll()
                    tt1.Focus()
                    Exit Function
                End If
            End If

        End If
        ' olaviat keeps its value once filled, and the queries below use olaviat - 1 to reach the
        ' preceding decree. For example, rank 5 makes them inspect rank 4.
        If olaviat = 0 Then
            olaviat = max_olavit()

        End If
        ' Looks for a preceding-rank decree whose type is a leave, meaning its vaziat contains
        ' "مرخصی" but is not "برگشت از مرخصی". Val(t5.Tag) gives 0 for an empty Tag, so only a row
        ' numbered 0 is excluded then.
        dt = objDbfunctions.FunQry("SELECT name_hokm,date_ejra,date_atabar FROM p_Ev_Ahkam_Moshakhasat where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "' and olaviat='" & olaviat - 1 & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sh_hokm<>'" & Val(t5.Tag) & "'  and name_hokm in(SELECT anvan from p_Ev_Anvae_Hokm where vaziat like N'%مرخصی%' and vaziat <> N'برگشت از مرخصی'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Item 1 is date_ejra and item 2 is date_atabar of that leave decree.
            _sath = Trim(dt.Rows(0).Item(1).ToString)
            sath2 = Trim(dt.Rows(0).Item(2).ToString)
            ' After a leave, the new decree must be a return from leave. Any row for the chosen
            ' title with a different vaziat refuses it.
            dt = objDbfunctions.FunQry("SELECT vaziat from p_Ev_Anvae_Hokm where  vaziat <> N'" & "برگشت از مرخصی" & "' and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "لطفا حکم از نوع برگشت از مرخصی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt1.SelectAll()
                tt1.Focus()
                Exit Function

            End If
            ' The validity-date branch is only reached when the leave's execution date is not
            ' later than tt7. It applies only when the leave actually has a validity date.
            If _sath > Trim(tt7.Text) Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اجرای حکم مرخصی کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt7.SelectAll()
                tt7.Focus()
                Exit Function
            ElseIf sath2 > Trim(tt7.Text) And sath2 <> "" Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اعتبار حکم مرخصی کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt7.SelectAll()
                tt7.Focus()
                Exit Function

            End If
        End If
        ' For a return-from-leave decree, the save is refused if a document for the execution
        ' month already exists in sanad2.
        dt = objDbfunctions.FunQry("SELECT anvan from p_Ev_Anvae_Hokm where  vaziat = N'" & "برگشت از مرخصی" & "'  and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim namesanad As String
            Dim namesanad2 As String

            ' The name is built from "shr_", the execution year, the month passed through
            ' DateFunction.set_mah, and the employment code. For tt7 "1402/03/15" and tt2 "5",
            ' this gives "shr_1402_" & set_mah("03") & "_5".
            namesanad = Trim("shr_" & Mid(Trim(tt7.Text), 1, 4) & "_" & DateFunction.set_mah(Mid(Trim(tt7.Text), 6, 2)).ToString & "_" & Trim(tt2.Text))
            namesanad2 = Trim("sph_" & Mid(Trim(tt7.Text), 1, 4) & "_" & DateFunction.set_mah(Mid(Trim(tt7.Text), 6, 2)).ToString & "_" & Trim(tt2.Text))
            ' Only namesanad is looked up in sanad2.noe_atf.
            dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(namesanad, "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "برای  تاریخ اجرای فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function

            End If
        End If
        ' This is the converse of the leave check above. When no leave decree sits at the
        ' preceding rank, a return-from-leave type is refused.
        dt = objDbfunctions.FunQry("SELECT name_hokm FROM p_Ev_Ahkam_Moshakhasat where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "' and sh_hokm<>'" & Val(t5.Tag) & "' and olaviat='" & olaviat - 1 & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and name_hokm in(SELECT anvan from p_Ev_Anvae_Hokm where vaziat like N'%مرخصی%' and vaziat <> N'برگشت از مرخصی'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            dt = objDbfunctions.FunQry("SELECT vaziat from p_Ev_Anvae_Hokm where  vaziat = N'" & "برگشت از مرخصی" & "' and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "نوع حکم فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                tt1.SelectAll()
                tt1.Focus()
                Exit Function

            End If
        End If


        ' An employment decree ("حکم استخدام") is only accepted as the person's first decree, as
        ' an edit of an existing record, or after an end of service.
        If Trim(tt1.Text) = "حکم استخدام" Then
            ' A person with no decrees yet passes this block without further checks.
            dt = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' When a record with the Tag number exists, this is an edit and the end-of-service
                ' requirement is skipped.
                dt = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Replace(Trim(t5.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ' MAX always returns one row, holding NULL when the person has no
                    ' end-of-service decree. Val turns that empty text into 0, so the zero test
                    ' below is what actually catches it.
                    dt = objDbfunctions.FunQry("SELECT max(olaviat) FROM p_Ev_Ahkam_Moshakhasat where code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and    olaviat in ( SELECT olaviat FROM p_Ev_Ahkam_Moshakhasat_show where  code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "' and " & toPersianSQL("  vaziat=N'" & "پایان خدمت" & "' ") & "        and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) ", DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "نوع حکم فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        tt1.SelectAll()
                        tt1.Focus()
                        Exit Function
                    Else
                        If Val(dt.Rows(0).Item(0).ToString) = 0 Then
                            Pmsgbox.ShowMessage(1, "نوع حکم فوق قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            tt1.SelectAll()
                            tt1.Focus()
                            Exit Function
                        End If
                    End If
                End If
            End If
        Else
            ' For any other type, the execution date may not precede the execution date of the
            ' person's latest other employment decree.
            dt = objDbfunctions.FunQry("SELECT date_ejra FROM p_Ev_Ahkam_Moshakhasat_show where sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "' and code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'and  name_hokm=N'" & "حکم استخدام" & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   AND olaviat in (SELECT MAX(olaviat) FROM p_Ev_Ahkam_Moshakhasat_show where   code_p=N'" & Replace(Trim(t1.Text), "'", "''") & "'  and sh_hokm<>N'" & Replace(Trim(t5.Tag), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  name_hokm=N'" & "حکم استخدام" & "' )", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If Trim(dt.Rows(0).Item(0).ToString) > Trim(tt7.Text) Then
                    Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند از تاریخ اجرای حکم استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    tt7.SelectAll()
                    tt7.Focus()
                    Exit Function
                End If
            End If
        End If
        ' For types whose vaziat is end of service, unpaid leave, medical leave or return from
        ' leave, the monthly-information check is run for the execution month of tt7.
        dt = objDbfunctions.FunQry("SELECT noe from p_Ev_Anvae_Hokm where (vaziat=N'" & "پایان خدمت" & "' or vaziat=N'" & "مرخصی بدون حقوق" & "' or vaziat=N'" & "مرخصی پزشکی" & "' or vaziat=N'" & "برگشت از مرخصی" & "' ) and anvan=N'" & Replace(Trim(tt1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If MyRecord.in_Etelate_mahane(0, Val(Mid(tt7.Text, 1, 4)), Val(Mid(tt7.Text, 6, 2)), True, Trim(t1.Text)) Then
                tt7.Focus()
                Exit Function
            End If
        End If
        ' This line is reached only after every check above has passed.
        bEror = True

        Return bEror
    End Function
End Class
