' Picks one of many Crystal Reports ledger layouts from which ledger form is visible and which
' entries its combo boxes show, then exports, prints or previews it. print first reads the
' AmzakonandeDafater setting from samat and calls db_show, then runs a series of independent If
' blocks rather than an If/ElseIf chain. Each matching block runs filter_chap or filter_chap_r,
' binds the shared table to a new report, sets named parameters from form text boxes, shared name
' and sum fields and extra lookup queries, and hands the report to Form_gozaresh's viewer. Export
' through ex to the path in ss is tested before printing through M, and either one ends the
' method, but only when table has rows. Otherwise later blocks may still match and replace the
' viewer's source, and the last step opens Form_gozaresh modally unless M is True; Option Compare
' Text makes every string = test here case-insensitive.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class Form_Show_Dafater
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' M asks for a printout and ex for an Excel record export to the file path in ss. Every block
    ''' tests ex before M, so when both are True the file is written and nothing is printed. Both
    ''' are honoured only when table has rows. With an empty table neither happens, control falls
    ''' through to the later blocks, and the dialog at the end opens only if M is False, so M True
    ''' with no rows ends silently.
    ''' </summary>
    Public Sub print(ByVal M As Boolean, ByVal ex As Boolean, ByVal ss As String)

        Dim dt_m As New DataTable
        ' The query returns every samat row, but only the first row's first column is read. It
        ' becomes the AmzakonandeDafater parameter of whichever report is built, and False is
        ' passed in its place when samat has no rows. It is read once here, before any branch, so
        ' all blocks share the same value.
        dt_m = objDbfunctions.FunQry("select AmzakonandeDafater from samat ", ClsFunction.DataType.DataTable)

        ' db_show runs once on every call, before any branch is chosen and before any filter call.
        ' The Vabaste branch with a non-zero g1 calls it again just before its own filter_chap.
        Call db_show()
        ' VB's And evaluates every operand even when an earlier one is False, so
        ' ComboBox3.Items(1) is read even when Form_Daftare_Kol11 is hidden, and that combo must
        ' hold at least two entries on every call. Unlike most later tests, the left side is not
        ' trimmed here, so the typed text must equal the trimmed item apart from letter case.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(1)) Then

            ' The row-order layouts on every form call filter_chap_r, while most summed-document
            ' layouts call filter_chap. table is read only after this call returns.
            filter_chap_r()
            ' RPTkol_motabegrdif is the only layout that gets extra columns written into table
            ' before binding. The other Kol layouts bind table as the filter call leaves it.
            Dim report_m As New RPTkol_motabegrdif

            ' DataTable.Columns.Add throws a DuplicateNameException when a column of that name
            ' already exists, for example when table still carries bada and basa from an earlier
            ' call. The empty Catch lets the method go on with the existing columns instead of
            ' failing. It also hides any other error these two adds might raise.
            Try
                table.Columns.Add("bada", GetType(Double))
                table.Columns.Add("basa", GetType(Double))
            Catch ex3 As Exception

            End Try

            If table.Rows.Count > 0 Then
                ' With zero rows the loop is skipped, and the report is still bound to the empty
                ' table below. In that case neither export nor print can run, because both need a
                ' row count above zero.
                Dim radif As Integer
                For radif = 0 To table.Rows.Count - 1
                    ' Every row gets the same two totals. For example, three rows with sum_m_bad
                    ' 500 and sum_m_bas 200 end with 500 in bada and 200 in basa on all three
                    ' rows. The same totals also reach the report as bad_m and bas_m.
                    table.Rows(radif).Item("bada") = sum_m_bad
                    table.Rows(radif).Item("basa") = sum_m_bas

                    ' code_h_m and name_h_m are not added here the way bada and basa are, so table
                    ' must already contain those columns or the assignment throws. They are filled
                    ' from TextBox5 and TextBox6, the same boxes that feed code_hesab and
                    ' name_hesab below. Here they are stored untrimmed, while the parameters are
                    ' trimmed.
                    table.Rows(radif).Item("code_h_m") = CType(Form_Daftare_Kol11.TextBox5, TextBox).Text
                    table.Rows(radif).Item("name_h_m") = CType(Form_Daftare_Kol11.TextBox6, TextBox).Text
                Next radif
            End If
            report_m.SetDataSource(table)
            ' chap_samat is True only for the length of the rep_set.seting call. Code that reads
            ' it during that call sees True, and everything that runs afterwards sees False again.
            ' Every block repeats this same True, seting, False sequence around its own report.
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            ' Checking the row count first keeps dt_m.Rows(0) from being read on an empty samat
            ' table.
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If

            ' moshakhasat joins the four shared names with Environment.NewLine into one multi-line
            ' header. For example, names A, B, C and D arrive as four lines in that order. An
            ' empty name still leaves its own blank line, so the header always has four lines.
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            ' bad_m and bas_m take the same shared totals that were copied into every row's bada
            ' and basa above.
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            ' The date bounds are passed as trimmed text, not parsed. The report therefore gets
            ' TextBox3 and TextBox4 exactly as typed, without outer spaces, and nothing here
            ' checks that they are valid dates or in order.
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))

            If datefilter = True Then
            Else
            End If

            ' In this block the viewer receives the report before the export test. An exported run
            ' therefore still leaves this report as Form_gozaresh's source, although the method
            ' exits before the dialog.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            ' Export runs first and ends the method, so ex True with M True writes the file and
            ' never reaches the print call.
            If ex = True And table.Rows.Count > 0 Then

                ' ExportFormatType.ExcelRecord writes a record-style Excel file to the path held
                ' in ss. The Exit Sub after it skips all later blocks and the closing dialog.
                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            If M = True And table.Rows.Count > 0 Then
                ' Only this layout forces A4 paper and asks for uncollated output. The arguments
                ' request one copy of pages 1 through 1000.
                report_m.PrintOptions.PaperSize = PaperSize.PaperA4
                ' Pages past 1000 would not be printed, because the page range ends at 1000. The
                ' other layouts use the same range but pass True for collation.
                report_m.PrintToPrinter(1, False, 1, 1000)
                Exit Sub
            End If

        End If


        ' Summed Kol layouts all share ComboBox3 item 0 and are told apart by ComboBox5. Items 0
        ' to 6 select _24a, _25, _26, _27, _28, _29 and _30, in that order. Both texts are trimmed
        ' in this test, so stray outer spaces on either side still match.
        If Form_Daftare_Kol11.Visible And Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(0)) Then
            ' The summed layouts call filter_chap and bind table unchanged, with no bada or basa
            ' columns written.
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_24a
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            ' Same samat rule as the first block: its first value when a row exists, False when
            ' samat is empty.
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            If datefilter = True Then
            Else
            End If

            ' As in the first Kol block, the viewer is assigned before the export test.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If


            ' No PaperSize is set on this path, unlike the row-order Kol layout.
            If M = True And table.Rows.Count > 0 Then

                ' The second argument True requests collated copies. Only one copy is asked for,
                ' pages 1 to 1000.
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If

        End If
        ' ComboBox3 item 2 picks RPTkol_jamsanadf_24Mahane without looking at ComboBox5, so
        ' ComboBox5's selection has no effect on this path. Items(2) is read on every call, for
        ' the same And reason as above, so ComboBox3 needs at least three entries.
        If Form_Daftare_Kol11.Visible And Trim(Form_Daftare_Kol11.ComboBox3.Text) = Trim(Form_Daftare_Kol11.ComboBox3.Items(2)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_24Mahane
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            ' The parameters are the same set the other Kol layouts receive, only in a different
            ' order. Crystal Reports binds them by name, so the order of these calls does not
            ' change the output.
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            If datefilter = True Then
            Else
            End If
            ' Here export is tested before the viewer assignment. An exported run therefore
            ' returns without ever setting this report as Form_gozaresh's source.
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            ' The viewer receives this report only when no export took place.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If
        ' This test compares ComboBox3.Text untrimmed but trims ComboBox5.Text. ComboBox5 item 1
        ' selects RPTkol_jamsanadf_25.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(1)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_25
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))

            If datefilter = True Then
            Else
            End If

            ' The viewer is assigned before the export check, matching _24a rather than _24Mahane.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If
        ' ComboBox5 item 2 selects RPTkol_jamsanadf_26. Its filtering and parameters match _25.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(2)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_26
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))

            If datefilter = True Then
            Else
            End If

            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If
        ' ComboBox5 item 3 selects RPTkol_jamsanadf_27.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Trim(Form_Daftare_Kol11.ComboBox5.Text) = Trim(Form_Daftare_Kol11.ComboBox5.Items(3)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_27
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))

            If datefilter = True Then
            Else
            End If

            ' From _27 onward, the export check comes before the viewer assignment, as in the
            ' _24Mahane block.
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If

        ' ComboBox5 item 4 selects RPTkol_jamsanadf_28. Neither combo text is trimmed here, so
        ' outer spaces in the displayed text prevent the match even though the items themselves
        ' are trimmed.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Form_Daftare_Kol11.ComboBox5.Text = Trim(Form_Daftare_Kol11.ComboBox5.Items(4)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_28
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))

            If datefilter = True Then
            Else
            End If

            ' An exported _28 report is never placed in the viewer.
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m


            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If

        ' ComboBox5 item 5 selects RPTkol_jamsanadf_29. Both texts are compared untrimmed, as in
        ' _28.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Form_Daftare_Kol11.ComboBox5.Text = Trim(Form_Daftare_Kol11.ComboBox5.Items(5)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_29
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))

            If datefilter = True Then
            Else
            End If

            ' Export is tested before the viewer assignment here too.
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If
        ' ComboBox5 item 6 selects RPTkol_jamsanadf_30. Because And reads every operand, ComboBox5
        ' must hold at least seven entries on every call, even when Form_Daftare_Kol11 is hidden,
        ' or Items(6) throws.
        If Form_Daftare_Kol11.Visible And Form_Daftare_Kol11.ComboBox3.Text = Trim(Form_Daftare_Kol11.ComboBox3.Items(0)) And Form_Daftare_Kol11.ComboBox5.Text = Trim(Form_Daftare_Kol11.ComboBox5.Items(6)) Then
            Call filter_chap()
            Dim report_m As New RPTkol_jamsanadf_30
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False
            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Kol11.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Kol11.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Kol11.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Kol11.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))

            If datefilter = True Then
            Else
            End If

            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            ' The viewer is assigned only when the export above did not run.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If


        ' The Form_Daftare_Moen blocks are tested after all Kol blocks. If both forms are visible
        ' and no Kol block exported or printed, the Moen report replaces the Kol one in the
        ' viewer. ComboBox3 item 1 gives the row-order layout and item 0 the summed layout.
        If Form_Daftare_Moen.Visible And Form_Daftare_Moen.ComboBox3.Text = Trim(Form_Daftare_Moen.ComboBox3.Items(1)) Then

            ' The row-order Moen layout uses filter_chap_r and, unlike the Kol row-order layout,
            ' writes no extra columns into table.
            filter_chap_r()

            Dim report_m As New RPTmoin_motabege_radif
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False

            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If

            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            ' From here on, every text-box value comes from Form_Daftare_Moen rather than
            ' Form_Daftare_Kol11, even though the parameter names are the same.
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Moen.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Moen.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Moen.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Moen.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            Dim dt_k As New DataTable
            ' This lookup finds the kol_hasab row for the form's g and k, restricted by the shared
            ' code_a, code_sh, code_b, code_da and code_dy values and by id_salmali. Those shared
            ' values are quoted, but salmali, g and k are inserted unquoted, so they must render
            ' as numeric literals for the SQL to parse.
            dt_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Moen.g & "  and code_k = " & Form_Daftare_Moen.k & " ", ClsFunction.DataType.DataTable)
            ' Rows(0) is read without a count check, so the lookup must return at least one row or
            ' an IndexOutOfRangeException stops the method. code_h goes to CodeHK and name_k to
            ' NameHK.
            report_m.SetParameterValue("CodeHK", Trim(dt_k.Rows(0)(0).ToString.Trim))
            report_m.SetParameterValue("NameHk", Trim(dt_k.Rows(0)(1).ToString.Trim))
            If datefilter = True Then
            Else
            End If

            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            ' In both Moen blocks, export is tried before the viewer assignment.
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If

        ' ComboBox3 item 0 binds RPTmoin_jamesanad after filter_chap. It receives the same
        ' parameters and the same kol_hasab lookup as the row-order Moen block.
        If Form_Daftare_Moen.Visible And Form_Daftare_Moen.ComboBox3.Text = Trim(Form_Daftare_Moen.ComboBox3.Items(0)) Then
            Call filter_chap()
            Dim report_m As New RPTmoin_jamesanad
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False

            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If


            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Moen.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Moen.TextBox5, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Moen.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Moen.TextBox4, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            Dim dt_k As New DataTable
            dt_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Moen.g & "  and code_k = " & Form_Daftare_Moen.k & " ", ClsFunction.DataType.DataTable)
            report_m.SetParameterValue("CodeHK", Trim(dt_k.Rows(0)(0).ToString.Trim))
            report_m.SetParameterValue("NameHk", Trim(dt_k.Rows(0)(1).ToString.Trim))
            If datefilter = True Then
            Else
            End If

            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If
        ' The Form_Daftare_Tafsili layouts add a second lookup level. After kol_hasab by g and k,
        ' moein_hasab is read by g, k and m to fill CodeHM and NameHM.
        If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(1)) Then

            filter_chap_r()

            Dim report_m As New Rpt_Tafsily_motabege_radif
            report_m.SetDataSource(table)
            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False

            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If

            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Tafsili.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Tafsili.TextBox5, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            Dim dt_k As New DataTable
            ' This is the same kol_hasab lookup as in the Moen blocks, but it takes g and k from
            ' Form_Daftare_Tafsili.
            dt_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", ClsFunction.DataType.DataTable)
            report_m.SetParameterValue("CodeHK", Trim(dt_k.Rows(0)(0).ToString.Trim))
            report_m.SetParameterValue("NameHk", Trim(dt_k.Rows(0)(1).ToString.Trim))
            Dim dt_m_m As New DataTable
            ' This read also needs at least one moein_hasab row matching g, k and m. code_h
            ' becomes CodeHM and name_m becomes NameHM.
            dt_m_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", ClsFunction.DataType.DataTable)
            report_m.SetParameterValue("CodeHM", Trim(dt_m_m.Rows(0)(0).ToString.Trim))
            report_m.SetParameterValue("NameHM", Trim(dt_m_m.Rows(0)(1).ToString.Trim))

            ' The date bounds are set after the lookups on this path. Because parameters are bound
            ' by name, this order has no effect.
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Tafsili.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Tafsili.TextBox4, TextBox).Text))

            If datefilter = True Then
            Else
            End If

            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If

        ' For ComboBox3 item 0, ComboBox4 chooses the layout: item 0 gives Rpt_Tafsily_jame_sanad
        ' and item 1 gives Rpt_Tafsily_jame_sanad2. If ComboBox4 shows neither, this block builds
        ' nothing and control moves on.
        If Form_Daftare_Tafsili.Visible And Form_Daftare_Tafsili.ComboBox3.Text = Trim(Form_Daftare_Tafsili.ComboBox3.Items(0)) Then
            ' ComboBox4.Items is read only inside the outer test, so ComboBox4's item count
            ' matters only when this form is visible with ComboBox3 item 0.
            If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(0)) Then

                Call filter_chap()

                Dim report_m As New Rpt_Tafsily_jame_sanad
                report_m.SetDataSource(table)
                chap_samat = True
                rep_set.seting(report_m)
                chap_samat = False

                If dt_m.Rows.Count > 0 Then
                    report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
                Else
                    report_m.SetParameterValue("AmzakonandeDafater", False)

                End If


                report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                report_m.SetParameterValue("tarikh", date_roze)
                report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Tafsili.TextBox6, TextBox).Text))
                report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Tafsili.TextBox5, TextBox).Text))
                report_m.SetParameterValue("bad_m", sum_m_bad)
                report_m.SetParameterValue("bas_m", sum_m_bas)
                report_m.SetParameterValue("name_sh", Trim(name_shercat))
                report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Tafsili.TextBox3, TextBox).Text))
                report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Tafsili.TextBox4, TextBox).Text))
                Dim dt_k As New DataTable
                dt_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", ClsFunction.DataType.DataTable)
                report_m.SetParameterValue("CodeHK", Trim(dt_k.Rows(0)(0).ToString.Trim))
                report_m.SetParameterValue("NameHk", Trim(dt_k.Rows(0)(1).ToString.Trim))
                Dim dt_m_m As New DataTable
                dt_m_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", ClsFunction.DataType.DataTable)
                report_m.SetParameterValue("CodeHM", Trim(dt_m_m.Rows(0)(0).ToString.Trim))
                report_m.SetParameterValue("NameHM", Trim(dt_m_m.Rows(0)(1).ToString.Trim))
                If datefilter = True Then
                Else
                End If

                If ex = True And table.Rows.Count > 0 Then

                    report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub

                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
                If M = True And table.Rows.Count > 0 Then
                    report_m.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            End If
            ' This test runs even after the item 0 branch above, but that branch exits only after
            ' an export or a print. Otherwise this test is still evaluated, and it matches only if
            ' ComboBox4's text also equals item 1.
            If Trim(Form_Daftare_Tafsili.ComboBox4.Text) = Trim(Form_Daftare_Tafsili.ComboBox4.Items(1)) Then

                Call filter_chap()

                ' Rpt_Tafsily_jame_sanad2 goes one level deeper than Rpt_Tafsily_jame_sanad:
                ' besides the kol_hasab and moein_hasab lookups, it also reads tafsili_hasab.
                Dim report_m As New Rpt_Tafsily_jame_sanad2
                report_m.SetDataSource(table)
                chap_samat = True
                rep_set.seting(report_m)
                chap_samat = False
                If dt_m.Rows.Count > 0 Then
                    report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
                Else
                    report_m.SetParameterValue("AmzakonandeDafater", False)

                End If


                report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                report_m.SetParameterValue("tarikh", date_roze)
                report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Tafsili.TextBox6, TextBox).Text))
                report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Tafsili.TextBox5, TextBox).Text))
                report_m.SetParameterValue("bad_m", sum_m_bad)
                report_m.SetParameterValue("bas_m", sum_m_bas)
                report_m.SetParameterValue("name_sh", Trim(name_shercat))
                Dim dt_k As New DataTable
                dt_k = objDbfunctions.FunQry("select code_h,name_k from kol_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & " ", ClsFunction.DataType.DataTable)
                report_m.SetParameterValue("CodeHK", Trim(dt_k.Rows(0)(0).ToString.Trim))
                report_m.SetParameterValue("NameHk", Trim(dt_k.Rows(0)(1).ToString.Trim))
                Dim dt_m_m As New DataTable
                dt_m_m = objDbfunctions.FunQry("select code_h,name_m from moein_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  ", ClsFunction.DataType.DataTable)
                report_m.SetParameterValue("CodeHM", Trim(dt_m_m.Rows(0)(0).ToString.Trim))
                report_m.SetParameterValue("NameHM", Trim(dt_m_m.Rows(0)(1).ToString.Trim))

                report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Tafsili.TextBox3, TextBox).Text))
                report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Tafsili.TextBox4, TextBox).Text))
                Dim dt_t As New DataTable
                ' The third lookup narrows by t as well as g, k and m. Its first row fills CodeHT
                ' and NameHT, and it has the same requirement of at least one matching row.
                dt_t = objDbfunctions.FunQry("select code_h,name_t from tafsili_hasab where code_a='" & code_a & "' and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_g = " & Form_Daftare_Tafsili.g & "  and code_k = " & Form_Daftare_Tafsili.k & "  and code_m = " & Form_Daftare_Tafsili.m & "  and code_t = " & Form_Daftare_Tafsili.t & " ", ClsFunction.DataType.DataTable)
                report_m.SetParameterValue("CodeHT", Trim(dt_t.Rows(0)(0).ToString.Trim))
                report_m.SetParameterValue("NameHT", Trim(dt_t.Rows(0)(1).ToString.Trim))

                If datefilter = True Then
                Else
                End If

                If ex = True And table.Rows.Count > 0 Then

                    report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub

                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
                If M = True And table.Rows.Count > 0 Then
                    report_m.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            End If
        End If

        ' Both Form_Daftare_Vabaste1 blocks first look up ShomareGroh in ertabat_zirgroh_vabaste.
        ' The match uses the form's g, z, g1, k1, m1, t1 and t12, every value inserted in quotes.
        If Form_Daftare_Vabaste1.Visible And Form_Daftare_Vabaste1.ComboBox3.Text = Trim(Form_Daftare_Vabaste1.ComboBox3.Items(1)) Then
            Dim dt_Gr As New DataTable
            ' Gr_mv starts at "0", so the report still gets a ShomareGroh value when no
            ' ertabat_zirgroh_vabaste row matches.
            Dim Gr_mv As String = "0"
            dt_Gr = objDbfunctions.FunQry("select  ShomareGroh from ertabat_zirgroh_vabaste  where     code_groh='" & Form_Daftare_Vabaste1.g & "'  and  code_zirgroh='" & Form_Daftare_Vabaste1.z & "'   and   code_g='" & Form_Daftare_Vabaste1.g1 & "'  and  code_k='" & Form_Daftare_Vabaste1.k1 & "'  and  code_m='" & Form_Daftare_Vabaste1.m1 & "'  and  code_t='" & Form_Daftare_Vabaste1.t1 & "'  and  code_t2='" & Form_Daftare_Vabaste1.t12 & "'  ", ClsFunction.DataType.DataTable)

            If dt_Gr.Rows.Count > 0 Then
                ' Only the first matching row is used. ToString turns a DBNull ShomareGroh into an
                ' empty string, not "0".
                Gr_mv = dt_Gr.Rows(0).Item(0).ToString
            End If
            ' filter_chap_r runs after the ShomareGroh lookup and before binding, the same order
            ' the other row-order layouts use.
            filter_chap_r()
            Dim report_m As New Rpt_Markaze_hazineh_motabege_radif


            report_m.SetDataSource(table)

            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False

            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If


            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Vabaste1.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Vabaste1.TextBox5, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            ' name_hesab1 and code_hesab1 pass a second name and code pair from TextBoxX2 and
            ' TextBoxX1. The CType to TextBox needs those controls to be TextBox instances or
            ' subclasses, or it throws InvalidCastException.
            report_m.SetParameterValue("name_hesab1", Trim(CType(Form_Daftare_Vabaste1.TextBoxX2, TextBox).Text))
            report_m.SetParameterValue("code_hesab1", Trim(CType(Form_Daftare_Vabaste1.TextBoxX1, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Vabaste1.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Vabaste1.TextBox4, TextBox).Text))
            report_m.SetParameterValue("ShomareGroh", Gr_mv)
            ' Tag chooses the Noe caption: "0" selects the first fixed text, and any other Tag
            ' value selects the second. The two texts differ between the row-order and the summed
            ' blocks.
            If Form_Daftare_Vabaste1.Tag = "0" Then
                report_m.SetParameterValue("Noe", "دفتر حساب وابسته مطابق ردیف سند")
            Else
                report_m.SetParameterValue("Noe", "دفتر حساب مراکز هزینه مطابق ردیف سند")

            End If
            If datefilter = True Then
            Else
            End If
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If
        End If

        ' For ComboBox3 item 0, the layout depends on g1. A value of 0 gives
        ' Rpt_Markaze_hazineh_jame_sanad, and any other value gives
        ' Rpt_Markaze_hazineh_jame_sanad_hasab, which adds the name_hesab1 and code_hesab1 pair.
        If Form_Daftare_Vabaste1.Visible And Form_Daftare_Vabaste1.ComboBox3.Text = Trim(Form_Daftare_Vabaste1.ComboBox3.Items(0)) Then

            Dim dt_Gr As New DataTable
            Dim Gr_mv As String = "0"
            dt_Gr = objDbfunctions.FunQry("select  ShomareGroh from ertabat_zirgroh_vabaste  where     code_groh='" & Form_Daftare_Vabaste1.g & "'  and  code_zirgroh='" & Form_Daftare_Vabaste1.z & "'   and   code_g='" & Form_Daftare_Vabaste1.g1 & "'  and  code_k='" & Form_Daftare_Vabaste1.k1 & "'  and  code_m='" & Form_Daftare_Vabaste1.m1 & "'  and  code_t='" & Form_Daftare_Vabaste1.t1 & "'  and  code_t2='" & Form_Daftare_Vabaste1.t12 & "'  ", ClsFunction.DataType.DataTable)
            If dt_Gr.Rows.Count > 0 Then
                Gr_mv = dt_Gr.Rows(0).Item(0).ToString
            End If

            ' g1 is compared with the number 0 here, while the ShomareGroh query above inserts it
            ' as quoted text. It therefore has to work both as a number and as text.
            If Form_Daftare_Vabaste1.g1 = 0 Then
                Call filter_chap()

                Dim report_m As New Rpt_Markaze_hazineh_jame_sanad
                report_m.SetDataSource(table)
                chap_samat = True
                rep_set.seting(report_m)
                chap_samat = False


                If dt_m.Rows.Count > 0 Then
                    report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
                Else
                    report_m.SetParameterValue("AmzakonandeDafater", False)

                End If


                ' The g1 = 0 layout gets no name_hesab1 or code_hesab1 parameters.
                report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                report_m.SetParameterValue("tarikh", date_roze)
                report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Vabaste1.TextBox6, TextBox).Text))
                report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Vabaste1.TextBox5, TextBox).Text))
                report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Vabaste1.TextBox3, TextBox).Text))
                report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Vabaste1.TextBox4, TextBox).Text))
                report_m.SetParameterValue("bad_m", sum_m_bad)
                report_m.SetParameterValue("bas_m", sum_m_bas)
                report_m.SetParameterValue("name_sh", Trim(name_shercat))
                report_m.SetParameterValue("ShomareGroh", Gr_mv)
                If Form_Daftare_Vabaste1.Tag = "0" Then
                    report_m.SetParameterValue("Noe", "دفترحساب وابسته مطابق با جمع سند")
                Else
                    report_m.SetParameterValue("Noe", "دفتر حساب مراکز هزینه مطابق با جمع سند")

                End If
                If datefilter = True Then
                Else
                End If

                If ex = True And table.Rows.Count > 0 Then

                    report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub

                End If
                Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
                If M = True And table.Rows.Count > 0 Then
                    report_m.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If
            Else
                ' On this path db_show runs a second time, after the call at the top of the
                ' method, and then filter_chap runs before binding.
                Call db_show()
                Call filter_chap()

                Dim report_m As New Rpt_Markaze_hazineh_jame_sanad_hasab
                report_m.SetDataSource(table)
                chap_samat = True
                report_m.SetDataSource(table)
                rep_set.seting(report_m)
                chap_samat = False


                If dt_m.Rows.Count > 0 Then
                    report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
                Else
                    report_m.SetParameterValue("AmzakonandeDafater", False)

                End If


                report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                report_m.SetParameterValue("tarikh", date_roze)
                report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Vabaste1.TextBox6, TextBox).Text))
                report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Vabaste1.TextBox5, TextBox).Text))
                report_m.SetParameterValue("bad_m", sum_m_bad)
                report_m.SetParameterValue("bas_m", sum_m_bas)
                report_m.SetParameterValue("name_sh", Trim(name_shercat))
                ' Only the non-zero g1 summed layout carries the second name and code pair, taken
                ' from the same TextBoxX2 and TextBoxX1 as the row-order Vabaste layout.
                report_m.SetParameterValue("name_hesab1", Trim(CType(Form_Daftare_Vabaste1.TextBoxX2, TextBox).Text))
                report_m.SetParameterValue("code_hesab1", Trim(CType(Form_Daftare_Vabaste1.TextBoxX1, TextBox).Text))
                report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Vabaste1.TextBox3, TextBox).Text))
                report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Vabaste1.TextBox4, TextBox).Text))
                report_m.SetParameterValue("ShomareGroh", Gr_mv)
                If Form_Daftare_Vabaste1.Tag = "0" Then
                    report_m.SetParameterValue("Noe", "دفترحساب وابسته مطابق با جمع سند")
                Else
                    report_m.SetParameterValue("Noe", "دفتر حساب مراکز هزینه مطابق با جمع سند")

                End If
                ' Here the viewer is assigned before the export test, unlike the g1 = 0 branch,
                ' which assigns it afterwards.
                Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
                If ex = True And table.Rows.Count > 0 Then

                    report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                    Exit Sub

                End If
                If M = True And table.Rows.Count > 0 Then
                    report_m.PrintToPrinter(1, True, 1, 1000)
                    Exit Sub
                End If

            End If


        End If
        'serch_hasab

        If Form_Daftare_Hesab.Visible And Form_Daftare_Hesab.ComboBox3.Text = Trim(Form_Daftare_Hesab.ComboBox3.Items(1)) Then
            ' The Form_Daftare_Hesab blocks repeat the Vabaste ShomareGroh lookup with this form's
            ' values. They then build four code-and-name captions and two group captions before
            ' filtering.
            Dim dt_Gr As New DataTable
            Dim Gr_mv As String = "0"
            dt_Gr = objDbfunctions.FunQry("select  ShomareGroh from ertabat_zirgroh_vabaste  where     code_groh='" & Form_Daftare_Hesab.g & "'  and  code_zirgroh='" & Form_Daftare_Hesab.z & "'   and   code_g='" & Form_Daftare_Hesab.g1 & "'  and  code_k='" & Form_Daftare_Hesab.k1 & "'  and  code_m='" & Form_Daftare_Hesab.m1 & "'  and  code_t='" & Form_Daftare_Hesab.t1 & "'  and  code_t2='" & Form_Daftare_Hesab.t12 & "'  ", ClsFunction.DataType.DataTable)
            If dt_Gr.Rows.Count > 0 Then
                Gr_mv = dt_Gr.Rows(0).Item(0).ToString
            End If

            ' These locals stay empty when their lookup finds nothing, so the report gets "" for
            ' k, m, t1, t2, v1 or v2. The local k1 and m1 are separate from Form_Daftare_Hesab.k1
            ' and .m1, which appear in the queries.
            Dim k1 As String = "", m1 As String = "", t11 As String = "", t21 As String = "", v1 As String = "", v2 As String = ""
            Dim dt_o As New DataTable


            ' The serch_hasab columns are read by position, so the SELECT order matters: 0 to 1
            ' are name_k and code_hk, 2 to 3 name_m and code_hm, 4 to 5 name_t and code_ht, 6 to 7
            ' name_t2 and code_h_t2. The added salmali > 0 condition means an id_salmali of 0
            ' matches nothing and leaves all four captions empty.
            dt_o = objDbfunctions.FunQry("  SELECT        name_k, code_hk, name_m, code_hm, name_t, code_ht, name_t2, code_h_t2 FROM            serch_hasab  WHERE    salmali='" & id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and   (salmali > 0)  and   code_g='" & Form_Daftare_Hesab.g1 & "'  and  code_k='" & Form_Daftare_Hesab.k1 & "'  and  code_m='" & Form_Daftare_Hesab.m1 & "'  and  code_t='" & Form_Daftare_Hesab.t1 & "'  and  code_t2='" & Form_Daftare_Hesab.t12 & "'  ", ClsFunction.DataType.DataTable)
            If dt_o.Rows.Count > 0 Then
                ' Each caption puts the code first, then the name. For example, a code_hk of 1101
                ' with name_k Cash gives "1101 - Cash".
                k1 = Trim(dt_o.Rows(0).Item(1).ToString) & " - " & Trim(dt_o.Rows(0).Item(0).ToString)
                m1 = Trim(dt_o.Rows(0).Item(3).ToString) & " - " & Trim(dt_o.Rows(0).Item(2).ToString)
                ' The t and t2 captions are built only when their code column is not DBNull. A
                ' missing code therefore leaves "" instead of " - " followed by the name.
                If Not IsDBNull(dt_o.Rows(0).Item(5)) Then
                    t11 = Trim(dt_o.Rows(0).Item(5).ToString) & " - " & Trim(dt_o.Rows(0).Item(4).ToString)
                End If
                If Not IsDBNull(dt_o.Rows(0).Item(7)) Then
                    t21 = Trim(dt_o.Rows(0).Item(7).ToString) & " - " & Trim(dt_o.Rows(0).Item(6).ToString)
                End If
            End If
            ' goroh_hasab is matched on the form's g rather than g1, and it has no salmali > 0
            ' condition. Code comes first at index 0 and name at index 1, so v1 has the same
            ' code-then-name order.
            dt_o = objDbfunctions.FunQry("select  code_g,name_g from goroh_hasab  where      salmali='" & id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_g='" & Form_Daftare_Hesab.g & "'    ", ClsFunction.DataType.DataTable)
            If dt_o.Rows.Count > 0 Then
                v1 = Trim(dt_o.Rows(0).Item(0).ToString) & " - " & Trim(dt_o.Rows(0).Item(1).ToString)
            End If
            ' The SQL CASE builds the code shown in v2. When code_groh is 8 and code_boje is not
            ' empty, code_boje is used; otherwise code_groh and code_m are cast to text and
            ' joined, so code_groh 3 with code_m 12 gives "312". Only rows with code_m above 0
            ' qualify, matched on z, cm1, cm2 and cm3.
            dt_o = objDbfunctions.FunQry("select case when   code_groh=8 and  code_boje<>''  then  code_boje else cast( code_groh as nvarchar(10)) + cast( code_m as nvarchar(10)) end as   code_m,name_m from zirgroh_vabaste  where   code_m>0 and    salmali='" & id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_groh='" & Form_Daftare_Hesab.g & "'   and  code_m='" & Form_Daftare_Hesab.z & "'   and  code_m1='" & Form_Daftare_Hesab.cm1 & "'   and  code_m2='" & Form_Daftare_Hesab.cm2 & "'   and  code_m3='" & Form_Daftare_Hesab.cm3 & "'     ", ClsFunction.DataType.DataTable)
            If dt_o.Rows.Count > 0 Then
                v2 = Trim(dt_o.Rows(0).Item(0).ToString) & " - " & Trim(dt_o.Rows(0).Item(1).ToString)
            End If


            ' Both Hesab layouts use filter_chap_r, including the item 0 block below, whereas item
            ' 0 on the Kol, Moen and Tafsili forms uses filter_chap.
            filter_chap_r()
            Dim report_m As New Rpt_Markaze_hazineh_motabege_radif1


            report_m.SetDataSource(table)

            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False

            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If


            ' k, m, t1, t2, v1 and v2 carry the captions built above, or "" where a lookup found
            ' nothing.
            report_m.SetParameterValue("k", k1)
            report_m.SetParameterValue("m", m1)
            report_m.SetParameterValue("t1", t11)
            report_m.SetParameterValue("t2", t21)
            report_m.SetParameterValue("v1", v1)
            report_m.SetParameterValue("v2", v2)
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Hesab.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Hesab.TextBox5, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            report_m.SetParameterValue("name_hesab1", Trim(CType(Form_Daftare_Hesab.TextBoxX2, TextBox).Text))
            report_m.SetParameterValue("code_hesab1", Trim(CType(Form_Daftare_Hesab.TextBoxX1, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Hesab.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Hesab.TextBox4, TextBox).Text))
            ' Val reads the leading number in the text and returns 0 for empty or non-numeric
            ' input. For example, "12" gives 12, "12a" gives 12 and "" gives 0, so sanad_az and
            ' sanad_ta always receive a Double.
            report_m.SetParameterValue("sanad_az", Val(CType(Form_Daftare_Hesab.TextBox1, TextBox).Text))
            report_m.SetParameterValue("sanad_ta", Val(CType(Form_Daftare_Hesab.TextBox2, TextBox).Text))
            report_m.SetParameterValue("ShomareGroh", Gr_mv)
            ' The Tag rule is the same as for Vabaste: "0" gives the first row-order caption and
            ' any other value gives the second.
            If Form_Daftare_Hesab.Tag = "0" Then
                report_m.SetParameterValue("Noe", "دفتر حساب مطابق ردیف سند")
            Else
                report_m.SetParameterValue("Noe", "دفتر حساب مراکز هزینه مطابق ردیف سند")

            End If
            If datefilter = True Then
            Else
            End If
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If

        End If

        ' ComboBox3 item 0 repeats every lookup from the item 1 block. It binds
        ' Rpt_Markaze_hazineh_motabege_radif2 instead and uses the summed-document Noe captions.
        If Form_Daftare_Hesab.Visible And Form_Daftare_Hesab.ComboBox3.Text = Trim(Form_Daftare_Hesab.ComboBox3.Items(0)) Then
            Dim dt_Gr As New DataTable
            Dim Gr_mv As String = "0"
            dt_Gr = objDbfunctions.FunQry("select  ShomareGroh from ertabat_zirgroh_vabaste  where     code_groh='" & Form_Daftare_Hesab.g & "'  and  code_zirgroh='" & Form_Daftare_Hesab.z & "'   and   code_g='" & Form_Daftare_Hesab.g1 & "'  and  code_k='" & Form_Daftare_Hesab.k1 & "'  and  code_m='" & Form_Daftare_Hesab.m1 & "'  and  code_t='" & Form_Daftare_Hesab.t1 & "'  and  code_t2='" & Form_Daftare_Hesab.t12 & "'  ", ClsFunction.DataType.DataTable)
            If dt_Gr.Rows.Count > 0 Then
                Gr_mv = dt_Gr.Rows(0).Item(0).ToString
            End If

            Dim k1 As String = "", m1 As String = "", t11 As String = "", t21 As String = "", v1 As String = "", v2 As String = ""
            Dim dt_o As New DataTable
            dt_o = objDbfunctions.FunQry("  SELECT        name_k, code_hk, name_m, code_hm, name_t, code_ht, name_t2, code_h_t2 FROM            serch_hasab  WHERE    salmali='" & id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and   (salmali > 0)  and   code_g='" & Form_Daftare_Hesab.g1 & "'  and  code_k='" & Form_Daftare_Hesab.k1 & "'  and  code_m='" & Form_Daftare_Hesab.m1 & "'  and  code_t='" & Form_Daftare_Hesab.t1 & "'  and  code_t2='" & Form_Daftare_Hesab.t12 & "'  ", ClsFunction.DataType.DataTable)
            If dt_o.Rows.Count > 0 Then
                k1 = Trim(dt_o.Rows(0).Item(1).ToString) & " - " & Trim(dt_o.Rows(0).Item(0).ToString)
                m1 = Trim(dt_o.Rows(0).Item(3).ToString) & " - " & Trim(dt_o.Rows(0).Item(2).ToString)
                If Not IsDBNull(dt_o.Rows(0).Item(5)) Then
                    t11 = Trim(dt_o.Rows(0).Item(5).ToString) & " - " & Trim(dt_o.Rows(0).Item(4).ToString)
                End If
                If Not IsDBNull(dt_o.Rows(0).Item(7)) Then
                    t21 = Trim(dt_o.Rows(0).Item(7).ToString) & " - " & Trim(dt_o.Rows(0).Item(6).ToString)
                End If
            End If
            dt_o = objDbfunctions.FunQry("select  code_g,name_g from goroh_hasab  where      salmali='" & id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_g='" & Form_Daftare_Hesab.g & "'    ", ClsFunction.DataType.DataTable)
            If dt_o.Rows.Count > 0 Then
                v1 = Trim(dt_o.Rows(0).Item(0).ToString) & " - " & Trim(dt_o.Rows(0).Item(1).ToString)
            End If
            dt_o = objDbfunctions.FunQry("select case when   code_groh=8 and  code_boje<>''  then  code_boje else cast( code_groh as nvarchar(10)) + cast( code_m as nvarchar(10)) end as   code_m,name_m from zirgroh_vabaste  where   code_m>0 and    salmali='" & id_salmali & "'  and   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and  code_groh='" & Form_Daftare_Hesab.g & "'   and  code_m='" & Form_Daftare_Hesab.z & "'   and  code_m1='" & Form_Daftare_Hesab.cm1 & "'   and  code_m2='" & Form_Daftare_Hesab.cm2 & "'   and  code_m3='" & Form_Daftare_Hesab.cm3 & "'     ", ClsFunction.DataType.DataTable)
            If dt_o.Rows.Count > 0 Then
                v2 = Trim(dt_o.Rows(0).Item(0).ToString) & " - " & Trim(dt_o.Rows(0).Item(1).ToString)
            End If


            ' This path still calls filter_chap_r, not filter_chap.
            filter_chap_r()
            Dim report_m As New Rpt_Markaze_hazineh_motabege_radif2


            report_m.SetDataSource(table)

            chap_samat = True
            rep_set.seting(report_m)
            chap_samat = False

            If dt_m.Rows.Count > 0 Then
                report_m.SetParameterValue("AmzakonandeDafater", dt_m.Rows(0).Item(0))
            Else
                report_m.SetParameterValue("AmzakonandeDafater", False)

            End If


            report_m.SetParameterValue("k", k1)
            report_m.SetParameterValue("m", m1)
            report_m.SetParameterValue("t1", t11)
            report_m.SetParameterValue("t2", t21)
            report_m.SetParameterValue("v1", v1)
            report_m.SetParameterValue("v2", v2)
            report_m.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            report_m.SetParameterValue("tarikh", date_roze)
            report_m.SetParameterValue("name_hesab", Trim(CType(Form_Daftare_Hesab.TextBox6, TextBox).Text))
            report_m.SetParameterValue("code_hesab", Trim(CType(Form_Daftare_Hesab.TextBox5, TextBox).Text))
            report_m.SetParameterValue("bad_m", sum_m_bad)
            report_m.SetParameterValue("bas_m", sum_m_bas)
            report_m.SetParameterValue("name_sh", Trim(name_shercat))
            report_m.SetParameterValue("name_hesab1", Trim(CType(Form_Daftare_Hesab.TextBoxX2, TextBox).Text))
            report_m.SetParameterValue("code_hesab1", Trim(CType(Form_Daftare_Hesab.TextBoxX1, TextBox).Text))
            report_m.SetParameterValue("date_s_min", Trim(CType(Form_Daftare_Hesab.TextBox3, TextBox).Text))
            report_m.SetParameterValue("date_s_max", Trim(CType(Form_Daftare_Hesab.TextBox4, TextBox).Text))
            report_m.SetParameterValue("sanad_az", Val(CType(Form_Daftare_Hesab.TextBox1, TextBox).Text))
            report_m.SetParameterValue("sanad_ta", Val(CType(Form_Daftare_Hesab.TextBox2, TextBox).Text))
            ' Gr_mv is "0" here too when no ertabat_zirgroh_vabaste row matched.
            report_m.SetParameterValue("ShomareGroh", Gr_mv)
            If Form_Daftare_Hesab.Tag = "0" Then
                report_m.SetParameterValue("Noe", "دفترحساب مطابق با جمع سند")
            Else
                report_m.SetParameterValue("Noe", "دفتر حساب مراکز هزینه مطابق با جمع سند")

            End If
            If datefilter = True Then
            Else
            End If
            If ex = True And table.Rows.Count > 0 Then

                report_m.ExportToDisk(ExportFormatType.ExcelRecord, ss)
                Exit Sub

            End If
            Form_gozaresh.CrystalReportViewer1.ReportSource = report_m
            If M = True And table.Rows.Count > 0 Then
                report_m.PrintToPrinter(1, True, 1, 1000)
                Exit Sub
            End If

        End If

        ' This is reached only when no block exported or printed. With M False, the modal dialog
        ' shows whichever report was assigned last, or the viewer's previous source if no block
        ' matched. With M True and an empty table, nothing is printed and no dialog opens.
        If M = False Then
            Form_gozaresh.ShowDialog()
        End If



    End Sub


End Class
