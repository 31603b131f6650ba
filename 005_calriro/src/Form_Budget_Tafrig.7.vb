' Checks the date in t11 and the registration flags in budje_date, then builds one Crystal report
' chosen by c11 and c21 and either previews it in Form_gozaresh or prints it after a Yes/No
' prompt. For c21 indices 0 and 1 the rows come from tafrig_bodje_9 or tafrig_bodje_10;1, and in
' the second case c31 adds a record selection formula. For c21 index 2 the method calls form11sh99
' or fills an amar dataset itself. That dataset puts tafrig_bodje_11 results in columns 0 to 3 and
' grouped sums from sanad, sanad_kol and serch_hasab in columns 4 to 7 of the same rows. Option
' Compare Text makes string equality here ignore case.
Option Compare Text
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports Janus.Windows.GridEX.EditControls
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared


Partial Public Class Form_Budget_Tafrig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments; everything comes from form controls and shared objects such as set_data,
    ''' set_narmafzar, TagsimArgamTafrig, ArgaBeTafrig and noe_print. A failed check shows a message
    ''' through Pmsgbox and leaves with Exit Sub before any report object exists. After the checks,
    ''' at most one report block runs, because the c11/c21 conditions of the blocks never overlap.
    ''' Each report object is disposed when Fill fails, when the print prompt is declined, or after
    ''' preview or printing.
    ''' </summary>
    Private Sub print_asli1()
        ' Whatever shamsi_to_miliadi.tabdil returns for the t11 text must pass IsDate. If it does
        ' not, the message is shown, focus goes back to t11 and nothing is queried. This check
        ' runs before every branch, including the one that hands off to form11sh99.
        If Not IsDate(shamsi_to_miliadi.tabdil(t11.Text)) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t11.Focus()
            Exit Sub
        End If
        Dim dt_b As New DataTable
        Dim dt_mata As New DataTable
        Dim br, bs, bt As Double
        Dim data1_b As New DataTable
        ' Looks up the shoro value of the sal_mali row that matches the five set_data codes and
        ' code = Val(id_salmali). FunQry with DataType.DataTable returns the result as a table.
        dt_b = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If dt_b.Rows.Count > 0 Then


            ' Mid keeps the first four characters and Val reads the leading number from them. For
            ' example, "1234xyz" gives Mid "1234" and Val 1234, while "12/3" gives Mid "12/3" and
            ' Val 12. When no sal_mali row matches, sal keeps the value it already had.
            sal = Val(Mid(dt_b.Rows(0)(0).ToString, 1, 4))
        End If

        ' The first branch runs unless c21 is at index 2 and NoeMali is not 5. For example, c21 =
        ' 0 with any NoeMali goes here, and so does c21 = 2 with NoeMali = 5. c21 = 2 with NoeMali
        ' = 1 goes to the Else branch, which reads the c11 indices differently.
        If c21.SelectedIndex <> 2 Or (set_narmafzar.NoeMali = 5 And c21.SelectedIndex = 2) Then

            ' Only row 0 of budje_date is ever read. dt_mata is kept for the c21 index 2 report,
            ' where its date_mosavab or date_motamem value becomes part of the tatarikh parameter.
            dt_mata = objDbfunctions.FunQry(" select * from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)
            ' In this branch c11 index 0 needs sabt_pishnahadi, 1 needs sabt_mosavab, 2 needs
            ' sabt_motamem_p and 3 needs sabt_motamem. A missing row or a False flag shows the
            ' matching message and ends the method. Index 4, like any other index, goes on with no
            ' flag check.
            If c11.SelectedIndex = 0 Then
                If dt_mata.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt_mata.Rows(0)("sabt_pishnahadi") = False Then
                    Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If c11.SelectedIndex = 1 Then
                If dt_mata.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt_mata.Rows(0)("sabt_mosavab") = False Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If c11.SelectedIndex = 2 Then
                If dt_mata.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم پیشنهادی بودجه ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt_mata.Rows(0)("sabt_motamem_p") = False Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم پیشنهادی بودجه ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            If c11.SelectedIndex = 3 Then
                If dt_mata.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt_mata.Rows(0)("sabt_motamem") = False Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If


        Else
            ' This branch is reached only when c21 is at index 2 and NoeMali is not 5. Here c11
            ' index 0 is checked against sabt_mosavab and index 1 against sabt_motamem, whereas in
            ' the first branch index 0 means sabt_pishnahadi. Indices 2 to 4 are not checked in
            ' this branch.
            dt_mata = objDbfunctions.FunQry(" select * from budje_date where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)

            If c11.SelectedIndex = 0 Then
                If dt_mata.Rows.Count < 0 Then
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' Reading Rows(0) of an empty table throws, so the Catch shows the same message
                ' and ends the method when budje_date has no matching row. It also catches any
                ' exception raised by the flag comparison itself.
                Try
                    If dt_mata.Rows(0)("sabt_mosavab") = False Then
                        Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try



            End If
            If c11.SelectedIndex = 1 Then
                If dt_mata.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                ElseIf dt_mata.Rows(0)("sabt_motamem") = False Then
                    Pmsgbox.ShowMessage(1, "اصلاح و متمم مصوب بودجه ثبت نشده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            End If
        End If


        ' Each block below tests its own c11/c21 pair. c21 index 0 uses the _9b classes with
        ' tafrig_bodje_9, index 1 uses the _10b classes with tafrig_bodje_10;1, and index 2 uses
        ' the tafrig build at the end. c11 indices 0 and 4 share the bodje_p classes; 1, 2 and 3
        ' pick bodje_ms, bodje_mt_p and bodje_mt. A c21 value outside 0 to 2 builds nothing.
        If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And c21.SelectedIndex = 0 Then


            Dim rpr As New bodje_p_9b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            ' Opens the shared Fensaro.set_data.con if it is closed and discards any exception
            ' from doing so. The command's connection is whatever ClsFunction.setcon() returns.
            ' SqlDataAdapter.Fill opens that connection for the call if it is closed and closes it
            ' again afterwards.
            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            ' CommandTimeout is measured in seconds, so this value lets the procedure run for an
            ' extremely long time before the client gives up. The tafrig_bodje_11 call further
            ' down sets no timeout and keeps the SqlCommand default of 30 seconds.
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_9"
            ' @sal is sent as the trimmed id_salmali text, while the lookups above and the
            ' tafrig_bodje_11 call use Val(id_salmali). The five set_data codes are sent
            ' unchanged. AddWithValue infers each SQL parameter type from the .NET value it
            ' receives.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            ' The same NoeMali/salmali test decides the parameter names sent. The procedure
            ' receives either the range @dateAs to @dateTa (TextboxX_fensaro1 to t11) or a single
            ' @date of t11. It must accept whichever set is sent.
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            ' @TagsimArgam passes the same TagsimArgamTafrig value that the inline sanad queries
            ' of the c21 index 2 path divide their sums by.
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                ' If Fill throws, the error is shown and the sub ends without a report.
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            ' The filled table is bound before anything else is set. chap_samat is True only
            ' around the rep_set.Seting call and is back to False before the parameters are
            ' assigned.
            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False

            ' tarikh_gozaresh takes set_data.date_roze, and ArgaBe takes ArgaBeTafrig. tatarikh
            ' takes the trimmed t11 text as typed, not the converted value that was checked at the
            ' start. The report class must define each of these parameter names.
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            ' noe is 1 for c11 index 0 and 0 for index 4. That is the only difference between
            ' those two choices, both in this block and in the bodje_p_10b block.
            If c11.SelectedIndex <> 4 Then
                rpr.SetParameterValue("noe", 1)
            Else
                rpr.SetParameterValue("noe", 0)
            End If
            ' nomayeshcodekol repeats the NoeMali = 1 and salmali >= 1399 test that chose
            ' @dateAs/@dateTa above. The report therefore gets 1 exactly when the procedure was
            ' given a date range.
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            ' When noe_print equals "n" (or "N", under Option Compare Text), the report is shown
            ' modally in Form_gozaresh and the method waits until that form closes. Otherwise the
            ' user is asked first. No disposes the report and leaves the method. Yes prints one
            ' collated copy of pages 1 through 1000.
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If

        ' Uses the same fetch, bind and output steps as the block above, with bodje_ms_9b as the
        ' report class and tafrig_bodje_9 as the source.
        If c11.SelectedIndex = 1 And c21.SelectedIndex = 0 Then


            Dim rpr As New bodje_ms_9b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_9"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False
            ' noe is always 1 here. The empty Catch ignores any exception from setting it, and the
            ' remaining parameters and output still run.
            Try
                rpr.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
        ' c11 index 2 with c21 index 0 uses bodje_mt_p_9b, filled and shown the same way as the
        ' bodje_ms_9b block.
        If c11.SelectedIndex = 2 And c21.SelectedIndex = 0 Then


            Dim rpr As New bodje_mt_p_9b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_9"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False
            Try
                rpr.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
        ' c11 index 3 with c21 index 0 uses bodje_mt_9b from tafrig_bodje_9. In this block
        ' chap_samat stays True until noe and nomayeshcodekol have been set.
        If c11.SelectedIndex = 3 And c21.SelectedIndex = 0 Then


            Dim rpr As New bodje_mt_9b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_9"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            Try
                rpr.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            chap_samat = False
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)

            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If

        ' For c21 index 1 the source is tafrig_bodje_10;1, which is SQL Server syntax for
        ' procedure number 1 of the tafrig_bodje_10 group. The selection formulas below refer to
        ' its fields as {tafrig_bodje_10;1.field}.
        If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And c21.SelectedIndex = 1 Then

            Dim rpr As New bodje_p_10b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_10;1"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            ' c31 narrows the rows: index 0 keeps code_k = 1, index 1 keeps code_k = 2, index 2
            ' keeps code_k = 3, and index 3 keeps every code_k except 3. Only this bodje_p_10b
            ' block also requires code_t2 > 0. Any other c31 index sets no formula, leaving
            ' whatever the report class defines.
            If (c31.SelectedIndex = 0) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=1 and {tafrig_bodje_10;1.code_t2}>0 ")
            End If
            If (c31.SelectedIndex = 1) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=2 and {tafrig_bodje_10;1.code_t2}>0 ")
            End If
            If (c31.SelectedIndex = 2) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=3 and {tafrig_bodje_10;1.code_t2}>0 ")
            End If
            If (c31.SelectedIndex = 3) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}<>3 and {tafrig_bodje_10;1.code_t2}>0 ")
            End If
            If c11.SelectedIndex <> 4 Then
                rpr.SetParameterValue("noe", 1)
            Else
                rpr.SetParameterValue("noe", 0)
            End If
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
        ' c11 index 1 with c21 index 1 uses bodje_ms_10b from tafrig_bodje_10;1. It applies the
        ' same c31 filter as above without the code_t2 condition, and noe is fixed at 1 inside an
        ' ignoring Try.
        If c11.SelectedIndex = 1 And c21.SelectedIndex = 1 Then

            Dim rpr As New bodje_ms_10b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_10;1"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If (c31.SelectedIndex = 0) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=1 ")
            End If
            If (c31.SelectedIndex = 1) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=2 ")
            End If
            If (c31.SelectedIndex = 2) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=3 ")
            End If
            If (c31.SelectedIndex = 3) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}<>3 ")
            End If
            Try
                rpr.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
        ' c11 index 2 with c21 index 1 uses bodje_mt_p_10b, with the same c31 formulas and noe
        ' handling as the bodje_ms_10b block.
        If c11.SelectedIndex = 2 And c21.SelectedIndex = 1 Then

            Dim rpr As New bodje_mt_p_10b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_10;1"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If (c31.SelectedIndex = 0) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=1 ")
            End If
            If (c31.SelectedIndex = 1) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=2 ")
            End If
            If (c31.SelectedIndex = 2) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=3 ")
            End If
            If (c31.SelectedIndex = 3) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}<>3 ")
            End If
            Try
                rpr.SetParameterValue("noe", 1)

            Catch ex As Exception

            End Try
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
        ' c11 index 3 with c21 index 1 uses bodje_mt_10b, with the same c31 formulas and noe
        ' handling as the two blocks before it.
        If c11.SelectedIndex = 3 And c21.SelectedIndex = 1 Then

            Dim rpr As New bodje_mt_10b
            Dim DataAdapter As New SqlDataAdapter
            Dim DataTable As New DataTable

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandTimeout = 1000000000
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_10;1"
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Trim(set_data.id_salmali))
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                DataAdapter.Fill(DataTable)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                rpr.Dispose()
                Exit Sub
            End Try

            rpr.SetDataSource(DataTable)
            chap_samat = True
            rep_set.Seting(rpr)
            chap_samat = False
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("tatarikh", Trim(t11.Text))
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)
            If (c31.SelectedIndex = 0) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=1 ")
            End If
            If (c31.SelectedIndex = 1) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=2 ")
            End If
            If (c31.SelectedIndex = 2) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}=3 ")
            End If
            If (c31.SelectedIndex = 3) Then
                rpr.RecordSelectionFormula = ("{tafrig_bodje_10;1.code_k}<>3 ")
            End If
            Try
                rpr.SetParameterValue("noe", 1)
            Catch ex As Exception

            End Try
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                rpr.SetParameterValue("nomayeshcodekol", 1)
            Else
                rpr.SetParameterValue("nomayeshcodekol", 0)
            End If
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
        ' For c21 index 2 with NoeMali = 1 and salmali >= 1399, the whole report is left to
        ' form11sh99 and the method ends. Every other setting falls through to the tafrig build
        ' below.
        If c21.SelectedIndex = 2 Then
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                form11sh99()

                Exit Sub
            End If
            Try
                ' data1_b holds several result sets in turn: the tafrig_bodje_11 rows, then the
                ' code_k '1' and '2' sums, then the code_k '3' list. Each later result is assigned
                ' from FunQry.
                data1_b.Rows.Clear()
            Catch : End Try
            ' No numbers the tafrig rows in column 8. It starts at 1 and goes up by one after
            ' every row added. It also goes up for every tafrig_bodje_11 row, even one that adds
            ' nothing.
            Dim No As Integer = 1
            ' amar is a typed dataset. Its tafrig table receives 11 positional values per added
            ' row, and the report is later bound to the whole dataset.
            Dim dataset1 As New amar
            Try
                dataset1.Tables("tafrig").Rows.Clear()
            Catch : End Try
            Dim DataAdapter As New SqlDataAdapter
            DataAdapter.SelectCommand = New SqlClient.SqlCommand
            DataAdapter.SelectCommand.Connection = ClsFunction.setcon()
            DataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            ' @sal is the numeric Val(id_salmali) here rather than trimmed text. No CommandTimeout
            ' is set, so the SqlCommand default of 30 seconds applies.
            DataAdapter.SelectCommand.CommandText = "tafrig_bodje_11 "
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            DataAdapter.SelectCommand.Parameters.AddWithValue("@sal", Val(set_data.id_salmali))
            If set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 Then
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateAs", Trim(TextboxX_fensaro1.Text))
                DataAdapter.SelectCommand.Parameters.AddWithValue("@dateTa", Trim(t11.Text))
            Else
                DataAdapter.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
            End If
            DataAdapter.SelectCommand.Parameters.AddWithValue("@TagsimArgam", TagsimArgamTafrig)
            Try
                ' A Fill failure shows the exception text and ends the method. No report object
                ' exists yet, so there is nothing to dispose.
                DataAdapter.Fill(data1_b)
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Dim k As Integer = 0
            Dim sum1_j, sum1_k, sum1_o As Decimal

            ' Each tafrig_bodje_11 row becomes one tafrig row. Column 0 holds the trimmed result
            ' column 0, columns 1 to 3 hold three amounts, and column 9 holds result column 4.
            ' Column 4 starts as an empty caption and columns 5 to 7 as zeros, for the steps below
            ' to fill.
            If data1_b.Rows.Count > 0 Then
                For k = 0 To data1_b.Rows.Count - 1
                    ' c11 indices 0 and 2 take amounts from result columns 1, 2 and 3; index 1
                    ' takes columns 1, 5 and 6. For indices 3 and 4 no row is added, yet No still
                    ' advances and the sum1 totals still grow. In that case the total row below
                    ' shows br, bs and bt as 0.
                    If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then
                        dataset1.Tables("tafrig").Rows.Add(Trim(data1_b.Rows(k)(0).ToString), Val(data1_b.Rows(k)(1).ToString), Val(data1_b.Rows(k)(2).ToString), Val(data1_b.Rows(k)(3).ToString), "", 0, 0, 0, No, Trim(data1_b.Rows(k)(4).ToString), "")
                        br = br + Val(data1_b.Rows(k)(1).ToString)
                        bs = bs + Val(data1_b.Rows(k)(2).ToString)
                        bt = bt + Val(data1_b.Rows(k)(3).ToString)
                    End If
                    If c11.SelectedIndex = 1 Then
                        dataset1.Tables("tafrig").Rows.Add(Trim(data1_b.Rows(k)(0).ToString), Val(data1_b.Rows(k)(1).ToString), Val(data1_b.Rows(k)(5).ToString), Val(data1_b.Rows(k)(6).ToString), "", 0, 0, 0, No, Trim(data1_b.Rows(k)(4).ToString), "")
                        br = br + Val(data1_b.Rows(k)(1).ToString)
                        bs = bs + Val(data1_b.Rows(k)(5).ToString)
                        bt = bt + Val(data1_b.Rows(k)(6).ToString)
                    End If

                    No = No + 1
                    ' sum1_j, sum1_k and sum1_o always add result columns 1, 2 and 3, whatever c11
                    ' is. br, bs and bt follow the columns actually placed in the row. For
                    ' example, with c11 at index 1 and two rows, column 2 values 50 and 70 give
                    ' sum1_k = 120, while column 5 values 60 and 80 give bs = 140.
                    sum1_j = sum1_j + Val(data1_b.Rows(k)(1).ToString)
                    sum1_k = sum1_k + (Val(data1_b.Rows(k)(2).ToString))
                    sum1_o = sum1_o + (Val(data1_b.Rows(k)(3).ToString))
                Next
                ' Two fixed rows close the list: a total row with br, bs, bt and NameShahr in its
                ' caption, then a row with zero amounts. They are added only when tafrig_bodje_11
                ' returned rows. With an empty result, the entries in columns 4 to 7 below start
                ' at row 0 of an empty table.
                dataset1.Tables("tafrig").Rows.Add("جمع درآمدهای عمومی " & NameShahr & "", br, bs, bt, "", 0, 0, 0, No, "", "")
                No = No + 1

                dataset1.Tables("tafrig").Rows.Add("اعتبار دریافتی از سایر موسسات", 0, 0, 0, "", 0, 0, 0, No, "", "")
                No = No + 1

            End If

            ' Sums mab_bad minus mab_bas over sanad rows with sabt_m = '1', noe other than '1' and
            ' '2' (or null), and date_s up to the t11 text. Single quotes in that text are doubled
            ' so it stays one SQL literal. HAVING keeps the group for CodeGHazine, code_k '1' and
            ' the current set_data codes and year. The sum is then divided by TagsimArgamTafrig,
            ' so 3,000,000 with a divisor of 1000 gives 3000.
            data1_b = objDbfunctions.FunQry("select round(sum (mab_bad-mab_bas)/" & TagsimArgamTafrig.ToString & ",0) from sanad  where sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) and   date_s<='" & Trim(t11.Text).Replace("'", "''") & "' group by code_g,code_k, code_a, code_sh, code_b, code_da, code_dy,salmali having code_g='" & CodeGHazine & "'  and code_k='1'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim LSumJ_daramad As Double = 0
            ' When no group matches, the value stays 0. A null sum also ends as 0, because
            ' DBNull.ToString gives an empty string and Val of that is 0.
            If data1_b.Rows.Count > 0 Then LSumJ_daramad = Val(data1_b.Rows(0)(0).ToString)

            ' Row 0 receives this sum in columns 5 and 7, beside whatever tafrig_bodje_11 put in
            ' columns 0 to 3. A new row with zeros in columns 1 to 3 is added only when the table
            ' is still empty. Every entry below uses the same overwrite-or-append pattern, so both
            ' sides line up by row position.
            If dataset1.Tables("tafrig").Rows.Count > 0 Then
                dataset1.Tables("tafrig").Rows(0)(4) = "وظیفه خدمات اداری"
                dataset1.Tables("tafrig").Rows(0)(5) = LSumJ_daramad
                dataset1.Tables("tafrig").Rows(0)(7) = LSumJ_daramad
                dataset1.Tables("tafrig").Rows(0)("code_h_h") = ""
            Else
                dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظیفه خدمات اداری", LSumJ_daramad, 0, LSumJ_daramad, No, "", "")
                No = No + 1

            End If

            ' Runs the same query with code_k '2'. The result goes to columns 5 and 7 of row 1, or
            ' to a new row when the table has only one row so far.
            data1_b = objDbfunctions.FunQry("select round(sum (mab_bad-mab_bas)/" & TagsimArgamTafrig.ToString & ",0) from sanad where  sabt_m='1'  and ((noe<>'1' and noe<>'2') or noe is null) and  date_s<='" & Trim(t11.Text).Replace("'", "''") & "' group by code_g,code_k, code_a, code_sh, code_b, code_da, code_dy,salmali having code_g='" & CodeGHazine & "'  and code_k='2'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
            Dim LSumJ_khadamate As Double = 0
            If data1_b.Rows.Count > 0 Then LSumJ_khadamate = Val(data1_b.Rows(0)(0).ToString)
            If dataset1.Tables("tafrig").Rows.Count > 1 Then
                dataset1.Tables("tafrig").Rows(1)(4) = "وظیفه خدمات " & NoeShahr & ""
                dataset1.Tables("tafrig").Rows(1)(5) = LSumJ_khadamate
                dataset1.Tables("tafrig").Rows(1)(7) = LSumJ_khadamate
                dataset1.Tables("tafrig").Rows(1)("code_h_h") = ""
            Else
                dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظیفه خدمات " & NoeShahr & "", LSumJ_khadamate, 0, LSumJ_khadamate, No, "", "")
                No = No + 1

            End If
            ' Row 2 gets a caption and 0 in column 5. If the row already exists, its columns 6 and
            ' 7 keep their values; if it is appended, all its amounts are 0.
            If dataset1.Tables("tafrig").Rows.Count > 2 Then
                dataset1.Tables("tafrig").Rows(2)(4) = "وظیفه عمران " & NoeShahr & ""
                dataset1.Tables("tafrig").Rows(2)(5) = 0
                dataset1.Tables("tafrig").Rows(2)("code_h_h") = ""
            Else
                dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظیفه عمران " & NoeShahr & "", 0, 0, 0, No, "", "")
                No = No + 1

            End If


            ' The report object is created here, before the code_k '3' rows are placed. chap_samat
            ' is raised here and cleared only after rep_set.Seting below.
            Dim rpr As New bodje_p_11b
            chap_samat = True
            Dim Strsql As String = ""
            ' The first half sums mab_bad minus mab_bas per code_m from sanad_kol for code_k '3',
            ' with the same sabt_m, noe and date filters. The UNION adds, with the literal '0' as
            ' amount, each serch_hasab account whose "code_g/code_k/code_m" key appears in no
            ' posted sanad row of the year, whatever its date or noe. UNION drops duplicate rows,
            ' and ORDER BY code_m sorts both halves together.
            Strsql = "SELECT    round(sum (mab_bad-mab_bas)/" & TagsimArgamTafrig.ToString & ",0),code_hm , name_mh ,code_m from sanad_kol where sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) and   date_s<='" & Trim(t11.Text).Replace("'", "''") & "'  GROUP BY code_g, code_k, code_m, salmali, code_a, code_sh, code_b, code_da, code_dy ,code_hm,name_mh HAVING  code_g='" & CodeGHazine & "'  and code_k='3' and      code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "   "
            Strsql = Strsql + "  union select '0' ,code_hm , name_m ,code_m from serch_hasab where code_g='" & CodeGHazine & "'  and code_k='3' and   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  and  (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/'+ cast(code_m as nvarchar(10)) ) not in (select  (cast(code_g as nvarchar(10)) + '/' + cast(code_k as nvarchar(10)) + '/' + cast(code_m as nvarchar(10)) ) from sanad where sabt_m='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "  )  ORDER BY  code_m "
            data1_b = objDbfunctions.FunQry(Strsql, ClsFunction.DataType.DataTable)
            Dim LSumk_omranidaramad As Double = 0
            ' Everything up to the closing balance row depends on this test. With no code_k '3'
            ' result, the code_k '3' total, the grand total, the zero row and the closing row are
            ' all left out.
            If data1_b.Rows.Count > 0 Then
                For k = 0 To data1_b.Rows.Count - 1
                    ' Only results with code_m greater than 0 are placed. The target row is k + 3
                    ' even when earlier results were skipped, so a skipped result leaves its row
                    ' as it was. An existing row gets the caption, the amount in columns 6 and 7
                    ' and code_hm in code_h_h; a missing row is appended instead.
                    If Val(data1_b.Rows(k)(3).ToString) > 0 Then

                        If dataset1.Tables("tafrig").Rows.Count > k + 3 Then
                            dataset1.Tables("tafrig").Rows(k + 3)(4) = Trim(data1_b.Rows(k)(2).ToString)
                            dataset1.Tables("tafrig").Rows(k + 3)(6) = Val(data1_b.Rows(k)(0).ToString)
                            dataset1.Tables("tafrig").Rows(k + 3)(7) = Val(data1_b.Rows(k)(0).ToString)
                            dataset1.Tables("tafrig").Rows(k + 3)("code_h_h") = Trim(data1_b.Rows(k)(1).ToString)


                        Else
                            dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, Trim(data1_b.Rows(k)(2).ToString), 0, Val(data1_b.Rows(k)(0).ToString), Val(data1_b.Rows(k)(0).ToString), No, "", Trim(data1_b.Rows(k)(1).ToString))
                            No = No + 1
                        End If
                        ' LSumk_omranidaramad adds only the placed results, so skipped results do
                        ' not count toward the column 6 total.
                        LSumk_omranidaramad += Val(data1_b.Rows(k)(0).ToString)

                    End If

                Next
                ' After the For loop, k equals the result count, one past the last index. For
                ' example, four results go to rows 3 to 6 and k ends at 4. The summary rows below
                ' then go to rows 8, 9, 10 and 11 when those rows exist, otherwise they are
                ' appended after the last row. Two String.Replace calls shorten words in NoeShahr
                ' for this caption.
                If dataset1.Tables("tafrig").Rows.Count > k + 1 + 3 Then
                    dataset1.Tables("tafrig").Rows(k + 1 + 3)(4) = "جمع وظیفه عمرانی " & NoeShahr.Replace("روستایی", "روستا").Replace("شهری", "شهر") & ""
                    dataset1.Tables("tafrig").Rows(k + 1 + 3)(6) = LSumk_omranidaramad
                    dataset1.Tables("tafrig").Rows(k + 1 + 3)(7) = LSumk_omranidaramad
                    dataset1.Tables("tafrig").Rows(k + 1 + 3)("code_h_h") = ""
                Else
                    dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع وظیفه عمرانی " & NoeShahr.Replace("روستایی", "روستا").Replace("شهری", "شهر") & "", 0, LSumk_omranidaramad, LSumk_omranidaramad, No, "", "")
                    No = No + 1
                End If

                ' In the grand total row, column 5 holds the code_k '1' and '2' sums together,
                ' column 6 the code_k '3' total, and column 7 all three. For example, 300, 200 and
                ' 400 give 500, 400 and 900.
                If dataset1.Tables("tafrig").Rows.Count > k + 1 + 4 Then
                    dataset1.Tables("tafrig").Rows(k + 1 + 4)(4) = "جمع کل هزینه های " & NameShahr & ""
                    dataset1.Tables("tafrig").Rows(k + 1 + 4)(5) = LSumJ_khadamate + LSumJ_daramad
                    dataset1.Tables("tafrig").Rows(k + 1 + 4)(6) = LSumk_omranidaramad
                    dataset1.Tables("tafrig").Rows(k + 1 + 4)(7) = LSumJ_khadamate + LSumJ_daramad + LSumk_omranidaramad
                    dataset1.Tables("tafrig").Rows(k + 1 + 4)("code_h_h") = ""
                Else
                    dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع کل هزینه های " & NameShahr & "", LSumJ_khadamate + LSumJ_daramad, LSumk_omranidaramad, LSumJ_khadamate + LSumJ_daramad + LSumk_omranidaramad, No, "", "")
                    No = No + 1
                End If
                ' A fixed caption with 0 in column 5. On an existing row, column 10 is set to an
                ' empty string.
                If dataset1.Tables("tafrig").Rows.Count > k + 1 + 5 Then
                    dataset1.Tables("tafrig").Rows(k + 1 + 5)(4) = "هزینه از محل سایر اعتبارات"
                    dataset1.Tables("tafrig").Rows(k + 1 + 5)(5) = 0
                    dataset1.Tables("tafrig").Rows(k + 1 + 5)(10) = ""
                Else
                    dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "هزینه از محل سایر اعتبارات", 0, 0, 0, No, "", "")
                    No = No + 1
                End If
                ' In the closing row, column 7 is sum1_j minus the three sanad-based sums. For
                ' example, sum1_j = 1000 with sums of 300, 200 and 400 gives 100. A negative
                ' result is written as it is.
                If dataset1.Tables("tafrig").Rows.Count > k + 1 + 6 Then
                    dataset1.Tables("tafrig").Rows(k + 1 + 6)(4) = "موجودی آخر دوره"
                    dataset1.Tables("tafrig").Rows(k + 1 + 6)(5) = 0
                    dataset1.Tables("tafrig").Rows(k + 1 + 6)(6) = 0
                    dataset1.Tables("tafrig").Rows(k + 1 + 6)(7) = sum1_j - (LSumJ_khadamate + LSumJ_daramad + LSumk_omranidaramad)
                    dataset1.Tables("tafrig").Rows(k + 1 + 6)("code_h_h") = ""
                Else
                    dataset1.Tables("tafrig").Rows.Add("", 0, 0, 0, "موجودی آخر دوره", 0, 0, sum1_j - (LSumJ_khadamate + LSumJ_daramad + LSumk_omranidaramad), No, "", "")
                    No = No + 1
                End If


            End If

            ' The whole amar dataset is bound, not only the tafrig table. rep_set.Seting is then
            ' called while chap_samat is still True.
            rpr.SetDataSource(dataset1)
            rep_set.Seting(rpr)

            chap_samat = False

            ' tatarikh is a caption plus a date from the budje_date row read during validation:
            ' date_mosavab for c11 index 0 and date_motamem for any other index. It is empty only
            ' when no row was found, which can happen only for a c11 index that skipped the row
            ' check.
            If dt_mata.Rows.Count > 0 Then
                If c11.SelectedIndex = 0 Then
                    rpr.SetParameterValue("tatarikh", "بودجه مصوب مورخه : " & Trim(dt_mata.Rows(0)("date_mosavab").ToString))
                Else
                    rpr.SetParameterValue("tatarikh", "اصلاح و متمم مصوب بودجه : " & Trim(dt_mata.Rows(0)("date_motamem").ToString))
                End If
            Else
                rpr.SetParameterValue("tatarikh", "")

            End If

            ' sum_k_daramad and jame_kol both receive sum1_j, and SumJd and SumOd get sum1_k and
            ' sum1_o. sum_j gets the code_k '1' plus '2' sums and sum_o gets the code_k '3' total.
            ' These are the same values written into the grand total row.
            rpr.SetParameterValue("sum_k_daramad", sum1_j)

            rpr.SetParameterValue("SumJd", sum1_k)
            rpr.SetParameterValue("SumOd", sum1_o)
            rpr.SetParameterValue("sum_j", LSumJ_daramad + LSumJ_khadamate)
            rpr.SetParameterValue("sum_o", LSumk_omranidaramad)
            rpr.SetParameterValue("jame_kol", sum1_j)
            rpr.SetParameterValue("tarikh_gozaresh", set_data.date_roze)
            rpr.SetParameterValue("ArgaBe", ArgaBeTafrig)

            ' In the other blocks c11 index 4 gives noe 0. Here index 2 gives noe 0, and every
            ' other c11 index gives 1.
            If c11.SelectedIndex = 2 Then
                rpr.SetParameterValue("noe", 0)
            Else
                rpr.SetParameterValue("noe", 1)

            End If
            ' Uses the same preview-or-print choice as the stored-procedure reports. Any-case "n"
            ' previews. Otherwise the user is asked, and Yes prints one collated copy of pages 1
            ' to 1000, while No disposes the report and leaves.
            If noe_print = "n" Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpr
                Form_gozaresh.ShowDialog()
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق چاپ شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then rpr.Dispose() : Exit Sub
                rpr.PrintToPrinter(1, True, 1, 1000)

            End If
            rpr.Dispose()
        End If
    End Sub


End Class
