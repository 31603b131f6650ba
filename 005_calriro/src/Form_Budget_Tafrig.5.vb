' Prints the budget breakdown reports. print_aslia checks the date typed in t11 and confirms in
' budje_date that the budget stage chosen by c11 has been registered. It then builds at most one
' report, chosen by the pair of c11 and c21 indexes. Every report gets the organisation codes and
' year from set_data and a date parameter from DateParameters, and is shown in Form_gozaresh or
' printed after a Yes/No prompt, depending on noe_print. For c21 index 2 the method fills the
' tafrig table of an amar dataset itself, pairing revenue rows with expense rows and ending with a
' closing balance row.
Option Compare Text

Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports Fensaro

Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads only shared state (set_data, set_narmafzar, noe_print, TagsimArgamTafrig,
    ''' ArgaBeTafrig, the form's controls) and returns nothing. Every failed check shows a message
    ''' and ends the method before any report is created.
    ''' </summary>
    Private Sub print_aslia()
        ' t11's text is passed through shamsi_to_miliadi.tabdil and the result must pass IsDate.
        ' On failure the user sees an error and focus returns to t11, and nothing is queried or
        ' printed.
        If IsDate(shamsi_to_miliadi.tabdil(t11.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t11.Focus()
            Exit Sub
        End If
        ' dt99, dt11 and dt88 are replaced by query results rather than filled. dt88 is reused for
        ' four different result sets in the c21 index 2 path.
        Dim dt99 As New DataTable
        Dim dt11 As New DataTable
        Dim dt88 As New DataTable
        ' Reads shoro from the sal_mali row that matches set_data's codes and id_salmali.
        dt99 = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt99.Rows.Count > 0 Then
            ' Keeps the first four characters of shoro as a number; a value starting with 1401
            ' gives sal 1401. With no row, sal keeps whatever it held before.
            sal = Val(Mid(dt99.Rows(0).Item(0).ToString, 1, 4))
        End If
        '******************************************
        If c21.SelectedIndex <> 2 Then
            ' For c21 indexes other than 2, each c11 index from 0 to 3 needs its own flag in the
            ' first budje_date row: 0 needs sabt_pishnahadi, 1 sabt_mosavab, 2 sabt_motamem_p and
            ' 3 sabt_motamem. Index 4 has no check here. A missing row stops with the same message
            ' as a false flag.
            dt11 = objDbfunctions.FunQry(" select * from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
            ' Only the first row of dt11 is read; any further matching rows are ignored.
            If c11.SelectedIndex = 0 Then
                If dt11.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt11.Rows(0).Item("sabt_pishnahadi") = False Then
                    Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If c11.SelectedIndex = 1 Then
                If dt11.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt11.Rows(0).Item("sabt_mosavab") = False Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If c11.SelectedIndex = 2 Then
                If dt11.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم پیشنهادی بودجه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt11.Rows(0).Item("sabt_motamem_p") = False Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم پیشنهادی بودجه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If c11.SelectedIndex = 3 Then
                If dt11.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt11.Rows(0).Item("sabt_motamem") = False Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
        Else
            ' With c21 index 2 the same budje_date row is checked against a different mapping: c11
            ' index 0 needs sabt_mosavab and index 1 needs sabt_motamem. Other indexes pass
            ' unchecked.
            dt11 = objDbfunctions.FunQry(" select * from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
            If c11.SelectedIndex = 0 Then
                If dt11.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Any exception while comparing the flag, such as a null value in the column, is
                ' turned into the same not-registered message, so it also stops the method.
                Try
                    If dt11.Rows(0).Item("sabt_mosavab") = False Then
                        Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

            End If
            If c11.SelectedIndex = 1 Then
                If dt11.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub

                ElseIf dt11.Rows(0).Item("sabt_motamem") = False Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If

        End If
        ' For c21 index 0, c11 indexes 0 and 4 share one report class and differ only in the noe
        ' value set below.
        If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And c21.SelectedIndex = 0 Then
            ' Each branch creates its report, raises chap_samat only while rep_set.seting(rep)
            ' runs, and disposes the report after viewing, printing or a No answer.
            Dim rep As New bodje_p_9n
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            ' tatarikh and the procedure's last date both get the trimmed t11 text, so the two always match.
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            ' DateParameters adds either @date or the @dateAs/@dateTa pair, so the report receives
            ' whichever shape the current NoeMali and year select.
            DateParameters(rep)
            ' @sal takes the trimmed id_salmali text, while the SQL in this method uses Val of the
            ' same value.
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            ' @TagsimArgam is the same divisor the SQL below writes into its sums; ArgaBe is
            ' passed alongside it unchanged.
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            ' c11 is 0 or 4 in this branch, so noe becomes 1 for index 0 and 0 for index 4.
            If c11.SelectedIndex <> 4 Then
                rep.SetParameterValue("noe", 1)
            Else
                rep.SetParameterValue("noe", 0)
            End If

            ' A line is dropped when neither jam_vosoli nor mab_boje_p is positive, e.g. a line
            ' with 0 collected and 0 proposed.
            rep.RecordSelectionFormula = " ({tafrig_bodje_9.jam_vosoli}>0 or {tafrig_bodje_9.mab_boje_p}>0 )"
            ' Option Compare Text makes this comparison case-insensitive, so "n" or "N" shows the
            ' report modally in Form_gozaresh. Any other value goes to the printer after a prompt.
            If noe_print = "n" Then
                ' The viewer's ReportSource is set before ShowDialog, and the report is disposed
                ' only after the dialog closes.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                ' Answering No disposes the report and leaves the whole method.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                ' PrintToPrinter(1, True, 1, 1000) prints one collated copy of pages 1 to 1000.
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()
        End If
        ' For c11 index 1 with c21 index 0, the _m report class is used.
        If c11.SelectedIndex = 1 And c21.SelectedIndex = 0 Then
            Dim rep As New bodje_p_m_9n
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            ' Any exception from setting noe is swallowed so printing continues. Here noe is set
            ' to 1 without the index 4 test the other branches use.
            Try
                rep.SetParameterValue("noe", 1)
            Catch ex As Exception
            End Try

            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            ' Keeps lines with a positive jam_vosoli or mab_boje_motamem, the approved amendment
            ' amount column, instead of the proposed amount.
            rep.RecordSelectionFormula = " ({tafrig_bodje_9.jam_vosoli}>0 or {tafrig_bodje_9.mab_boje_motamem}>0 )"
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()
        End If
        ' For c11 index 2 the _ms class is used. Because c11 is 2 here, the index 4 test below
        ' always yields noe 1.
        If c11.SelectedIndex = 2 And c21.SelectedIndex = 0 Then
            Dim rep As New bodje_p_ms_9n
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If c11.SelectedIndex <> 4 Then
                rep.SetParameterValue("noe", 1)
            Else
                rep.SetParameterValue("noe", 0)
            End If
            ' The amount test for this variant uses mab_boje_motamem_p.
            rep.RecordSelectionFormula = " ({tafrig_bodje_9.jam_vosoli}>0 or {tafrig_bodje_9.mab_boje_motamem_p}>0 )"
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()
        End If
        ' For c11 index 3 the _mt class is used. noe again always ends up 1, and the filter
        ' matches the one in the index 1 report.
        If c11.SelectedIndex = 3 And c21.SelectedIndex = 0 Then
            Dim rep As New bodje_p_mt_9n
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If c11.SelectedIndex <> 4 Then
                rep.SetParameterValue("noe", 1)
            Else
                rep.SetParameterValue("noe", 0)
            End If
            rep.RecordSelectionFormula = " ({tafrig_bodje_9.jam_vosoli}>0 or {tafrig_bodje_9.mab_boje_motamem}>0 )"
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()
        End If
        '************************************rep10-1********************************************
        If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And c21.SelectedIndex = 1 Then
            ' For c21 index 1 the tafrig_bodje_10 reports are used, and c31 picks the record
            ' filter. A c31 index outside 0 to 3 leaves the report's own selection formula in
            ' place.
            Dim rep As New bodje_p_10n
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If c31.SelectedIndex = 0 Then
                ' c31 indexes 0, 1 and 2 keep code_k equal to 1, 2 or 3, and index 3 keeps every
                ' code_k except 3. In this proposed variant code_t2 must also be positive, and one
                ' of sahme_etabarat_jari, sahme_etabarat_omrani or mab_boje_p must be positive.
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 and {tafrig_bodje_10;1.code_t2}>0  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_p}>0 ) "
            End If
            If c31.SelectedIndex = 1 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 and {tafrig_bodje_10;1.code_t2}>0  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_p}>0 )"
            End If
            If c31.SelectedIndex = 2 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 and {tafrig_bodje_10;1.code_t2}>0 and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_p}>0 ) "
            End If
            If c31.SelectedIndex = 3 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 and {tafrig_bodje_10;1.code_t2}>0 and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_p}>0 ) "
            End If
            ' noe follows the same rule as the tafrig_bodje_9 proposed report: 1 for c11 index 0
            ' and 0 for index 4.
            If c11.SelectedIndex <> 4 Then
                rep.SetParameterValue("noe", 1)
            Else
                rep.SetParameterValue("noe", 0)
            End If
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()
        End If
        ' For c11 index 1 with c21 index 1: the c31 mapping is the same, there is no code_t2 test,
        ' and the amount test uses mab_boje_m.
        If c11.SelectedIndex = 1 And c21.SelectedIndex = 1 Then
            Dim rep As New bodje_p_10n_m
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If c31.SelectedIndex = 0 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_m}>0 ) "
            End If
            If c31.SelectedIndex = 1 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_m}>0 )"
            End If
            If c31.SelectedIndex = 2 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_m}>0 ) "
            End If
            If c31.SelectedIndex = 3 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_m}>0 )"
            End If
            ' noe is set after the filter in this branch, and a failure to set it is ignored.
            Try
                rep.SetParameterValue("noe", 1)
            Catch ex As Exception
            End Try
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()

        End If
        ' For c11 index 2 with c21 index 1: filters on mab_boje_motamem_p, with no code_t2 test.
        If c11.SelectedIndex = 2 And c21.SelectedIndex = 1 Then
            Dim rep As New bodje_p_10n_ms
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If c31.SelectedIndex = 0 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem_p}>0 )"
            End If
            If c31.SelectedIndex = 1 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem_p}>0 )"
            End If
            If c31.SelectedIndex = 2 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem_p}>0 )"
            End If
            If c31.SelectedIndex = 3 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem_p}>0 )"
            End If
            Try
                rep.SetParameterValue("noe", 1)
            Catch ex As Exception
            End Try
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()

        End If
        ' For c11 index 3 with c21 index 1: filters on mab_boje_motamem, with no code_t2 test.
        If c11.SelectedIndex = 3 And c21.SelectedIndex = 1 Then
            Dim rep As New bodje_p_10n_mt
            chap_samat = True
            rep_set.seting(rep)
            chap_samat = False
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("tatarikh", Trim(t11.Text))
            DateParameters(rep)
            rep.SetParameterValue("@sal", Trim(set_data.id_salmali))
            rep.SetParameterValue("@code_a", set_data.code_a)
            rep.SetParameterValue("@code_da", set_data.code_da)
            rep.SetParameterValue("@code_b", set_data.code_b)
            rep.SetParameterValue("@code_sh", set_data.code_sh)
            rep.SetParameterValue("@code_dy", set_data.code_dy)
            rep.SetParameterValue("@TagsimArgam", TagsimArgamTafrig)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If c31.SelectedIndex = 0 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem}>0 )"
            End If
            If c31.SelectedIndex = 1 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem}>0 )"
            End If
            If c31.SelectedIndex = 2 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem}>0 )"
            End If
            If c31.SelectedIndex = 3 Then
                rep.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3  and ({tafrig_bodje_10;1.sahme_etabarat_jari}>0 or{tafrig_bodje_10;1.sahme_etabarat_omrani}>0 or {tafrig_bodje_10;1.mab_boje_motamem}>0 )"
            End If
            Try
                rep.SetParameterValue("noe", 1)
            Catch ex As Exception
            End Try
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()

        End If
        '************************************rep11-1********************************************
        If c21.SelectedIndex = 2 Then
            ' For NoeMali 1 from year 1399, form11sh99 produces this report instead and the method
            ' ends here.
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                form11sh99()
                Exit Sub
            End If
            Try
                dt88.Rows.Clear()
            Catch ex As Exception

            End Try

            ' cnt_r numbers the table rows from 1 in the order they are added. Every Add below
            ' passes the current value and then increments it.
            Dim cnt_r As Integer = 1
            ' Each Add below passes eleven values: left-side text and three amounts, right-side
            ' text and three amounts, cnt_r, and two code strings. Later steps overwrite the
            ' right-side columns by index.
            Dim RepDt As New amar
            Try
                RepDt.Tables("tafrig").Rows.Clear()
            Catch ex As Exception
            End Try
            ' tafrig_bodje_11 runs as a stored procedure with parameters. Its revenue lines are
            ' read by column position in the loop below.
            Dim cmd_r As New SqlClient.SqlDataAdapter
            cmd_r.SelectCommand = New SqlClient.SqlCommand
            cmd_r.SelectCommand.Connection = ClsFunction.setcon()
            cmd_r.SelectCommand.CommandType = CommandType.StoredProcedure
            cmd_r.SelectCommand.CommandText = "tafrig_bodje_11 "
            cmd_r.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd_r.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd_r.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd_r.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd_r.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' Here @sal is passed as Val(id_salmali), a number, not as text.
            cmd_r.SelectCommand.Parameters.AddWithValue("@sal", Val(set_data.id_salmali))
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                cmd_r.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                cmd_r.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                ' Otherwise the procedure receives the single date from t11.
                cmd_r.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If

            cmd_r.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            ' A Fill error shows its message and stops the method, so no report is built from
            ' partial revenue rows.
            Try
                cmd_r.Fill(dt88)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ' jameMazadMosavb_k stays 0 unless the surplus query returns a row and MazadInBodje is
            ' True.
            Dim jameMazadMosavb_k As Decimal = 0

            Dim dtmazad As New DataTable
            Dim dtnesbatm As New DataTable
            ' MazadInBodjeM picks the source for code_g 5 and code_k 10. One source is sanad rows
            ' whose noe is neither 1 nor 2. The other is sanad2 opening documents, matched under
            ' either spelling of noe_atf, or rows with code_s 1.
            If MazadInBodjeM = True Then
                dtmazad = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from  sanad where noe <> '2' and noe <> '1'    and  code_g='5' and code_k='10' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Else
                dtmazad = objDbfunctions.FunQry(" select sum(mab_bas-mab_bad) from sanad2 where(noe_atf=N'سند افتتاحیه' or noe_atf=N'سند افتتاحيه'  or code_s=1)and code_g='5' and code_k='10' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            End If
            ' SUM without GROUP BY always returns one row, even with no matches, and its NULL
            ' becomes 0 through Val. Example: a sum of 12,500,000 with TagsimArgamTafrig 1000
            ' gives 12500.
            If dtmazad.Rows.Count > 0 And MazadInBodje = True Then
                jameMazadMosavb_k = Math.Round(Val(dtmazad.Rows(0).Item(0).ToString) / Val(TagsimArgamTafrig.ToString))
            End If
            Dim mazad_a As Decimal = 0
            Dim mazad_o As Decimal = 0
            ' The split percentage is read at code_g 6 for NoeMali 3 and at code_g 7 otherwise.
            ' This matches the 6000 versus 7000/07 code_hm test in the loop.
            If set_narmafzar.NoeMali = 3 Then
                dtnesbatm = objDbfunctions.FunQry(" select sahm_jarie_motamem from budje_pishnahadi_daramad where  code_g='6' and code_k='1' and code_m='6'  and code_t='3' and code_t2='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Else
                dtnesbatm = objDbfunctions.FunQry(" select sahm_jarie_motamem from budje_pishnahadi_daramad where  code_g='7' and code_k='1' and code_m='7'  and code_t='3' and code_t2='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            End If
            If dtnesbatm.Rows.Count > 0 Then
                ' sahm_jarie_motamem splits the surplus: 12500 at 40 gives mazad_a 5000 and
                ' mazad_o 7500. Math.Round rounds halves to even, so 5 at 50 gives 2 and 2, whose
                ' sum is 4, not 5.
                mazad_a = Math.Round(Convert.ToDouble(jameMazadMosavb_k) * Val(dtnesbatm.Rows(0).Item(0).ToString) / 100)
                mazad_o = Math.Round(Convert.ToDouble(jameMazadMosavb_k) * (100 - Val(dtnesbatm.Rows(0).Item(0).ToString)) / 100)
            Else
                ' With no percentage row, the whole surplus goes to mazad_o.
                mazad_a = Math.Round(jameMazadMosavb_k * 0 / 100)
                mazad_o = Math.Round(jameMazadMosavb_k * 100 / 100)
            End If
            ' Only the two shares are clamped at zero. jameMazadMosavb_k itself is added unclamped
            ' to the first amount column.
            If mazad_a < 0 Then mazad_a = 0
            If mazad_o < 0 Then mazad_o = 0
            Dim i As Integer = 0
            Dim jame_kol As Decimal = 0
            Dim sumJd As Decimal = 0
            Dim sumOd As Decimal = 0
            ' jam1, jam2 and jam3 sum the revenue amounts placed in the table for its total row.
            ' jame_kol, sumJd and sumOd feed the report parameters and the closing balance.
            Dim jam1, jam2, jam3 As Double
            If dt88.Rows.Count > 0 Then

                For i = 0 To dt88.Rows.Count - 1

                    ' c11 index 0 or 2 copies columns 1, 2 and 3 of each revenue row, and index 1
                    ' uses columns 1, 5 and 6. Indexes 3 and 4 add no revenue rows, though cnt_r
                    ' still advances for each one.
                    If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then 'pish mazad
                        RepDt.Tables("tafrig").Rows.Add(Trim(dt88.Rows(i).Item(0).ToString), Val(dt88.Rows(i).Item(1).ToString), Val(dt88.Rows(i).Item(2).ToString), Val(dt88.Rows(i).Item(3).ToString), "", 0, 0, 0, cnt_r, Trim(dt88.Rows(i).Item(4).ToString), "")
                        jam1 += Val(dt88.Rows(i).Item(1).ToString) : jam2 += Val(dt88.Rows(i).Item(2).ToString) : jam3 += Val(dt88.Rows(i).Item(3).ToString)
                        jame_kol += Val(dt88.Rows(i).Item(1).ToString) : sumJd += Val(dt88.Rows(i).Item(2).ToString) : sumOd += Val(dt88.Rows(i).Item(3).ToString)
                    End If
                    ' In this path sumJd and sumOd add columns 2 and 3, while jam2 and jam3 add
                    ' columns 5 and 6 plus the shares.
                    If c11.SelectedIndex = 1 Then
                        'mosavab

                        If (set_narmafzar.NoeMali = 3 And Trim(dt88.Rows(i).Item("code_hm").ToString) = "6000") Or (set_narmafzar.NoeMali <> 3 And (Trim(dt88.Rows(i).Item("code_hm").ToString) = "7000" Or Trim(dt88.Rows(i).Item("code_hm").ToString) = "07")) Then
                            'mazad
                            RepDt.Tables("tafrig").Rows.Add(Trim(dt88.Rows(i).Item(0).ToString), Val(dt88.Rows(i).Item(1).ToString) + jameMazadMosavb_k, Val(dt88.Rows(i).Item(5).ToString) + mazad_a, Val(dt88.Rows(i).Item(6).ToString) + mazad_o, "", 0, 0, 0, cnt_r, Trim(dt88.Rows(i).Item(4).ToString), "")
                            ' The surplus lands on the matching row only: a first column of 80000
                            ' with a surplus of 12500 shows 92500, and mazad_a and mazad_o are
                            ' added to that same row.
                            jam1 = jam1 + Val(dt88.Rows(i).Item(1).ToString) + jameMazadMosavb_k : jam2 = jam2 + Val(dt88.Rows(i).Item(5).ToString) + mazad_a : jam3 = jam3 + Val(dt88.Rows(i).Item(6).ToString) + mazad_o

                            jame_kol = jame_kol + Val(dt88.Rows(i).Item(1).ToString) + jameMazadMosavb_k : sumJd = sumJd + Val(dt88.Rows(i).Item(2).ToString) + mazad_a : sumOd = sumOd + Val(dt88.Rows(i).Item(3).ToString) + mazad_o


                        Else
                            ' Every row without the matching code_hm is copied as returned.
                            RepDt.Tables("tafrig").Rows.Add(Trim(dt88.Rows(i).Item(0).ToString), Val(dt88.Rows(i).Item(1).ToString), Val(dt88.Rows(i).Item(5).ToString), Val(dt88.Rows(i).Item(6).ToString), "", 0, 0, 0, cnt_r, Trim(dt88.Rows(i).Item(4).ToString), "")
                            jam1 += Val(dt88.Rows(i).Item(1).ToString) : jam2 += Val(dt88.Rows(i).Item(5).ToString) : jam3 += Val(dt88.Rows(i).Item(6).ToString)

                            jame_kol += Val(dt88.Rows(i).Item(1).ToString) : sumJd += Val(dt88.Rows(i).Item(2).ToString) : sumOd += Val(dt88.Rows(i).Item(3).ToString)

                        End If
                    End If
                    cnt_r += 1
                Next
                ' A total row with jam1 to jam3 and a zero row follow the revenue lines. Both are
                ' added only when the procedure returned rows.
                RepDt.Tables("tafrig").Rows.Add("جمع درآمدهای عمومی " & NameShahr & "", jam1, jam2, jam3, "", 0, 0, 0, cnt_r, "", "")
                cnt_r += 1
                RepDt.Tables("tafrig").Rows.Add("اعتبار دریافتی از سایر موسسات", 0, 0, 0, "", 0, 0, 0, cnt_r, "", "")
                cnt_r += 1

            End If
            ' cmd_h keeps the same parameters for three queries, and only CommandText changes.
            ' TagsimArgamTafrig is written into the SQL text as the divisor; the other values
            ' travel as parameters.
            Dim cmd_h As New SqlClient.SqlDataAdapter
            cmd_h.SelectCommand = New SqlClient.SqlCommand
            cmd_h.SelectCommand.Connection = ClsFunction.setcon()
            cmd_h.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            cmd_h.SelectCommand.Parameters.AddWithValue("@code_g", CodeGHazine & "")
            cmd_h.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a & "")
            cmd_h.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
            cmd_h.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b & "")
            cmd_h.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da & "")
            cmd_h.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
            cmd_h.SelectCommand.Parameters.AddWithValue("@sal", Val(set_data.id_salmali))
            ' Sums mab_bad - mab_bas over posted (sabt_m 1) sanad rows dated up to @date, at
            ' code_g CodeGHazine and code_k 1, then divides and rounds in SQL. HAVING fixes every
            ' grouped key, so at most one row comes back.
            cmd_h.SelectCommand.CommandText = "select round(sum (mab_bad-mab_bas)/" & TagsimArgamTafrig.ToString & ",0) " & _
                                    "from sanad  where sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) and   date_s<=@date " & _
                                    "group by code_g,code_k, code_a, code_sh, code_b, code_da, code_dy,salmali having code_g=@code_g " & _
                                     " and code_k='1'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@sal "
            ' A new DataTable is created before each Fill so earlier results do not mix in. Errors
            ' from this Fill and the later ones are not caught in this method.
            dt88 = New DataTable
            cmd_h.Fill(dt88)

            Dim jam4 As Double = 0
            If dt88.Rows.Count > 0 Then
                jam4 = Val(dt88.Rows(0).Item(0).ToString)
            End If
            ' Expense values are written into existing rows by index: row 0 gets the first label
            ' with jam4 in columns 5 and 7. If the revenue side has no row 0, a row with a blank
            ' left side is appended instead.
            If RepDt.Tables("tafrig").Rows.Count > 0 Then
                RepDt.Tables("tafrig").Rows(0).Item(4) = "وظیفه خدمات اداری"
                RepDt.Tables("tafrig").Rows(0).Item(5) = jam4 : RepDt.Tables("tafrig").Rows(0).Item(7) = jam4
                RepDt.Tables("tafrig").Rows(0).Item("code_h_h") = ""

            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظیفه خدمات اداری", jam4, 0, jam4, cnt_r, "", "")

                cnt_r += 1
            End If
            ' The same query for code_k 2 gives jam11.
            cmd_h.SelectCommand.CommandText = "select round(sum (mab_bad-mab_bas)/" & TagsimArgamTafrig.ToString & ",0) " & _
                                    "from sanad where  sabt_m='1'  and ((noe<>'1' and noe<>'2') or noe is null) and  date_s<=@date " & _
                                    "group by code_g,code_k, code_a, code_sh, code_b, code_da, code_dy,salmali having code_g=@code_g " & _
                                     " and code_k='2'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@sal "
            dt88 = New DataTable
            cmd_h.Fill(dt88)

            Dim jam11 As Double = 0
            If dt88.Rows.Count > 0 Then
                jam11 = Val(dt88.Rows(0).Item(0).ToString)
            End If
            ' Row 1 takes jam11 the same way, and row 2 gets a heading with zero amounts. Any of
            ' these rows missing on the revenue side is appended.
            If RepDt.Tables("tafrig").Rows.Count > 1 Then
                RepDt.Tables("tafrig").Rows(1).Item(4) = "وظیفه خدمات " & NoeShahr & ""
                RepDt.Tables("tafrig").Rows(1).Item(5) = jam11 : RepDt.Tables("tafrig").Rows(1).Item(7) = jam11
                RepDt.Tables("tafrig").Rows(1).Item("code_h_h") = ""

            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظیفه خدمات " & NoeShahr & "", jam11, 0, jam11, cnt_r, "", "")

                cnt_r += 1
            End If
            If RepDt.Tables("tafrig").Rows.Count > 2 Then
                RepDt.Tables("tafrig").Rows(2).Item(4) = "وظیفه عمران " & NoeShahr & ""
                ' Only column 5 is set here. Columns 6 and 7 keep the 0 that the revenue Add put
                ' there.
                RepDt.Tables("tafrig").Rows(2).Item(5) = 0
                RepDt.Tables("tafrig").Rows(2).Item("code_h_h") = ""
            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظیفه عمران " & NoeShahr & "", 0, 0, 0, cnt_r, "", "")

                cnt_r += 1
            End If
            ' The report object is created before the development query. chap_samat stays raised
            ' from here until after rep_set.seting.
            Dim rep As New bodje_p_11
            chap_samat = True
            Dim sql99 As String = ""
            ' Gets development expenses per code_m at code_k 3. The UNION adds every serch_hasab
            ' account at code_k 3 whose g/k/m key has no posted sanad row, with amount '0', so
            ' unused accounts still appear. The combined result is ordered by code_m.
            sql99 = "SELECT    round(sum (mab_bad-mab_bas)/" & TagsimArgamTafrig.ToString & ",0),code_hm , name_mh ,code_m " & _
                    "from sanad_kol where sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) and   date_s<=@date  " & _
                    "GROUP BY code_g, code_k, code_m, salmali, code_a, code_sh, code_b, code_da, code_dy ,code_hm,name_mh " & _
                    "HAVING  code_g=@code_g " & _
                    " and code_k='3' and      code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@sal   "
            sql99 += _
                "  union select '0' ,code_hm , name_m ,code_m from serch_hasab where code_g=@code_g " & _
                " and code_k='3' and   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@sal" & _
                    "  and  (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/'+ cast(code_m as nvarchar(10)) ) not in (select " & _
                    " (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/' + cast(code_m as nvarchar(10)) ) " & _
                    "from sanad where sabt_m='1' and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@sal  )  " & _
                    "ORDER BY  code_m "
            cmd_h.SelectCommand.CommandText = sql99
            dt88 = New DataTable
            cmd_h.Fill(dt88)
            Dim jam4_o As Double = 0
            If dt88.Rows.Count > 0 Then
                For i = 0 To dt88.Rows.Count - 1
                    ' Rows whose code_m is not positive are skipped, but i still advances, so the
                    ' right side of row i + 3 is left as it was. Placed rows start at index 3,
                    ' below the three fixed expense rows.
                    If Val(dt88.Rows(i).Item(3).ToString) > 0 Then
                        If RepDt.Tables("tafrig").Rows.Count > i + 3 Then
                            RepDt.Tables("tafrig").Rows(i + 3).Item(4) = Trim(dt88.Rows(i).Item(2).ToString)
                            RepDt.Tables("tafrig").Rows(i + 3).Item(6) = Val(dt88.Rows(i).Item(0).ToString)
                            RepDt.Tables("tafrig").Rows(i + 3).Item(7) = Val(dt88.Rows(i).Item(0).ToString)
                            RepDt.Tables("tafrig").Rows(i + 3).Item("code_h_h") = Trim(dt88.Rows(i).Item(1).ToString)

                        Else
                            ' When the revenue side has run out, the row is appended with blank
                            ' revenue values.
                            RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, Trim(dt88.Rows(i).Item(2).ToString), 0, Val(dt88.Rows(i).Item(0).ToString), Val(dt88.Rows(i).Item(0).ToString), cnt_r, "", Trim(dt88.Rows(i).Item(1).ToString))
                            cnt_r += 1
                        End If
                        ' jam4_o sums only the rows placed in the table.
                        jam4_o += Val(dt88.Rows(i).Item(0).ToString)
                    End If
                Next
            End If

            ' After the loop, i equals the query's row count, or keeps its earlier value if the
            ' query returned nothing. With 3 rows, i is 3, so the development total goes to index
            ' 7, the grand total to 8, the other-credit row to 9 and the closing balance to 10,
            ' whenever those rows exist.
            If RepDt.Tables("tafrig").Rows.Count > i + 1 + 3 Then
                ' The two Replace calls shorten NoeShahr before it is used in this label.
                RepDt.Tables("tafrig").Rows(i + 1 + 3).Item(4) = "جمع وظیفه عمرانی " & NoeShahr.Replace("روستایی", "روستا").Replace("شهری", "شهر") & ""
                RepDt.Tables("tafrig").Rows(i + 1 + 3).Item(6) = jam4_o : RepDt.Tables("tafrig").Rows(i + 1 + 3).Item(7) = jam4_o
                RepDt.Tables("tafrig").Rows(i + 1 + 3).Item("code_h_h") = ""

            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع وظیفه عمرانی " & NoeShahr.Replace("روستایی", "روستا").Replace("شهری", "شهر") & "", 0, jam4_o, jam4_o, cnt_r, "", "")

                cnt_r += 1
            End If
            If RepDt.Tables("tafrig").Rows.Count > i + 1 + 4 Then
                RepDt.Tables("tafrig").Rows(i + 1 + 4).Item(4) = "جمع کل هزینه های " & NameShahr & ""
                ' Example: jam4 100, jam11 250 and jam4_o 400 give 350, 400 and 750.
                RepDt.Tables("tafrig").Rows(i + 1 + 4).Item(5) = jam11 + jam4
                RepDt.Tables("tafrig").Rows(i + 1 + 4).Item(6) = jam4_o
                RepDt.Tables("tafrig").Rows(i + 1 + 4).Item(7) = jam11 + jam4 + jam4_o
                RepDt.Tables("tafrig").Rows(i + 1 + 4).Item("code_h_h") = ""

            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع کل هزینه های " & NameShahr & "", jam11 + jam4, jam4_o, jam11 + jam4 + jam4_o, cnt_r, "", "")

                cnt_r += 1
            End If
            If RepDt.Tables("tafrig").Rows.Count > i + 1 + 5 Then
                RepDt.Tables("tafrig").Rows(i + 1 + 5).Item(4) = "هزینه از محل سایر اعتبارات"
                RepDt.Tables("tafrig").Rows(i + 1 + 5).Item(5) = 0
                RepDt.Tables("tafrig").Rows(i + 1 + 5).Item(10) = ""

            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "هزینه از محل سایر اعتبارات", 0, 0, 0, cnt_r, "", "")

                cnt_r += 1
            End If
            If RepDt.Tables("tafrig").Rows.Count > i + 1 + 6 Then
                RepDt.Tables("tafrig").Rows(i + 1 + 6).Item(4) = "موجودی آخر دوره"
                RepDt.Tables("tafrig").Rows(i + 1 + 6).Item(5) = 0
                RepDt.Tables("tafrig").Rows(i + 1 + 6).Item(6) = 0
                ' The closing balance is revenue minus all expenses: jame_kol of 1000 less 750
                ' leaves 250. In the c11 index 1 path, jame_kol already includes the surplus.
                RepDt.Tables("tafrig").Rows(i + 1 + 6).Item(7) = Convert.ToDouble(jame_kol) - (jam11 + jam4 + jam4_o)
                RepDt.Tables("tafrig").Rows(i + 1 + 6).Item("code_h_h") = ""

            Else
                RepDt.Tables("tafrig").Rows.Add("", 0, 0, 0, "موجودی آخر دوره", 0, 0, Convert.ToDouble(jame_kol) - (jam11 + jam4 + jam4_o), cnt_r, "", "")

                cnt_r += 1
            End If
            ' The filled dataset is bound before rep_set.seting and before any parameters are set.
            rep.SetDataSource(RepDt)
            rep_set.seting(rep)
            chap_samat = False
            ' Here tatarikh carries a label plus a date from budje_date, not t11. c11 index 0
            ' shows date_mosavab and any other index shows date_motamem; with no budje_date row it
            ' is blank.
            If dt11.Rows.Count > 0 Then
                If c11.SelectedIndex = 0 Then
                    rep.SetParameterValue("tatarikh", "بودجه مصوب مورخه : " & Trim(dt11.Rows(0).Item("date_mosavab").ToString))
                Else
                    rep.SetParameterValue("tatarikh", "اصلاح و متمم مصوب بودجه : " & Trim(dt11.Rows(0).Item("date_motamem").ToString))
                End If

            Else
                rep.SetParameterValue("tatarikh", "")
            End If
            ' sum_k_daramad and jame_kol both receive jame_kol, and sum_j is the two fixed expense
            ' sums, jam4 + jam11.
            rep.SetParameterValue("sum_k_daramad", jame_kol)
            rep.SetParameterValue("SumJd", sumJd)
            rep.SetParameterValue("SumOd", sumOd)
            rep.SetParameterValue("sum_j", jam4 + jam11)
            rep.SetParameterValue("sum_o", jam4_o)
            rep.SetParameterValue("jame_kol", jame_kol)
            rep.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rep.SetParameterValue("ArgaBe", ArgaBeTafrig)
            ' noe is 0 only for c11 index 2.
            If c11.SelectedIndex = 2 Then
                rep.SetParameterValue("noe", 0)
            Else
                rep.SetParameterValue("noe", 1)
            End If

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rep.Dispose() : Exit Sub
                rep.PrintToPrinter(1, True, 1, 1000)
            End If
            rep.Dispose()

        End If
    End Sub

    ''' <summary>
    ''' The date of tafrig_bodje_9 and tafrig_bodje_10 in the shape Load leaves them: for NoeMali 1 from
    ''' 1399 the span TextboxX_fensaro1 to t11, otherwise the single date t11, as print_asli1 passes them.
    ''' </summary>
    Private Sub DateParameters(ByVal rep As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        ' The year test uses set_data.salmali, while the queries in print_aslia use id_salmali.
        If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
            rep.SetParameterValue("@dateAs", Trim(TextboxX_fensaro1.Text))
            rep.SetParameterValue("@dateTa", Trim(t11.Text))
        Else
            ' Otherwise only @date is set, taken from t11.
            rep.SetParameterValue("@date", Trim(t11.Text))
        End If
    End Sub
End Class
