' Partial form class that handles editing an existing ruling record and opening its detail
' dialogs. The edit routine runs in a fixed order. It checks the parent form's selection, confirms
' the record still exists, and confirms no other user holds it open. After the user confirms, it
' writes a lock row and rolls back end dates that were set on neighbouring rulings. It then resets
' the record's flags around set_sabt and unlocks or locks fields depending on whether detail rows
' exist. Every query is filtered by the same five code_* values, so all reads and writes stay
' within the current organisational scope.
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    Private Sub edite()
        ' Returning early when the toolbar button is disabled means any call to edite follows the
        ' toolbar's enabled state.
        If ToolStripButton8.Enabled = False Then Exit Sub
        ' Editing is allowed only while the parent form's c1 has its first item selected; any
        ' other selection is rejected with an error message.
        If F_Frm_Ev_Ahkam.c1.SelectedItem <> F_Frm_Ev_Ahkam.c1.Items.Item(0) Then
            Pmsgbox.ShowMessage(1, "پرسنل فعال انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Re-reads the ruling by its number in t5.Tag. If another session deleted it, the form
        ' closes and the parent grid is refreshed through dg2_show, so nothing further runs
        ' against a missing row.
        dt = objDbfunctions.FunQry("SELECT sh_hokm FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & Trim(t5.Tag) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Close()
            F_Frm_Ev_Ahkam.dg2_show()
            Exit Sub
        End If
        ' Looks for an open-record entry for this form and record that belongs to a different user
        ' (CodeKarbar <> code_karbar); the blocking user's NameKarbar is shown in the message.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Trim(t5.Tag) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Runs the same check again after the Yes/No prompt, because another user may have opened
        ' the record while the dialog was waiting.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Trim(t5.Tag) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' Adds a FrmFlag row keyed by this user, the form name, t5.Tag and the five scope codes,
        ' which are the same fields the FrmFlagShow filters above match on.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Name.Trim & "','" & Trim(t5.Tag) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
        dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(tt1.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Only when the ruling type named in tt1 has this particular vaziat is the previous
            ' ruling's effective date reopened.
            If Trim(dt.Rows(0).Item(1).ToString) = "پایان خدمت" Then
                Dim tarikh_pay As String
                tarikh_pay = ""
                ' Takes the Shamsi date in tt7, converts it to Gregorian, subtracts one day and
                ' converts it back. A first-of-month date therefore becomes the last day of the
                ' previous month, which is the end date that would have been stamped on the prior
                ' ruling.
                tarikh_pay = MiladiToShamsi.tabdil(DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text))).Year, DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text))).Month, DateAdd(DateInterval.Day, -1, CDate(shamsi_to_miliadi.tabdil(tt7.Text))).Day)
                ' Clears date_atabar only on the person's highest-olaviat row carrying that end
                ' date, choosing among rows of noe_hokm حقوق in p_Ev_Ahkam_Moshakhasat_show.
                objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat   set date_atabar='' where date_atabar='" & tarikh_pay & "' and   code_p='" & Replace(Trim(t1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and   olaviat in (select max( olaviat) from   p_Ev_Ahkam_Moshakhasat_show   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and  noe_hokm=N'حقوق' and  date_atabar='" & tarikh_pay & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   )", ClsFunction.DataType.DataTable)
            End If
        End If
        ' Sets sabt and flag to 0 before set_sabt runs, then sets flag back to 1 afterwards, so
        ' set_sabt sees the record in its unsaved state.
        objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat set sabt='0',flag='0' where sh_hokm =N'" & Trim(t5.Tag) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        set_sabt()
        tt1.Focus()
        objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat set flag='1' where sh_hokm =N'" & Trim(t5.Tag) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' Finds the person's ruling with the largest olaviat below the current one, leaving out
        ' the ruling whose number is in t5.Text, so the record being edited cannot match itself.
        dt = objDbfunctions.FunQry("SELECT name_hokm,olaviat from p_Ev_Ahkam_Moshakhasat   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and   olaviat in (select max(olaviat) from   p_Ev_Ahkam_Moshakhasat   where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and  olaviat <" & olaviat & " and sh_hokm <>N'" & Trim(t5.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Dim index As Integer
            ' Val turns a blank or non-numeric olaviat into 0.
            index = Val(dt.Rows(0).Item(1).ToString)
            ' The preceding ruling's date_atabar is cleared only if its name matches a ruling type
            ' whose vaziat is پایان خدمت.
            dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & Trim(dt.Rows(0).Item(0).ToString) & "' and vaziat=N'پایان خدمت'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                objDbfunctions.FunQry("update p_Ev_Ahkam_Moshakhasat   set date_atabar='' where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and   olaviat='" & index & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            End If
        End If
        reset()
        ' Payroll rows for this person are counted when their sal_jari and mah_jari fall on or
        ' after the year-month of both tt6 and tt7. The year comes from characters 1–4 of the text
        ' and the month from characters 6–7, which assumes a yyyy/mm/dd layout. Any match disables
        ' ToolStripButton5.
        dt = objDbfunctions.FunQry(" select sal_jari from p_M_Mohasebe_Hogog where code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and   ((sal_jari='" & Val(Mid(tt6.Text, 1, 4)) & "' and mah_jari>='" & Val(Mid(tt6.Text, 6, 2)) & "')or sal_jari>'" & Val(Mid(tt6.Text, 1, 4)) & "')and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  AND   ((sal_jari='" & Val(Mid(tt7.Text, 1, 4)) & "' and mah_jari>='" & Val(Mid(tt7.Text, 6, 2)) & "')or sal_jari>'" & Val(Mid(tt7.Text, 1, 4)) & "') and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then ToolStripButton5.Enabled = False
        Dim dt1, dt2 As New DataTable
        dt1 = objDbfunctions.FunQry("select * from p_Ev_Ahkam_Hogog where sh_hokm =N'" & Trim(t5.Tag) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        dt2 = objDbfunctions.FunQry("select * from p_Ev_Ahkam_Sayer where sh_hokm =N'" & Trim(t5.Tag) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' Once salary or other-factor detail rows exist for this ruling, the header fields they
        ' depend on are locked, while the start-date fields, cc2 and tt15 stay editable.
        If dt1.Rows.Count > 0 Or dt2.Rows.Count > 0 Then
            tt1.Enabled = False
            tt2.Enabled = False
            tsals.Enabled = True
            tmahs.Enabled = True
            ChEstekhdamDaem.Enabled = True
            trozs.Enabled = True
            t5.Enabled = False
            tt5.Enabled = False
            tt6.Enabled = False
            tt7.Enabled = False
            CheckBox1.Enabled = False
            CheckBox2.Enabled = False
            cc1.Enabled = False
            Troz.Enabled = False
            cc2.Enabled = True
            tt15.Enabled = True
            ' When NoeMali is 3 and code_a is "03", every user except code 110 also loses access
            ' to cc2, tt15 and the permanent-employment checkbox.
            If NoeMali = 3 And code_a = "03" And code_karbar <> 110 Then
                cc2.Enabled = False
                tt15.Enabled = False
                ChEstekhdamDaem.Enabled = False
            End If

        End If

    End Sub

    Private Sub ToolStripButton8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        edite()
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' sabt() is the first operand, so it runs on every click. The dialogs also open without a
        ' successful save when ToolStripButton4 and ToolStripButton5 are both disabled, which is
        ' the state edite leaves behind after payroll rows are found.
        If sabt() = True Or (ToolStripButton4.Enabled = False And ToolStripButton5.Enabled = False) Then
            dt = objDbfunctions.FunQry("SELECT noe FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(tt1.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Rulings whose noe is غیر حقوق go to the other-factors form, and every other noe
                ' goes to the salary form. No dialog opens if the ruling type in tt1 is not found.
                If Trim(dt.Rows(0).Item(0).ToString) = "غیر حقوق" Then
                    ' The other-factors form opens only when the ruling type's vaziat is one of
                    ' the two change-type values listed in the query; otherwise an error is shown.
                    dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & Replace(Trim(tt1.Text), "'", "''") & "' and (vaziat=N'تغییر نوع بیمه' or vaziat=N'تغییر نوع مالیات')       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "سایر عوامل برای حکم مورد نظر غیر فعال است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        Exit Sub
                    End If
                    ' Field values are copied onto the dialog before ShowDialog so the dialog can
                    ' load data for this person and ruling number.
                    F_Frm_Ev_Ahkam_Sayer.sh_hokm = Trim(t5.Text)
                    F_Frm_Ev_Ahkam_Sayer.t1.Text = Trim(t1.Text)
                    F_Frm_Ev_Ahkam_Sayer.t2.Text = Trim(t2.Text)
                    F_Frm_Ev_Ahkam_Sayer.ShowDialog()
                    ' Disposing the default form instance after it closes means the next access
                    ' creates a fresh one with no leftover state.
                    F_Frm_Ev_Ahkam_Sayer.Dispose()
                Else
                    F_Frm_Ev_Ahkam_Hogog.t1.Text = Trim(t1.Text)
                    F_Frm_Ev_Ahkam_Hogog.data_ejra = Trim(tt7.Text)
                    F_Frm_Ev_Ahkam_Hogog.t2.Text = Trim(t2.Text)
                    F_Frm_Ev_Ahkam_Hogog.sh_hokm = Trim(t5.Text)
                    ' Val gives 0 when tt2 holds no leading number.
                    F_Frm_Ev_Ahkam_Hogog.code_estakhdam = Val(tt2.Text)
                    F_Frm_Ev_Ahkam_Hogog.ShowDialog()
                End If
            End If

        End If
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' Opens the dialog modally, then disposes it so the next open starts from a new instance.
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
    End Sub

    Private Sub ButtonX7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        ' Same modal-then-dispose pattern as the other lookup dialog.
        Form_Tarif_Markaz_Hazine.ShowDialog()
        Form_Tarif_Markaz_Hazine.Dispose()
    End Sub

End Class
