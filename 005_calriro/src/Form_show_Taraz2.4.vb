' Prints a two-column trial balance for whichever trial-balance form is currently visible and
' shows it in the shared report viewer. print first reads the AmzakonandeTaraz value from samat
' for the current company keys. It then calls filter_preint once. After that, each visible form
' gets its own block. A block creates a Crystal report and refills table through reset_table with
' chap_samat raised. It binds the table, sets parameters from that form's controls and shows the
' report modally in Form_gozaresh. Finally it detaches and disposes the report. The blocks are
' separate If statements, not ElseIf, so several visible forms produce several reports, one dialog
' after another.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each block below builds, shows and disposes its own report object, so nothing carries from
    ''' one block to the next except the shared table, the chap_samat flag and the Amzakonande_dt
    ''' result read once at the top. A later block runs only after the previous viewer dialog is
    ''' closed, because ShowDialog blocks.
    ''' </summary>
    Sub print()

        ' The empty DataTable created here is replaced by whatever FunQry returns on the next
        ' line. Only that returned table is used later.
        Dim Amzakonande_dt As New DataTable
        ' Single quotes in each company key are doubled so that a key such as O'Neil stays inside
        ' its SQL string literal. Only the first column of the first row is read later. When no
        ' row matches, every block sends 0 instead.
        Amzakonande_dt = objDbfunctions.FunQry("select AmzakonandeTaraz from samat       where  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)

        ' Called once, ahead of every report block, so all reports printed in this call start from
        ' the same state it leaves.
        Call filter_preint()

        ' General-ledger trial balance, built with taraz_asli_2 and filled from the controls of
        ' Form_Taraze_Kol.
        If Form_Taraze_Kol.Visible = True Then

            Dim rep As New taraz_asli_2
            ' chap_samat is True only while reset_table refills table and rep_set.seting
            ' configures the report, and is cleared straight after. SetDataSource has to come
            ' after reset_table so the report binds to the refilled rows.
            chap_samat = True
            Call reset_table()
            rep.SetDataSource(table)
            rep_set.seting(rep)
            chap_samat = False
            ' Rows.Count guards the Rows(0) access. With an empty result the parameter still gets
            ' a value (0), so the report does not prompt for it.
            If Amzakonande_dt.Rows.Count > 0 Then
                rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
            Else
                rep.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rep.SetParameterValue("shercat", Trim(name_shercat))


            ' The title text is the only parameter that tells the Kol, Moein and Tafzili reports
            ' apart, since all three use taraz_asli_2.
            rep.SetParameterValue("noe", "تراز آزمايشي دوستوني حسابهاي كل")

            ' Val reads leading digits and gives 0 for blank or non-numeric text, for example
            ' "120a" gives 120 and "" gives 0. The document-number range parameters are therefore
            ' always numeric, while the date range below is passed as trimmed text.
            rep.SetParameterValue("code_s_min", Val(Form_Taraze_Kol.TextBox1.Text))
            rep.SetParameterValue("code_s_max", Val(Form_Taraze_Kol.TextBox2.Text))

            rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Kol.TextBox3.Text))
            rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Kol.TextBox4.Text))

            rep.SetParameterValue("tarikh", Trim(date_roze))

            rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Kol.TextBox5.Text))
            rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Kol.TextBox7.Text))
            rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Kol.TextBox6.Text))
            rep.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Kol.TextBox8.Text))

            rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Kol.TextBox9.Text))
            rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Kol.TextBox10.Text))

            rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Kol.ComboBox2.Text))

            ' Four company-level names are stacked on separate lines for the header. code_dy, used
            ' in the queries, has no name line here.
            rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            rep.SetParameterValue("sal", ClsFunction.salmali())

            ' ReportSource is set before ShowDialog, which blocks until the user closes the
            ' viewer. It is cleared before Close and Dispose so the shared Form_gozaresh does not
            ' keep pointing at a disposed report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()


        End If

        ' Subsidiary-ledger trial balance. It uses the same report class and steps as the Kol
        ' block, but its account range can come from a more specific text box.
        If Form_Taraze_Moein.Visible = True Then

            Dim rep As New taraz_asli_2
            chap_samat = True
            Call reset_table()
            rep.SetDataSource(table)
            rep_set.seting(rep)
            chap_samat = False
            If Amzakonande_dt.Rows.Count > 0 Then
                rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
            Else
                rep.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rep.SetParameterValue("shercat", Trim(name_shercat))

            rep.SetParameterValue("noe", "تراز آزمايشي دوستوني حسابهاي معین")

            rep.SetParameterValue("code_s_min", Val(Form_Taraze_Moein.TextBox1.Text))
            rep.SetParameterValue("code_s_max", Val(Form_Taraze_Moein.TextBox2.Text))
            rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Moein.TextBox3.Text))
            rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Moein.TextBox4.Text))
            rep.SetParameterValue("tarikh", Trim(date_roze))

            ' A non-blank TextBox11 overrides TextBox5 for the from-account. Text of only spaces
            ' trims to empty, so TextBox5 is used in that case. TextBox12 and TextBox7 work the
            ' same way for the to-account.
            If Trim(Form_Taraze_Moein.TextBox11.Text) <> "" Then
                rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Moein.TextBox11.Text))
            Else
                rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Moein.TextBox5.Text))
            End If
            If Trim(Form_Taraze_Moein.TextBox12.Text) <> "" Then
                rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Moein.TextBox12.Text))
            Else
                rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Moein.TextBox7.Text))
            End If

            ' The name parameters always come from TextBox6 and TextBox8, even when the account
            ' codes were taken from TextBox11 or TextBox12.
            rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Moein.TextBox6.Text))
            rep.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Moein.TextBox8.Text))

            rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Moein.TextBox9.Text))
            rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Moein.TextBox10.Text))

            rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Moein.ComboBox2.Text))


            rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            rep.SetParameterValue("sal", ClsFunction.salmali())

            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        End If

        ' Detail-ledger trial balance. ComboBox1 index 0 or 1 selects which titled variant is
        ' printed. Any other index, such as -1 when nothing is selected, prints nothing for this
        ' form.
        If Form_Taraze_Tafzili.Visible = True Then
            ' The index-0 and index-1 blocks use the same report class and the same parameter
            ' sources. They differ only in the noe title text.
            If Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 0 Then
                Dim rep As New taraz_asli_2
                chap_samat = True
                Call reset_table()
                rep.SetDataSource(table)
                rep_set.seting(rep)
                chap_samat = False
                If Amzakonande_dt.Rows.Count > 0 Then
                    rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
                Else
                    rep.SetParameterValue("AmzakonandeTaraz", 0)
                End If
                rep.SetParameterValue("shercat", Trim(name_shercat))

                rep.SetParameterValue("noe", "تراز آزمايشي دو ستوني حسابهاي تفصيلي1")

                rep.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
                rep.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))

                rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))

                rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))

                rep.SetParameterValue("tarikh", Trim(date_roze))

                ' Three-level fallback for the from-account: TextBox13 if non-blank, else
                ' TextBox11 if non-blank, else TextBox5, even if TextBox5 is blank. For example,
                ' blank TextBox13 and TextBox11 "3010" give "3010".
                If Trim(Form_Taraze_Tafzili.TextBox13.Text) <> "" Then
                    rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox13.Text))
                Else
                    If Trim(Form_Taraze_Tafzili.TextBox11.Text) <> "" Then
                        rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox11.Text))

                    Else
                        rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
                    End If
                End If
                ' The to-account follows the same order using TextBox14, TextBox12 and then
                ' TextBox7.
                If Trim(Form_Taraze_Tafzili.TextBox14.Text) <> "" Then
                    rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox14.Text))
                Else
                    If Trim(Form_Taraze_Tafzili.TextBox12.Text) <> "" Then
                        rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox12.Text))

                    Else
                        rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
                    End If
                End If


                rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
                rep.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))

                rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
                rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))

                rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))


                rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                rep.SetParameterValue("sal", ClsFunction.salmali())
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rep.Close()
                rep.Dispose()
            End If
            ' Second detail variant. Its parameters are filled exactly as in the index-0 block
            ' above.
            If Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 1 Then
                Dim rep As New taraz_asli_2
                chap_samat = True
                Call reset_table()
                rep.SetDataSource(table)
                rep_set.seting(rep)
                chap_samat = False

                If Amzakonande_dt.Rows.Count > 0 Then
                    rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
                Else
                    rep.SetParameterValue("AmzakonandeTaraz", 0)
                End If


                rep.SetParameterValue("shercat", Trim(name_shercat))

                rep.SetParameterValue("noe", "تراز آزمايشي دو ستوني حسابهاي تفصيلي2")
                rep.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
                rep.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))

                rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))

                rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))

                rep.SetParameterValue("tarikh", Trim(date_roze))

                If Trim(Form_Taraze_Tafzili.TextBox13.Text) <> "" Then
                    rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox13.Text))
                Else
                    If Trim(Form_Taraze_Tafzili.TextBox11.Text) <> "" Then
                        rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox11.Text))

                    Else
                        rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
                    End If
                End If
                If Trim(Form_Taraze_Tafzili.TextBox14.Text) <> "" Then
                    rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox14.Text))
                Else
                    If Trim(Form_Taraze_Tafzili.TextBox12.Text) <> "" Then
                        rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox12.Text))

                    Else
                        rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
                    End If
                End If


                rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
                rep.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))

                rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
                rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))

                rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))


                rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                rep.SetParameterValue("sal", ClsFunction.salmali())
                Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                rep.Close()
                rep.Dispose()
            End If

        End If

        ' Related-account trial balance. It uses taraz_2_vabaste, and its account range can be
        ' resolved from the database rather than taken as typed.
        If Form_Taraze_Vabaste11.Visible = True Then

            Dim rep As New taraz_2_vabaste
            chap_samat = True
            Call reset_table()
            rep.SetDataSource(table)
            rep_set.seting(rep)
            chap_samat = False
            ' This block sets shercat and tarikh before AmzakonandeTaraz, unlike the others. The
            ' order of SetParameterValue calls does not change the printed values.
            rep.SetParameterValue("shercat", Trim(name_shercat))

            rep.SetParameterValue("tarikh", Trim(date_roze))

            ' Any exception raised while setting AmzakonandeTaraz is caught and ignored, so the
            ' remaining parameters are still set and the report is still shown.
            Try
                If Amzakonande_dt.Rows.Count > 0 Then
                    rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
                Else
                    rep.SetParameterValue("AmzakonandeTaraz", 0)
                End If
            Catch ex As Exception

            End Try

            ' Tag "0" selects the related-accounts title, and any other Tag value selects the
            ' cost-centre title. The level suffix is read from
            ' Form_Taraze_Vabaste_Hesab.ComboBox1, not from a control on Form_Taraze_Vabaste11.
            If Form_Taraze_Vabaste11.Tag = "0" Then
                rep.SetParameterValue("noe", "تراز آزمايشي دو ستوني حسابهاي وابسته " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))

            Else
                rep.SetParameterValue("noe", "تراز آزمايشي دو ستوني حسابهاي مراکز هزینه " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If

            ' By default the account range is the trimmed group text from TextBox9 and TextBox11.
            ' Each end is replaced by a looked-up code_h only when its TextBoxX3 or TextBoxX4 box
            ' is non-blank.
            Dim imh_az_dt As String = Trim(Form_Taraze_Vabaste11.TextBox9.Text)
            Dim imh_ta_dt As String = Trim(Form_Taraze_Vabaste11.TextBox11.Text)

            If Form_Taraze_Vabaste11.TextBoxX3.Text.Trim <> "" Then

                ' The lookup matches the company keys, the fiscal year id_salmali, the group from
                ' TextBox9 and the level codes from TextBoxX3, t1, t2 and t3. Val turns blank
                ' level boxes into 0, for example a blank t3 becomes code_m3 = 0. The value comes
                ' back as a String.
                imh_az_dt = objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox9.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX3.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t1.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t2.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t3.Text) & "  ", ClsFunction.DataType.[String])
            End If
            If Form_Taraze_Vabaste11.TextBoxX4.Text.Trim <> "" Then

                ' Same lookup for the to-account, using group TextBox11 and levels TextBoxX4, t4,
                ' t5 and t6.
                imh_ta_dt = objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox11.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX4.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t4.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t5.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t6.Text) & "  ", ClsFunction.DataType.[String])
            End If
            rep.SetParameterValue("az_hesab", imh_az_dt)
            rep.SetParameterValue("ta_hesab", imh_ta_dt)

            rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste11.TextBox10.Text))
            rep.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Vabaste11.TextBox12.Text))

            ' The amount range here comes from TextBox19 and TextBox13, a different pair of boxes
            ' than the TextBox9 and TextBox10 used by the ledger forms.
            rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste11.TextBox19.Text))
            rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste11.TextBox13.Text))

            rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste11.ComboBox2.Text))

            rep.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste11.TextBox1.Text))
            rep.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste11.TextBox2.Text))

            rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste11.TextBox3.Text))

            rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste11.TextBox4.Text))


            rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            rep.SetParameterValue("sal", ClsFunction.salmali())


            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        End If

        ' Combined trial balance. It uses taraz_2_jam and reads its values from Form_Taraze_Jame
        ' members and t/tT/cT controls instead of numbered text boxes.
        If Form_Taraze_Jame.Visible = True Then

            Dim rep As New taraz_2_jam
            chap_samat = True
            Call reset_table()
            rep.SetDataSource(table)
            rep_set.seting(rep)
            chap_samat = False
            If Amzakonande_dt.Rows.Count > 0 Then
                rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
            Else
                rep.SetParameterValue("AmzakonandeTaraz", 0)
            End If

            rep.SetParameterValue("shercat", Trim(name_shercat))

            rep.SetParameterValue("tarikh", Trim(date_roze))



            ' Each account code is built by joining the form's stored code with two text boxes and
            ' then trimming. For example, code_h_as 101 with t59 "02" and t11 "5" gives "101025".
            ' Trim removes only outer spaces, so spaces inside the pieces remain.
            rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Jame.code_h_as.ToString & Form_Taraze_Jame.t59.Text & Form_Taraze_Jame.t11.Text))
            rep.SetParameterValue("ta_hesab", Trim(Form_Taraze_Jame.code_h_ta.ToString & Form_Taraze_Jame.t510.Text & Form_Taraze_Jame.t12.Text))
            ' The account names come from fields held on Form_Taraze_Jame, not from text boxes.
            rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Jame.name_h_as))
            rep.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Jame.name_h_ta))

            rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Jame.tT17.Text))
            rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Jame.tT18.Text))
            rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Jame.cT2.Text))

            ' Document-number range from tT13 and tT14 through Val, so blank boxes become 0. The
            ' date range comes from tT15 and tT16 as trimmed text.
            rep.SetParameterValue("code_s_min", Val(Form_Taraze_Jame.tT13.Text))
            rep.SetParameterValue("code_s_max", Val(Form_Taraze_Jame.tT14.Text))

            rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Jame.tT15.Text))

            rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Jame.tT16.Text))




            rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            rep.SetParameterValue("sal", ClsFunction.salmali())


            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        End If

        ' Related-account-by-level trial balance, using taraz_2_vabaste_hasab. Of the account
        ' parameters, only the from-side code and name are set here.
        If Form_Taraze_Vabaste_Hesab.Visible = True Then

            Dim rep As New taraz_2_vabaste_hasab
            chap_samat = True
            Call reset_table()
            rep.SetDataSource(table)
            rep_set.seting(rep)
            chap_samat = False
            If Amzakonande_dt.Rows.Count > 0 Then
                rep.SetParameterValue("AmzakonandeTaraz", Amzakonande_dt.Rows(0)(0))
            Else
                rep.SetParameterValue("AmzakonandeTaraz", 0)
            End If

            rep.SetParameterValue("shercat", Trim(name_shercat))

            rep.SetParameterValue("tarikh", Trim(date_roze))

            rep.SetParameterValue("sal", ClsFunction.salmali())


            ' As in the Vabaste11 block, Tag "0" gives the related-account title and any other
            ' value gives the cost-centre title, each followed by the level text from ComboBox1.
            If Form_Taraze_Vabaste_Hesab.Tag = "0" Then
                rep.SetParameterValue("noe", "تراز آزمايشي دو ستوني حساب وابسطه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))

            Else
                rep.SetParameterValue("noe", "تراز آزمايشي دو ستوني حساب مراکز هزینه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If
            rep.SetParameterValue("az_hesab", Trim(Form_Taraze_Vabaste_Hesab.TextBox5.Text))


            rep.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)

            rep.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox6.Text))
            ' The amount range uses TextBox9 and TextBox10 of this form, the same positions the
            ' ledger forms use.
            rep.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text))
            rep.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text))
            rep.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste_Hesab.ComboBox2.Text))

            rep.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste_Hesab.TextBox1.Text))
            rep.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste_Hesab.TextBox2.Text))

            rep.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste_Hesab.TextBox3.Text))

            rep.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste_Hesab.TextBox4.Text))

            ' The same show-then-release order as the other blocks is followed, so Form_gozaresh
            ' is left with no report source once print returns.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rep
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rep.Close()
            rep.Dispose()

        End If


    End Sub

End Class
