' Builds one budget report for the date typed in t11 and either shows it in the modal
' Form_gozaresh viewer or prints it after a yes/no prompt, depending on noe_print. The date is
' checked first, and the fiscal-year row supplies sal. The selections in c11 and c21 then pick the
' Crystal Reports class, and the index tests are mutually exclusive, so at most one report is
' produced per call. For c21 indexes 0 and 1 the report gets its data through parameters such as
' @date, @sal and @Id, and c31 adds a record filter for index 1. For c21 index 2 the method fills
' the tafrig table of an amar dataset row by row from a stored procedure and several ledger
' queries, then binds that dataset to the report. Every path sets chap_samat to True before
' calling seting and clears it afterwards.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports SelbeTo.ClsFunction

Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing. It reads form controls and shared fields, so each
    ''' run ends with a report shown, a report printed, or nothing produced when the date check
    ''' fails or the user declines printing.
    ''' </summary>
    Private Sub print_asli2()
        ' IsDate is tested on the converted text, so an entry that the converter cannot turn into
        ' a valid date stops here. The user sees an error, focus returns to t11, and no query
        ' runs.
        If IsDate(shamsi_to_miliadi.tabdil(t11.Text)) = False Then
            ShowMessage(1, "لطفا تاريخ را صحيح وارد نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t11.Focus()
        Else
            Dim dt_k As New DataTable
            Dim dtb As New DataTable
            Dim dt As New DataTable
            ' sal keeps only the first four characters of the fiscal year's shoro value, read as a
            ' number. With no matching row, sal keeps whatever value it already had. The later
            ' ledger queries compare salmali with this sal in several places and with id_salmali
            ' in others.
            dt_k = objDbfunctions.FunQry(" select shoro from sal_mali where code=" & Val(id_salmali) & " ", DataType.DataTable)
            If dt_k.Rows.Count > 0 Then sal = Val(Mid(dt_k.Rows(0)(0).ToString, 1, 4))
            ' c11 index 4 uses the same bodje_p_9 layout as index 0 and differs only by sending
            ' noe 0 instead of 1.
            If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And c21.SelectedIndex = 0 Then
                Dim report As New bodje_p_9
                ' chap_samat is True only while seting runs on the new report and is cleared right
                ' after, so the flag does not stay raised while parameters are set.
                chap_samat = True
                seting(report)
                chap_samat = False

                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                ' The @-prefixed parameters get the trimmed date text as typed, not the value
                ' produced by the converter in the check above.
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                If c11.SelectedIndex <> 4 Then
                    report.SetParameterValue("noe", 1)
                Else
                    report.SetParameterValue("noe", 0)
                End If
                ' The SetChapDehSp value goes to @Id on every report in this method and also to
                ' the tafrig_bodje_11 call further down.
                report.SetParameterValue("@Id", SetChapDehSp)
                ' When noe_print is "n" the report opens in the modal viewer. Any other value
                ' prints one collated copy of pages 1 to 1000 after a confirmation.
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    ' Answering No leaves the whole method through Exit Sub, so none of the later
                    ' steps run.
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If

            If c11.SelectedIndex = 1 And c21.SelectedIndex = 0 Then
                Dim report As New bodje_ms_9
                chap_samat = True
                seting(report)
                chap_samat = False
                ' Any exception from setting noe is ignored, so the remaining parameters are still
                ' set and the report is still output.
                Try
                    report.SetParameterValue("noe", 1)
                Catch ex As Exception
                End Try

                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If


            If c11.SelectedIndex = 2 And c21.SelectedIndex = 0 Then
                Dim report As New bodje_mt_p_9
                chap_samat = True
                seting(report)
                chap_samat = False
                Try
                    report.SetParameterValue("noe", 1)
                Catch ex As Exception

                End Try
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If

            ' In this block chap_samat stays True until after noe is set, one step later than in
            ' the other blocks.
            If c11.SelectedIndex = 3 And c21.SelectedIndex = 0 Then
                Dim report As New bodje_mt_9
                chap_samat = True
                seting(report)
                Try
                    report.SetParameterValue("noe", 1)
                Catch ex As Exception

                End Try

                chap_samat = False
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If
            ' tadadDey is "0" when exactly one dehyari row has SabtDy '1', and "1" otherwise,
            ' including when there are zero rows. It is sent as TadadDeh to each c21 index 1
            ' report. The query runs on every call that passes the date check, whatever the
            ' selections.
            Dim tadadDey As String = ""
            dt_k = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyari where SabtDy='1' ", DataType.DataTable)
            If dt_k.Rows.Count = 1 Then
                tadadDey = "0"
            Else
                tadadDey = "1"
            End If
            ' Only this bodje_p_10 block also requires code_t2 to be greater than 0 in each record
            ' filter.
            If (c11.SelectedIndex = 0 Or c11.SelectedIndex = 4) And c21.SelectedIndex = 1 Then
                Dim report As New bodje_p_10
                chap_samat = True
                seting(report)
                chap_samat = False
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("TadadDeh", tadadDey)
                ' c31 picks the code_k filter. Indexes 0, 1 and 2 keep code_k 1, 2 and 3, and
                ' index 3 keeps every code_k except 3. Any other index leaves the report's own
                ' selection formula unchanged.
                If c31.SelectedIndex = 0 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 1 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 2 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c31.SelectedIndex = 3 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 and {tafrig_bodje_10;1.code_t2}>0 "
                End If
                If c11.SelectedIndex <> 4 Then
                    report.SetParameterValue("noe", 1)
                Else
                    report.SetParameterValue("noe", 0)
                End If
                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()

            End If

            ' Uses the same c31 filters as bodje_p_10 but without the code_t2 condition. noe is
            ' always 1 here, and any error while setting it is ignored.
            If c11.SelectedIndex = 1 And c21.SelectedIndex = 1 Then
                Dim report As New bodje_ms_10
                chap_samat = True
                seting(report)
                chap_samat = False
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("TadadDeh", tadadDey)
                If c31.SelectedIndex = 0 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "
                End If
                If c31.SelectedIndex = 3 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    report.SetParameterValue("noe", 1)
                Catch ex As Exception

                End Try


                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If

            ' Same setup as the bodje_ms_10 block; only the report class differs.
            If c11.SelectedIndex = 2 And c21.SelectedIndex = 1 Then
                Dim report As New bodje_mt_p_10
                chap_samat = True
                seting(report)
                chap_samat = False
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("TadadDeh", tadadDey)
                If c31.SelectedIndex = 0 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "
                End If
                If c31.SelectedIndex = 3 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    report.SetParameterValue("noe", 1)
                Catch ex As Exception

                End Try
                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If

            ' Same setup as the bodje_ms_10 block, again with only the report class changed.
            If c11.SelectedIndex = 3 And c21.SelectedIndex = 1 Then
                Dim report As New bodje_mt_10
                chap_samat = True
                seting(report)
                chap_samat = False
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                report.SetParameterValue("tatarikh", Trim(t11.Text))
                report.SetParameterValue("@date", Trim(t11.Text))
                report.SetParameterValue("@sal", Trim(id_salmali))
                report.SetParameterValue("TadadDeh", tadadDey)
                If c31.SelectedIndex = 0 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=1 "
                End If
                If c31.SelectedIndex = 1 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=2 "
                End If
                If c31.SelectedIndex = 2 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}=3 "
                End If
                If c31.SelectedIndex = 3 Then
                    report.RecordSelectionFormula = "{tafrig_bodje_10;1.code_k}<>3 "
                End If
                Try
                    report.SetParameterValue("noe", 1)
                Catch ex As Exception

                End Try
                report.SetParameterValue("@Id", SetChapDehSp)
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If
            ' c21 index 2 builds its data in code. Each row of amar_g's tafrig table holds an
            ' income line in columns 0 to 3 and an expense line in columns 4 to 7 side by side,
            ' with the order number radif in column 8. Expense lines are written into rows that
            ' income lines already created, or appended as new rows when there are not enough.
            If c21.SelectedIndex = 2 Then
                Try
                    dtb.Rows.Clear()
                Catch ex As Exception

                End Try
                Dim radif As Integer = 1
                Dim ast_p As Double = 0
                Dim ast_j As Double = 0
                Dim ast_o As Double = 0
                ' Each Rows.Add below passes 11 values by position, in the column order described
                ' above.
                Dim amar_g As New amar
                Try
                    amar_g.Tables("tafrig").Rows.Clear()
                Catch ex As Exception

                End Try

                ' The stored procedure runs on the shared connection con with a very large
                ' timeout. Here @sal is the numeric id_salmali, not sal.
                Dim da As New SqlClient.SqlDataAdapter
                da.SelectCommand = New SqlClient.SqlCommand
                da.SelectCommand.Connection = con
                da.SelectCommand.CommandTimeout = 1000000000
                da.SelectCommand.CommandType = CommandType.StoredProcedure
                da.SelectCommand.CommandText = "tafrig_bodje_11 "
                da.SelectCommand.Parameters.AddWithValue("@sal", Val(id_salmali))
                da.SelectCommand.Parameters.AddWithValue("@date", Trim(t11.Text))
                da.SelectCommand.Parameters.AddWithValue("@Id", SetChapDehSp)

                ' A failed Fill is swallowed and leaves dtb with no rows. In that case no income
                ' lines or income totals are added, but the expense part below still runs.
                Try
                    da.Fill(dtb)
                Catch ex As Exception
                End Try
                Dim h As Integer = 0
                ' sum_ghourat starts at zero and adds field 1 of every returned row, whatever the
                ' c11 index. It becomes total income for the closing balance and for the
                ' sum_k_daramad and jame_kol parameters.
                Dim sum_ghourat As Decimal
                If dtb.Rows.Count > 0 Then
                    For h = 0 To dtb.Rows.Count - 1
                        ' The income columns depend on the report type. Indexes 0 and 2 take
                        ' fields 1, 2 and 3, and index 1 takes fields 1, 5 and 6. For any other
                        ' index no row is added, yet radif and sum_ghourat still advance.
                        If c11.SelectedIndex = 0 Or c11.SelectedIndex = 2 Then
                            amar_g.Tables("tafrig").Rows.Add(Trim(dtb.Rows(h)(0).ToString), Val(dtb.Rows(h)(1).ToString), Val(dtb.Rows(h)(2).ToString), Val(dtb.Rows(h)(3).ToString), "", 0, 0, 0, radif, Trim(dtb.Rows(h)(4).ToString), "")
                            ast_p += Val(dtb.Rows(h)(1).ToString)
                            ast_j += Val(dtb.Rows(h)(2).ToString)
                            ast_o += Val(dtb.Rows(h)(3).ToString)
                        End If
                        If c11.SelectedIndex = 1 Then
                            amar_g.Tables("tafrig").Rows.Add(Trim(dtb.Rows(h)(0).ToString), Val(dtb.Rows(h)(1).ToString), Val(dtb.Rows(h)(5).ToString), Val(dtb.Rows(h)(6).ToString), "", 0, 0, 0, radif, Trim(dtb.Rows(h)(4).ToString), "")
                            ast_p += Val(dtb.Rows(h)(1).ToString)
                            ast_j += Val(dtb.Rows(h)(5).ToString)
                            ast_o += Val(dtb.Rows(h)(6).ToString)
                        End If
                        radif += 1
                        sum_ghourat += Val(dtb.Rows(h)(1).ToString)
                    Next
                    ' These are the closing income rows: the total and a zero row for credit from
                    ' other institutions. Both take the next order numbers from radif.
                    amar_g.Tables("tafrig").Rows.Add("جمع درآمدهاي عمومي دهياري", ast_p, ast_j, ast_o, "", 0, 0, 0, radif, "", "")
                    radif += 1
                    amar_g.Tables("tafrig").Rows.Add("اعتبار دريافتي از ساير موسسات", 0, 0, 0, "", 0, 0, 0, radif, "", "")
                    radif += 1

                End If
                ' tadadDe is the net debit (mab_bad minus mab_bas) of code_g 7, code_k 1 postings.
                ' Only documents with sabt_m '1', with noe other than 1 or 2 or null, and with
                ' date_s up to the typed date are counted, and only for villages that pass
                ' SetSelectDeh on dehyariShow. Single quotes in the date text are doubled before
                ' it goes into the SQL.
                Dim tadadDe As Double = 0
                dtb = objDbfunctions.FunQry("select sum (mab_bad-mab_bas) from sanad2 " _
            & " where code_s in (select code_s FROM sanad1 " _
            & " where  sanad2.code_a=code_a and code_sh=sanad2.code_sh and code_b=sanad2.code_b and code_da=sanad2.code_da and sanad2.code_dy=code_dy and " _
            & "  sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) AND  salmali ='" & sal & "' and   date_s<='" & Replace(Trim(t11.Text), "'", "''") & "') and code_dy in (select code_dy from dehyariShow   where   sanad2.code_dy=code_dy " & SetSelectDeh("dehyariShow") & ")" _
      & " and code_g='7' and code_k='1'  and  salmali=" & Val(id_salmali) & "   ", DataType.DataTable)


                If dtb.Rows.Count > 0 Then
                    ' The sum is divided by 1000 and rounded with Math.Round's default to-even
                    ' rule. For example, 1,234,500 gives 1234.5 and then 1234, while 1,235,500
                    ' gives 1236. A NULL sum turns into an empty string, which Val reads as 0.
                    tadadDe = Math.Round(Val(dtb.Rows(0)(0).ToString) / 1000)
                End If
                ' The code_k 1 expense line is placed beside the first income line when one
                ' exists. Otherwise a new row with empty income is appended. Its amount goes into
                ' both column 5 and column 7.
                If amar_g.Tables("tafrig").Rows.Count > 0 Then
                    amar_g.Tables("tafrig").Rows(0)(4) = "وظيفه خدمات اداري"
                    amar_g.Tables("tafrig").Rows(0)(5) = tadadDe
                    amar_g.Tables("tafrig").Rows(0)(7) = tadadDe
                    amar_g.Tables("tafrig").Rows(0)("code_h_h") = ""
                Else
                    amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات اداري", tadadDe, 0, tadadDe, radif, "", "")
                    radif += 1
                End If
                ' tadadDe1 repeats the same query for code_k 2 and is placed in row 1 the same
                ' way.
                Dim tadadDe1 As Double = 0
                dtb = objDbfunctions.FunQry("select sum (mab_bad-mab_bas) from sanad2 " _
  & " where code_s in (select code_s FROM sanad1 " _
  & " where  sanad2.code_a=code_a and code_sh=sanad2.code_sh and code_b=sanad2.code_b and code_da=sanad2.code_da and sanad2.code_dy=code_dy and " _
  & "  sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) AND salmali ='" & sal & "' and   date_s<='" & Replace(Trim(t11.Text), "'", "''") & "') and code_dy in (select code_dy from dehyariShow   where   sanad2.code_dy=code_dy " & SetSelectDeh("dehyariShow") & ")" _
& " and code_g='7' and code_k='2'  and  salmali=" & Val(id_salmali) & "   ", DataType.DataTable)
                If dtb.Rows.Count > 0 Then
                    tadadDe1 = Math.Round(Val(dtb.Rows(0)(0).ToString) / 1000)
                End If
                If amar_g.Tables("tafrig").Rows.Count > 1 Then
                    amar_g.Tables("tafrig").Rows(1)(4) = "وظيفه خدمات روستائي"
                    amar_g.Tables("tafrig").Rows(1)(5) = tadadDe1
                    amar_g.Tables("tafrig").Rows(1)(7) = tadadDe1
                    amar_g.Tables("tafrig").Rows(1)("code_h_h") = ""
                Else
                    amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه خدمات روستائي", tadadDe1, 0, tadadDe1, radif, "", "")
                    radif += 1
                End If
                ' Row 2 carries only the heading for the code_k 3 group with a zero amount. The
                ' individual accounts start at row 3.
                If amar_g.Tables("tafrig").Rows.Count > 2 Then
                    amar_g.Tables("tafrig").Rows(2)(4) = "وظيفه عمران روستائي"
                    amar_g.Tables("tafrig").Rows(2)(5) = 0
                    amar_g.Tables("tafrig").Rows(2)("code_h_h") = ""
                Else
                    amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "وظيفه عمران روستائي", 0, 0, 0, radif, "", "")
                    radif += 1
                End If
                ' From here chap_samat stays True until after seting, which runs only after
                ' SetDataSource.
                Dim report As New bodje_p_11
                chap_samat = True
                Dim ser_k = ""
                ' ser_k returns one row per moein account under code_g 7 and code_k 3 with
                ' postings up to the date. Field 0 is the net debit, field 1 is code_hm, field 2
                ' is the name and field 3 is code_m. The UNION adds accounts from
                ' serch_hasabHazineOmrani that have no matching SanadHazineOmrani postings, with
                ' '0' as their amount. The combined list is ordered by code_m.
                ser_k = "SELECT    SUM(sanad2.mab_bad - sanad2.mab_bas)  AS Expr1, Coding_moein.code_hm, Coding_moein.name_m AS name_mh, sanad2.code_m FROM      sanad2 " _
                & "INNER JOIN   Coding_moein ON sanad2.salmali = Coding_moein.Salmali AND sanad2.code_a = Coding_moein.codeA AND sanad2.code_sh = Coding_moein.CodeSh AND " _
                & "   sanad2.code_b = Coding_moein.codeB AND sanad2.code_da = Coding_moein.codeDa AND sanad2.code_dy = Coding_moein.codeDy AND sanad2.code_g = Coding_moein.codeG AND  sanad2.code_k = Coding_moein.codeK And sanad2.code_m = Coding_moein.codeM " _
                & " WHERE  sanad2.salmali ='" & sal & "'" _
                & " and      sanad2.code_g='7' and sanad2.code_k='3' " _
                & " and  code_s in (select code_s FROM sanad1  where  sanad1.salmali ='" & sal & "' and   sanad2.code_a=code_a and code_sh=sanad2.code_sh and code_b=sanad2.code_b and code_da=sanad2.code_da and sanad2.code_dy=code_dy and   sabt_m='1' and ((noe<>'1' and noe<>'2') or noe is null) and   date_s<='" & Replace(Trim(t11.Text), "'", "''") & "')" _
                & "    and sanad2.code_dy in (select code_dy from dehyariShow   where    sanad2.code_dy=code_dy " & SetSelectDeh("dehyariShow") & " )  " _
                & "GROUP BY sanad2.code_g, sanad2.code_k, sanad2.code_m, sanad2.salmali, Coding_moein.code_hm, Coding_moein.name_m        "
                ser_k = ser_k & " union select DISTINCT  '0' ,code_hm , name_m ,code_m from serch_hasabHazineOmrani where  code_hm  not in (select  code_hm from SanadHazineOmrani as   sanad2 where  " _
                             & "  serch_hasabHazineOmrani.code_g=code_g and serch_hasabHazineOmrani.code_m=code_m and serch_hasabHazineOmrani.code_k=code_k     " _
                             & " and sanad2.code_dy in (select code_dy from dehyariShow   where    sanad2.code_dy=code_dy " & SetSelectDeh("dehyariShow") & " )  " _
                             & " and   sanad2.salmali ='" & sal & "' and      sanad2.code_g='7' and sanad2.code_k='3' " _
                           & " and  sanad2.code_s in (select code_s FROM sanad1  where  sanad2.code_a=code_a and code_sh=sanad2.code_sh and code_b=sanad2.code_b and code_da=sanad2.code_da and sanad2.code_dy=code_dy  and sanad1.salmali ='" & sal & "'    and   date_s<='" & Replace(Trim(t11.Text), "'", "''") & "')     )"
                ser_k = ser_k & "  ORDER BY  code_m "
                dtb = objDbfunctions.FunQry(ser_k, DataType.DataTable)
                Dim sum_mojodi_aval_tafrig_p As Double = 0
                ' The account lines and all the total lines after them are written only when ser_k
                ' returned rows. With none, the table ends after the three code_k lines.
                If dtb.Rows.Count > 0 Then
                    For h = 0 To dtb.Rows.Count - 1
                        ' Rows whose code_m is not above 0 are skipped. The slot h+3 stays tied to
                        ' h, so a skipped row leaves that slot's expense columns as they were.
                        If Val(dtb.Rows(h)(3).ToString) > 0 Then
                            If amar_g.Tables("tafrig").Rows.Count > h + 3 Then
                                amar_g.Tables("tafrig").Rows(h + 3)(4) = Trim(dtb.Rows(h)(2).ToString)
                                ' The string amount is converted implicitly for the division and
                                ' then rounded as above. The same rounded value goes into column 6
                                ' and column 7 and is added to sum_mojodi_aval_tafrig_p.
                                amar_g.Tables("tafrig").Rows(h + 3)(6) = Math.Round(dtb.Rows(h)(0).ToString / 1000)
                                amar_g.Tables("tafrig").Rows(h + 3)(7) = Math.Round(dtb.Rows(h)(0).ToString / 1000)
                                amar_g.Tables("tafrig").Rows(h + 3)("code_h_h") = Trim(dtb.Rows(h)(1).ToString)
                            Else
                                ' An appended account row has empty income and a zero in column 5,
                                ' and carries the account's code_hm as its last value.
                                amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, Trim(dtb.Rows(h)(2).ToString), 0, Val(Math.Round(dtb.Rows(h)(0).ToString / 1000)), Val(Math.Round(dtb.Rows(h)(0).ToString / 1000)), radif, "", Trim(dtb.Rows(h)(1).ToString))
                                radif += 1
                            End If
                            sum_mojodi_aval_tafrig_p += Val(Math.Round(dtb.Rows(h)(0).ToString / 1000))
                        End If
                    Next
                    h -= 1
                    ' After the For loop h is set back to the last detail index, so with 5 rows the
                    ' details use slots 3 to 7 and this total goes to slot 8. A row is overwritten only when
                    ' that many rows already exist; otherwise it is appended with the next order
                    ' number.
                    If amar_g.Tables("tafrig").Rows.Count > h + 1 + 3 Then
                        amar_g.Tables("tafrig").Rows(h + 1 + 3)(4) = "جمع وظيفه عمراني روستا"
                        amar_g.Tables("tafrig").Rows(h + 1 + 3)(6) = sum_mojodi_aval_tafrig_p
                        amar_g.Tables("tafrig").Rows(h + 1 + 3)(7) = sum_mojodi_aval_tafrig_p
                        amar_g.Tables("tafrig").Rows(h + 1 + 3)("code_h_h") = ""
                    Else
                        amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع وظيفه عمراني روستا", 0, sum_mojodi_aval_tafrig_p, sum_mojodi_aval_tafrig_p, radif, "", "")
                        radif += 1
                    End If
                    ' The grand total line puts the code_k 1 and 2 amounts in column 5 and the
                    ' code_k 3 account sum in column 6, with column 7 as their total. For example,
                    ' 1200 + 800 in column 5 and 2000 in column 6 give 4000.
                    If amar_g.Tables("tafrig").Rows.Count > h + 1 + 4 Then
                        amar_g.Tables("tafrig").Rows(h + 1 + 4)(4) = "جمع کل هزينه هاي دهياري"
                        amar_g.Tables("tafrig").Rows(h + 1 + 4)(5) = tadadDe1 + tadadDe
                        amar_g.Tables("tafrig").Rows(h + 1 + 4)(6) = sum_mojodi_aval_tafrig_p
                        amar_g.Tables("tafrig").Rows(h + 1 + 4)(7) = tadadDe1 + tadadDe + sum_mojodi_aval_tafrig_p
                        amar_g.Tables("tafrig").Rows(h + 1 + 4)("code_h_h") = ""
                    Else
                        amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "جمع کل هزينه هاي دهياري", tadadDe1 + tadadDe, sum_mojodi_aval_tafrig_p, tadadDe1 + tadadDe + sum_mojodi_aval_tafrig_p, radif, "", "")
                        radif += 1
                    End If
                    ' The line for spending from other credits carries only zeros in its amount
                    ' columns.
                    If amar_g.Tables("tafrig").Rows.Count > h + 1 + 5 Then
                        amar_g.Tables("tafrig").Rows(h + 1 + 5)(4) = "هزينه از محل ساير اعتبارات"
                        amar_g.Tables("tafrig").Rows(h + 1 + 5)(5) = 0
                        amar_g.Tables("tafrig").Rows(h + 1 + 5)(10) = ""
                    Else
                        amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "هزينه از محل ساير اعتبارات", 0, 0, 0, radif, "", "")
                        radif += 1
                    End If
                    ' The closing balance is total income minus total expense. With sum_ghourat
                    ' 5000 and expenses of 1200, 800 and 2000, it comes to 1000. A negative result
                    ' is stored as it is.
                    If amar_g.Tables("tafrig").Rows.Count > h + 1 + 6 Then
                        amar_g.Tables("tafrig").Rows(h + 1 + 6)(4) = "موجودي آخر دوره"
                        amar_g.Tables("tafrig").Rows(h + 1 + 6)(5) = 0
                        amar_g.Tables("tafrig").Rows(h + 1 + 6)(6) = 0
                        amar_g.Tables("tafrig").Rows(h + 1 + 6)(7) = sum_ghourat - (tadadDe1 + tadadDe + sum_mojodi_aval_tafrig_p)
                        amar_g.Tables("tafrig").Rows(h + 1 + 6)("code_h_h") = ""
                    Else
                        amar_g.Tables("tafrig").Rows.Add("", 0, 0, 0, "موجودي آخر دوره", 0, 0, sum_ghourat - (tadadDe1 + tadadDe + sum_mojodi_aval_tafrig_p), radif, "", "")
                        radif += 1
                    End If
                End If

                ' amar_g is bound before seting is called, so seting works on a report that
                ' already has its data.
                report.SetDataSource(amar_g)
                seting(report)
                chap_samat = False
                ' The latest approved and supplement dates across the selected villages give the
                ' tatarikh text. c11 index 0 uses date_mosavab and any other index uses
                ' date_motamem. When there is no row, an empty string is sent. On this path
                ' tatarikh is a label rather than the typed date.
                dt = objDbfunctions.FunQry("select max(date_mosavab) as date_mosavab, max(date_motamem) as date_motamem from budje_date where salmali=" & Val(id_salmali) & " and code_dy in (select code_dy from dehyariShow where budje_date.code_dy=code_dy " & SetSelectDeh("dehyariShow") & ") group by salmali", DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    If c11.SelectedIndex = 0 Then
                        report.SetParameterValue("tatarikh", "بودجه مصوب مورخه : " & Trim(dt.Rows(0)("date_mosavab").ToString))
                    Else
                        report.SetParameterValue("tatarikh", "اصلاح و متمم مصوب بودجه : " & Trim(dt.Rows(0)("date_motamem").ToString))
                    End If
                Else
                    report.SetParameterValue("tatarikh", "")
                End If
                ' sum_k_daramad and jame_kol both get total income. sum_j gets the code_k 1 and 2
                ' expenses, and sum_o gets the code_k 3 account total.
                report.SetParameterValue("sum_k_daramad", sum_ghourat)
                report.SetParameterValue("sum_j", tadadDe + tadadDe1)
                report.SetParameterValue("sum_o", sum_mojodi_aval_tafrig_p)
                report.SetParameterValue("jame_kol", sum_ghourat)
                report.SetParameterValue("tarikh_gozaresh", date_roze)
                ' On this path noe is 0 only for c11 index 2, whereas on the c21 index 0 and 1
                ' paths it is index 4 that sends 0.
                If c11.SelectedIndex = 2 Then
                    report.SetParameterValue("noe", 0)
                Else
                    report.SetParameterValue("noe", 1)
                End If

                ' Output follows the same rule as the other paths: preview when noe_print is "n",
                ' otherwise print after confirmation.
                If noe_print = "n" Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = report
                    Form_gozaresh.ShowDialog()
                Else
                    If ShowMessage(1, "آيا مي خواهيد فرم فوق چاپ شود؟", "پيغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
                    report.PrintToPrinter(1, True, 1, 1000)
                End If
                report.Close()
                report.Dispose()
            End If

        End If
    End Sub

End Class
