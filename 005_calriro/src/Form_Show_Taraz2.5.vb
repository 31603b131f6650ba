' Builds and shows one or more four-column trial balance reports, picking the report layout and
' its parameters from whichever filter form is currently visible. One signature value is read from
' the database, filter_preint is run, and then each section checks one form's visibility on its
' own, so several visible forms give several reports shown one after another. Each section follows
' the same steps: create the report, raise chap_samat only while reset_table and rep_set.seting
' run, bind the shared table, fill parameters from the form's controls and the shared name fields,
' show Form_gozaresh modally, then detach and dispose. Only the tafzili section sits inside a Try.
Option Compare Text
Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The signature query and filter_preint run once, before any section, and every section reuses
    ''' their results. Sections run in a fixed order: kol, moein, tafzili, jame, vabaste, vabaste
    ''' hesab. If no form is visible, nothing is shown, but the query and filter_preint still run.
    ''' </summary>
    Public Sub print_4()
        Dim amzaMaster As New DataTable
        ' Reads AmzakonandeTaraz from samat for the row matching all five shared codes (code_a,
        ' code_sh, code_b, code_da, code_dy). The values are joined straight into the SQL text, so
        ' each one must already hold the current selection before this method is called.
        amzaMaster = objDbfunctions.FunQry("select AmzakonandeTaraz from samat       where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' Runs before any report is built, so whatever it prepares is in place for every section
        ' below.
        Call filter_preint()
        ' Visibility is the only test for which report to print, and each form is checked
        ' independently rather than through an ElseIf chain.
        If Form_Taraze_Kol.Visible = True Then
            Dim rpt As New taraz_asli_4
            ' chap_samat is True only around reset_table and rep_set.seting and is reset before
            ' any parameter is set. Code that reads the flag sees True only during those two
            ' calls.
            chap_samat = True
            Call reset_table()
            ' Binds the shared table after reset_table has run, so the report reads the table as
            ' reset_table left it.
            rpt.SetDataSource(table)
            Call rep_set.seting(rpt)
            chap_samat = False
            ' Only the first column of the first row is used; when the query returns no rows the
            ' parameter gets 0 rather than being left unset, which the report would otherwise ask
            ' for.
            If amzaMaster.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)

            End If


            rpt.SetParameterValue("shercat", Trim(name_shercat))
            ' The noe parameter carries a fixed Persian caption for this layout; the moein and
            ' tafzili sections set different captions on the same report class.
            rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حسابهاي كل")
            ' Val reads leading digits and yields 0 for blank text, so a blank TextBox1 sends 0
            ' and "125x" sends 125. The date bounds below are sent as trimmed text, not converted.
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Kol.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Kol.TextBox2.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Kol.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Kol.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Kol.TextBox5.Text))
            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Kol.TextBox7.Text))
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Kol.TextBox6.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Kol.TextBox8.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Kol.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Kol.TextBox10.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Kol.ComboBox2.Text))
            ' Joins the four shared names with line breaks, so with name_a "A", name_sh "B",
            ' name_b "C" and name_da "D" the report receives "A", "B", "C", "D" on four lines.
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            ' ShowDialog blocks until the viewer is closed; only then does execution continue to
            ' the next section.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            ' The viewer form is reused by every section, so its source is cleared before the
            ' report is closed and disposed. This keeps the viewer from holding a disposed report
            ' when the next section assigns its own.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()


        End If


        ' ''''''''''''''''''''''''''''''''''''moein chap''''''''''''''


        If Form_Taraze_Moein.Visible = True Then
            ' The moein section uses the same report class as kol but reads its filters from
            ' Form_Taraze_Moein and picks the account bounds through a fallback.
            Dim rpt As New taraz_asli_4

            chap_samat = True
            Call reset_table()
            rpt.SetDataSource(table)
            Call rep_set.seting(rpt)
            chap_samat = False
            If amzaMaster.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)

            End If


            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حسابهاي معین")
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Moein.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Moein.TextBox2.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Moein.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Moein.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            ' A non-blank TextBox11 takes priority over TextBox5. For example, with TextBox11 "  "
            ' and TextBox5 "1101", the trimmed TextBox11 is empty, so "1101" is sent.
            If Trim(Form_Taraze_Moein.TextBox11.Text) <> "" Then
                rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Moein.TextBox11.Text))
            Else
                rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Moein.TextBox5.Text))
            End If
            ' The upper bound follows the same rule, with TextBox12 first and TextBox7 as the
            ' fallback.
            If Trim(Form_Taraze_Moein.TextBox12.Text) <> "" Then
                rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Moein.TextBox12.Text))
            Else
                rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Moein.TextBox7.Text))
            End If
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Moein.TextBox6.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Moein.TextBox8.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Moein.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Moein.TextBox10.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Moein.ComboBox2.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()


        End If


        '/////////////////////////////////////////tadfili/////////////////////
        Try
            ' Only this section is wrapped in Try. An exception here is shown in a message box and
            ' execution continues to the jame section, while exceptions in the other sections go
            ' to the caller.
            If Form_Taraze_Tafzili.Visible = True Then
                ' Only SelectedIndex 0 or 1 prints. Any other value, including -1 when nothing is
                ' selected, skips the tafzili report without a message.
                If Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 0 Then
                    Dim rpt As New taraz_asli_4

                    chap_samat = True
                    Call reset_table()
                    rpt.SetDataSource(table)
                    Call rep_set.seting(rpt)
                    chap_samat = False
                    If amzaMaster.Rows.Count > 0 Then
                        rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
                    Else
                        rpt.SetParameterValue("AmzakonandeTaraz", 0)

                    End If


                    rpt.SetParameterValue("shercat", Trim(name_shercat))
                    ' The two tafzili branches build the same report from the same controls and
                    ' differ only in the caption suffix, 1 here and 2 below.
                    rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حسابهاي تفصیلی1")
                    rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
                    rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))
                    rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))
                    rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))
                    rpt.SetParameterValue("tarikh", Trim(date_roze))

                    ' Three-level fallback for the lower bound: TextBox13, then TextBox11, then
                    ' TextBox5, each tested after trimming. With TextBox13 empty, TextBox11
                    ' "110105" and TextBox5 "11", "110105" is sent.
                    If Trim(Form_Taraze_Tafzili.TextBox13.Text) <> "" Then
                        rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox13.Text))
                    Else

                        If Trim(Form_Taraze_Tafzili.TextBox11.Text) <> "" Then
                            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox11.Text))
                        Else
                            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
                        End If
                    End If


                    ' The upper bound uses the same order with TextBox14, TextBox12 and TextBox7.
                    If Trim(Form_Taraze_Tafzili.TextBox14.Text) <> "" Then
                        rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox14.Text))
                    Else
                        If Trim(Form_Taraze_Tafzili.TextBox12.Text) <> "" Then
                            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox12.Text))
                        Else
                            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
                        End If
                    End If

                    rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
                    rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))
                    rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
                    rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))
                    rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))
                    rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rpt.SetParameterValue("sal", ClsFunction.salmali())
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rpt.Close()
                    rpt.Dispose()


                End If
                ' A second If rather than ElseIf, but since SelectedIndex is a single value, at
                ' most one of the two branches runs.
                If Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 1 Then
                    Dim rpt As New taraz_asli_4

                    chap_samat = True
                    Call reset_table()
                    rpt.SetDataSource(table)
                    Call rep_set.seting(rpt)
                    chap_samat = False
                    If amzaMaster.Rows.Count > 0 Then
                        rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
                    Else
                        rpt.SetParameterValue("AmzakonandeTaraz", 0)

                    End If


                    rpt.SetParameterValue("shercat", Trim(name_shercat))
                    ' Same parameters as the index 0 branch; only the caption differs.
                    rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حسابهاي تفصیلی2")
                    rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
                    rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))
                    rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))
                    rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))
                    rpt.SetParameterValue("tarikh", Trim(date_roze))

                    If Trim(Form_Taraze_Tafzili.TextBox13.Text) <> "" Then
                        rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox13.Text))
                    Else

                        If Trim(Form_Taraze_Tafzili.TextBox11.Text) <> "" Then
                            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox11.Text))
                        Else
                            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
                        End If
                    End If


                    If Trim(Form_Taraze_Tafzili.TextBox14.Text) <> "" Then
                        rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox14.Text))
                    Else
                        If Trim(Form_Taraze_Tafzili.TextBox12.Text) <> "" Then
                            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox12.Text))
                        Else
                            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
                        End If
                    End If


                    rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
                    rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))
                    rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
                    rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))
                    rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))
                    rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
                    rpt.SetParameterValue("sal", ClsFunction.salmali())
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    rpt.Close()
                    rpt.Dispose()


                End If


            End If
        Catch ex As Exception
            ' Shows only the exception message, right-aligned with the Persian error title,
            ' through Pmsgbox.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


        '/////////////////////////////////////////////////////////////////haye jame///////////////
        If Form_Taraze_Jame.Visible = True Then
            ' Jame uses its own report class, taraz_4_jam. Its filters come from Form_Taraze_Jame
            ' members and controls with names that differ from the other forms.
            Dim rpt As New taraz_4_jam

            chap_samat = True
            Call reset_table()
            rpt.SetDataSource(table)
            Call rep_set.seting(rpt)
            chap_samat = False

            If amzaMaster.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("tarikh", Trim(date_roze))

            ' The bound is built by plain concatenation, and Trim applies only to the ends of the
            ' joined text. With code_h_as "11", t59 "02" and t11 "005", "1102005" is sent; any
            ' spaces between the parts stay.
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Jame.code_h_as & Form_Taraze_Jame.t59.Text & Form_Taraze_Jame.t11.Text))
            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Jame.code_h_ta & Form_Taraze_Jame.t510.Text & Form_Taraze_Jame.t12.Text))

            ' The account names come from fields on Form_Taraze_Jame, not from text boxes.
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Jame.name_h_as))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Jame.name_h_ta))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Jame.tT17.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Jame.tT18.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Jame.cT2.Text))
            ' The document-number bounds go through Val like the other sections, so blank text
            ' becomes 0.
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Jame.tT13.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Jame.tT14.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Jame.tT15.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Jame.tT16.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''''taraz vabaste''''''''''''''''''''''''''''''
        If Form_Taraze_Vabaste11.Visible = True Then
            ' The vabaste section uses taraz_4_vabste. Its caption depends on the form's Tag, and
            ' its account bounds may be replaced by a database lookup.
            Dim rpt As New taraz_4_vabste

            chap_samat = True
            Call reset_table()
            rpt.SetDataSource(table)
            Call rep_set.seting(rpt)
            chap_samat = False

            If amzaMaster.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            ' Tag "0" picks the first caption and any other Tag picks the second. The level text
            ' appended to either caption is read from Form_Taraze_Vabaste_Hesab.ComboBox1, not
            ' from Form_Taraze_Vabaste11.
            If Form_Taraze_Vabaste11.Tag = "0" Then
                rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حسابهاي وابسته " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            Else
                rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حسابهاي مراکز هزینه " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If

            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("tarikh", Trim(date_roze))

            ' The group text boxes are the default bounds, used as typed when the detail boxes
            ' below are blank.
            Dim code_h_As As String = Trim(Form_Taraze_Vabaste11.TextBox9.Text)
            Dim code_h_Ta As String = Trim(Form_Taraze_Vabaste11.TextBox11.Text)



            ' When TextBoxX3 is filled, the lower bound becomes the code_h stored in
            ' code_hasabvabaste. The row is matched by the five shared codes, id_salmali,
            ' code_groh = Val(TextBox9), code_m = Val(TextBoxX3), and code_m1 to code_m3 from t1
            ' to t3. Blank parts match as 0, because Val("") is 0.
            If Form_Taraze_Vabaste11.TextBoxX3.Text.Trim <> "" Then
                code_h_As = objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox9.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX3.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t1.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t2.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t3.Text) & "  ", ClsFunction.DataType.[string])
            End If

            If Form_Taraze_Vabaste11.TextBoxX4.Text.Trim <> "" Then
                ' Same lookup for the upper bound, using TextBox11, TextBoxX4 and t4 to t6.
                code_h_Ta = objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox11.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX4.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t4.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t5.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t6.Text) & "  ", ClsFunction.DataType.[string])
            End If

            ' These hold either the trimmed group text or the looked-up code_h, depending on the
            ' checks above.
            rpt.SetParameterValue("az_hesab", code_h_As)
            rpt.SetParameterValue("ta_hesab", code_h_Ta)

            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste11.TextBox10.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Vabaste11.TextBox12.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste11.TextBox19.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste11.TextBox13.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste11.ComboBox2.Text))

            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste11.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste11.TextBox2.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste11.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste11.TextBox4.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()

        End If
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''''taraz vabaste hesab''''''''''''''''''
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
            ' Vabaste hesab uses taraz_4_vabste_hasab and takes every form-specific value from
            ' Form_Taraze_Vabaste_Hesab.
            Dim rpt As New taraz_4_vabste_hasab

            chap_samat = True
            Call reset_table()
            rpt.SetDataSource(table)
            Call rep_set.seting(rpt)
            chap_samat = False

            If amzaMaster.Rows.Count > 0 Then

                rpt.SetParameterValue("AmzakonandeTaraz", amzaMaster.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("tarikh", Trim(date_roze))

            ' Same Tag rule as the vabaste section: "0" picks the first caption and anything else
            ' the second, each followed by the trimmed ComboBox1 text.
            If Form_Taraze_Vabaste_Hesab.Tag = "0" Then
                rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حساب وابسطه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            Else
                rpt.SetParameterValue("noe", "تراز آزمايشي چهار ستوني حساب مراکز هزینه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If


            ' Of the account bounds, only the lower code is set here. The amount, document-type,
            ' number and date bounds follow the same pattern as the other sections.
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Vabaste_Hesab.TextBox5.Text))


            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox6.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste_Hesab.ComboBox2.Text))

            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste_Hesab.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste_Hesab.TextBox2.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste_Hesab.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste_Hesab.TextBox4.Text))

            ' Same show, detach and dispose steps as the other sections; this is the last section,
            ' so the method returns after this viewer closes.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()


        End If


    End Sub



End Class
