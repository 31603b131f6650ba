' Builds an eight-column trial balance report with Crystal Reports and shows it modally for each
' trial-balance filter form that is currently visible. One query reads the AmzakonandeTaraz value
' from samat for the five shared company/branch codes, and every branch then uses it. Each branch
' follows the same order: create the report, set chap_samat to True around reset_table6 and
' seting, bind the shared table, copy the filter form's controls into report parameters, and build
' a record selection formula. It then shows Form_gozaresh and releases the report. Option Compare
' Text makes string comparisons in this file, such as the Tag checks, ignore case.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports Janus.Windows.GridEX
Imports CrystalDecisions.Windows.Forms
Partial Public Class Form_Show_Taraz2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each form check is a separate If, not an ElseIf, so if two filter forms are visible at once,
    ''' two reports are shown one after the other, each waiting for its dialog to close. If no
    ''' listed form is visible, nothing is shown and the only effect is the samat query. The Tafzili
    ''' form shows nothing when its ComboBox1 index is neither 0 nor 1.
    ''' </summary>
    Public Sub print_8()
        Dim dt As New DataTable
        ' The value is read once, before any branch runs, and reused by all of them. The filter is
        ' built from the code_a, code_sh, code_b, code_da and code_dy values shared across the
        ' program, so the row depends on the current selection and not on the visible form.
        dt = objDbfunctions.FunQry("select AmzakonandeTaraz from samat       where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' General-ledger (kol) branch. Its parameters and filters come from Form_Taraze_Kol's
        ' TextBox1–10, ComboBox2 and ComboBox29.
        If Form_Taraze_Kol.Visible Then

            Dim rp As New taraz_asli_8
            ' chap_samat is raised before reset_table6 and seting and lowered only after both, so
            ' those two calls run with the flag True. The flag is back to False before the dialog
            ' opens, so code that runs while the viewer is up sees it cleared.
            chap_samat = True
            reset_table6()


            ' The report is bound to the shared table only after reset_table6 has run, so it shows
            ' the rows that call left there and not stale data from an earlier report.
            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False


            ' Only the first column of the first returned row is used. When samat has no row for
            ' the current codes, the parameter is 0 so the report still gets a value.
            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rp.SetParameterValue("shercat", Trim(name_shercat))
            rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حسابهاي كل")
            ' Val reads only the leading numeric part of the text: "120" gives 120, "12ab" gives
            ' 12, and empty or non-numeric text gives 0.
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Kol.TextBox1.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Kol.TextBox2.Text))

            ' The date bounds are passed as trimmed text, not parsed, so the report shows them
            ' exactly as typed.
            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Kol.TextBox3.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Kol.TextBox4.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            rp.SetParameterValue("az_hesab", Trim(Form_Taraze_Kol.TextBox5.Text))
            rp.SetParameterValue("ta_hesab", Trim(Form_Taraze_Kol.TextBox7.Text))
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Kol.TextBox6.Text))
            rp.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Kol.TextBox8.Text))
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Kol.TextBox9.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Kol.TextBox10.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Kol.ComboBox2.Text))


            ' The four names are stacked on separate lines in one parameter. name_dy is not
            ' included, although code_dy is part of the samat filter.
            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())

            ' k collects extra Crystal selection clauses, each starting with " and", so they can
            ' simply be appended to the base formula below.
            Dim k As String = ""
            ' Index 0 keeps only accounts whose debit total (mab_bad + mab_bada) differs from
            ' their credit total (mab_bas + mab_basa). Index 1 keeps only balanced accounts. Any
            ' other index adds no balance filter.
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If

            ' And, unlike AndAlso, evaluates both conversions even when the first is not positive.
            ' CDec throws on empty or non-numeric text, so both boxes must hold a number, with
            ' thousands commas allowed. The range filter is added only when both bounds are above
            ' zero.
            If CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) > 0 Then
                ' Example: TextBox9 "1,000" and TextBox10 "5,000" become 1000 and 5000, which
                ' appends " and abs(...) in 1000 to 5000", an inclusive Crystal range on the
                ' absolute balance. The decimals are turned back into text when concatenated.
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) & " "
            End If
            ' The base clause drops accounts whose four amount columns are all zero. k then
            ' narrows the result further, so an empty k leaves only this clause.
            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k

            ' ShowDialog blocks until the viewer is closed. After that, the viewer is detached
            ' from the report before Close and Dispose, so it no longer points at a released
            ' document.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If
        ' Subsidiary-ledger (moein) branch. It is the same as the kol branch except that every
        ' control is read from Form_Taraze_Moein and the title text differs.
        If Form_Taraze_Moein.Visible Then

            Dim rp As New taraz_asli_8
            chap_samat = True
            reset_table6()


            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False


            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rp.SetParameterValue("shercat", Trim(name_shercat))
            rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حسابهاي معین")
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Moein.TextBox1.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Moein.TextBox2.Text))

            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Moein.TextBox3.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Moein.TextBox4.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            rp.SetParameterValue("az_hesab", Trim(Form_Taraze_Moein.TextBox5.Text))
            rp.SetParameterValue("ta_hesab", Trim(Form_Taraze_Moein.TextBox7.Text))
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Moein.TextBox6.Text))
            rp.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Moein.TextBox8.Text))
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Moein.TextBox9.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Moein.TextBox10.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Moein.ComboBox2.Text))


            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())
            Dim k As String = ""
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If
            ' Same range rule as the other branches: both Form_Taraze_Moein bounds must convert
            ' with CDec and both must be above zero before the in…to clause is added.
            If CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) > 0 Then
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) & " "
            End If
            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If

        ' Detail-account branch, first variant. ComboBox1 index 0 selects the title ending in 1.
        ' The parameters and filters are read from Form_Taraze_Tafzili the same way as in the kol
        ' branch.
        If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 0 Then

            Dim rp As New taraz_asli_8
            chap_samat = True
            reset_table6()


            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False

            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If
            rp.SetParameterValue("shercat", Trim(name_shercat))
            rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حسابهاي تفصیلی1")
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))

            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            rp.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
            rp.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
            rp.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))


            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())

            Dim k As String = ""
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If

            If CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) > 0 Then
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) & " "
            End If
            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If

        ' Second detail-account variant, for ComboBox1 index 1. It differs from the previous
        ' branch only in the report title ending in 2, so both branches must be edited together to
        ' keep them in step.
        If Form_Taraze_Tafzili.Visible And Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 1 Then

            Dim rp As New taraz_asli_8
            chap_samat = True
            reset_table6()


            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False

            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rp.SetParameterValue("shercat", Trim(name_shercat))
            rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حسابهاي تفصیلی2")
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))

            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            rp.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
            rp.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
            rp.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))


            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())

            Dim k As String = ""
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) > 0 Then
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) & " "
            End If
            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If

        ' Comprehensive (jame) branch. It uses the taraz_asli_8Jame report class instead of
        ' taraz_asli_8, and its controls have different names: tT13–tT18 for the code, date and
        ' amount bounds, cT2 for the document type and cT3 for the balance filter.
        If Form_Taraze_Jame.Visible Then

            Dim rp As New taraz_asli_8Jame
            chap_samat = True
            reset_table6()


            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False
            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rp.SetParameterValue("shercat", Trim(name_shercat))
            rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني جامع")
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Jame.tT13.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Jame.tT14.Text))

            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Jame.tT15.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Jame.tT16.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            ' The account bounds are not single text boxes here. Each is the form's code_h_as or
            ' code_h_ta value joined with two text boxes, and the whole result is then trimmed.
            ' The account names come from name_h_as and name_h_ta, not from controls.
            rp.SetParameterValue("az_hesab", Trim(Form_Taraze_Jame.code_h_as & Form_Taraze_Jame.t59.Text & Form_Taraze_Jame.t11.Text))
            rp.SetParameterValue("ta_hesab", Trim(Form_Taraze_Jame.code_h_ta & Form_Taraze_Jame.t510.Text & Form_Taraze_Jame.t12.Text))
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Jame.name_h_as))
            rp.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Jame.name_h_ta))
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Jame.tT17.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Jame.tT18.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Jame.cT2.Text))
            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())

            Dim k As String = ""
            ' cT3 plays the role ComboBox29 has on the other forms: index 0 keeps unbalanced
            ' accounts, index 1 keeps balanced ones.
            If Form_Taraze_Jame.cT3.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Jame.cT3.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If


            ' The amount range uses tT17 and tT18, the same boxes passed above as mablag_az and
            ' mablag_ta. The printed bounds and the applied filter therefore always match.
            If CDec(Replace(Trim(Form_Taraze_Jame.tT17.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Jame.tT18.Text), ",", "")) > 0 Then
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Jame.tT17.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Jame.tT18.Text), ",", "")) & " "
            End If

            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k
            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If


        ' Dependent-account branch for a single account. Only a starting account is passed, and
        ' ta_hesab and name_hesab_ta are set to empty strings.
        If Form_Taraze_Vabaste_Hesab.Visible Then

            Dim rp As New taraz_asli_8
            chap_samat = True
            reset_table6()


            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False

            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rp.SetParameterValue("shercat", Trim(name_shercat))
            ' A Tag of "0" selects the dependent-account title. Any other Tag, including an empty
            ' one, selects the cost-centre title. In both cases the level text from ComboBox1 is
            ' appended.
            If Form_Taraze_Vabaste_Hesab.Tag = "0" Then
                rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حساب وابسطه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            Else
                rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حساب مراکز هزینه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste_Hesab.TextBox1.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste_Hesab.TextBox2.Text))

            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste_Hesab.TextBox3.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste_Hesab.TextBox4.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            rp.SetParameterValue("az_hesab", Trim(Form_Taraze_Vabaste_Hesab.TextBox5.Text))
            ' This form supplies no upper account, so the report receives empty text for it.
            rp.SetParameterValue("ta_hesab", "")
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox6.Text))
            rp.SetParameterValue("name_hesab_ta", "")
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste_Hesab.ComboBox2.Text))


            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())

            Dim k As String = ""
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If
            If CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) > 0 Then
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) & " "
            End If
            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            rp.Dispose()
        End If

        ' Dependent or cost-centre account range branch. The account bounds can be resolved
        ' through a lookup in code_hasabvabaste instead of being taken straight from the form.
        If Form_Taraze_Vabaste11.Visible Then
            Dim rp As New taraz_asli_8
            chap_samat = True
            reset_table6()


            rp.SetDataSource(table)
            seting(rp)
            chap_samat = False


            If dt.Rows.Count > 0 Then
                rp.SetParameterValue("AmzakonandeTaraz", dt.Rows(0)(0))
            Else
                rp.SetParameterValue("AmzakonandeTaraz", 0)

            End If

            rp.SetParameterValue("shercat", Trim(name_shercat))
            ' The title is chosen from Form_Taraze_Vabaste11's Tag. The level text appended to it
            ' is read from Form_Taraze_Vabaste_Hesab.ComboBox1, not from this form.
            If Form_Taraze_Vabaste11.Tag = "0" Then
                rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حسابهاي وابسته " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            Else
                rp.SetParameterValue("noe", "تراز آزمايشي هشت ستوني حسابهاي مراکز هزینه " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If
            rp.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste11.TextBox1.Text))
            rp.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste11.TextBox2.Text))

            rp.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste11.TextBox3.Text))
            rp.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste11.TextBox4.Text))
            rp.SetParameterValue("tarikh", Trim(date_roze))
            ' By default the bounds are the trimmed group text boxes (TextBox9 and TextBox11). A
            ' lookup below replaces a bound only when its code box is filled.
            Dim az_ As String = Trim(Form_Taraze_Vabaste11.TextBox9.Text)
            Dim ta_ As String = Trim(Form_Taraze_Vabaste11.TextBox11.Text)
            ' When TextBoxX3 has text, the starting account becomes the code_h row found by the
            ' shared codes, id_salmali, the group (TextBox9), code_m (TextBoxX3) and the sub-codes
            ' from t1–t3. Each number goes through Val, so empty boxes match code 0.
            If Form_Taraze_Vabaste11.TextBoxX3.Text.Trim <> "" Then
                az_ = CStr(objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox9.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX3.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t1.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t2.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t3.Text) & "  ", ClsFunction.DataType.[String]))
            End If
            ' Same lookup for the ending account: group from TextBox11, code_m from TextBoxX4 and
            ' sub-codes from t4–t6.
            If Form_Taraze_Vabaste11.TextBoxX4.Text.Trim <> "" Then
                ta_ = CStr(objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox11.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX4.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t4.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t5.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t6.Text) & "  ", ClsFunction.DataType.[String]))
            End If

            ' Unlike the other branches, az_ and ta_ are passed without another Trim. A looked-up
            ' code_h therefore reaches the report exactly as CStr returned it.
            rp.SetParameterValue("az_hesab", az_)
            rp.SetParameterValue("ta_hesab", ta_)
            rp.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste11.TextBox10.Text))
            rp.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Vabaste11.TextBox12.Text))
            rp.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste11.TextBox19.Text))
            rp.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste11.TextBox13.Text))

            rp.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste11.ComboBox2.Text))


            rp.SetParameterValue("moshakhasat", name_a & System.Environment.NewLine & name_sh & System.Environment.NewLine & name_b & System.Environment.NewLine & name_da)
            rp.SetParameterValue("sal", ClsFunction.salmali())

            Dim k As String = ""
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 0 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            End If
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 1 Then

                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            End If
            ' On this form the amount bounds live in TextBox19 and TextBox13, not TextBox9 and
            ' TextBox10. The range filter uses the same two boxes as the mablag parameters.
            If CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) > 0 Then
                k = k & " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) & " "
            End If
            ' This is the same base clause as in every branch. Only the balance and range clauses
            ' collected in k differ, depending on this form's ComboBox29 and amount boxes.
            rp.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & k

            Form_gozaresh.CrystalReportViewer1.ReportSource = rp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rp.Close()
            ' Dispose ends this branch's report. The shared table and chap_samat are left for the
            ' next report to reset.
            rp.Dispose()
        End If

    End Sub

End Class
