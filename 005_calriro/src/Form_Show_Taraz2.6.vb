' Builds and shows the six-column trial balance report for whichever trial-balance entry forms are
' visible at the moment. Each form is checked with its own If block, not ElseIf, so several
' visible forms produce several modal report windows one after another. print_6 reads the
' AmzakonandeTaraz value from samat once. Each matching branch then binds a new report to the
' shared table through reset_table6 and seting, copies that form's filter inputs into report
' parameters, adds a Crystal record-selection formula and hands the report to the shared
' Form_gozaresh viewer. Option Compare Text makes this file's string comparisons, such as the Tag
' = "0" tests, case-insensitive.
Option Compare Text

Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_Show_Taraz2
    Inherits Form

    ''' <summary>
    ''' There are seven branches: one each for Kol, Moein, Jame, Vabaste_Hesab and Vabaste11, and
    ''' two for Tafzili, picked by ComboBox1. Every branch uses taraz_asli_6 except the
    ''' Form_Taraze_Jame branch, which uses taraz_asli_6jame. Nothing is returned. A matching branch
    ''' blocks on ShowDialog until the viewer closes, then releases its report before the next
    ''' branch is tested.
    ''' </summary>
    Public Sub print_6()
        Dim dt_amzakonande As New DataTable
        ' The SQL text is filtered on the five current values code_a, code_sh, code_b, code_da and
        ' code_dy. It runs once, even when no branch below matches, and every branch reuses the
        ' result. The result replaces the empty DataTable created on the line above.
        dt_amzakonande = objDbfunctions.FunQry("select AmzakonandeTaraz from samat       where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Branch for Form_Taraze_Kol. It does not stop later branches from also showing a report.
        If Form_Taraze_Kol.Visible = True Then
            ' A new report object is created for each branch and disposed at the end of that
            ' branch, so no report outlives its dialog.
            Dim rpt As New taraz_asli_6
            ' chap_samat is True only while reset_table6 and seting run. It is set back to False
            ' before any parameter is set, so code that reads the flag afterwards sees False.
            chap_samat = True
            ' The order is reset_table6, then binding table to the report, then seting(rpt).
            ' seting therefore receives a report that already has its data source.
            reset_table6()
            rpt.SetDataSource(table)
            seting(rpt)
            chap_samat = False
            ' If samat has no matching row, the parameter gets 0, so AmzakonandeTaraz always
            ' receives a value. If several rows match, only the first column of the first row is
            ' used.
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            ' Each parameter name must match one defined in the report class. Most of the values
            ' below copy the form's filter boxes so the printed report shows the criteria that
            ' were used.
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حسابهاي كل")
            ' Val turns the code-range boxes into numbers. An empty box gives 0, and only the
            ' leading digits are read, so "12a" becomes 12. The date boxes below are passed as
            ' trimmed text instead.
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
            ' The four names are joined with line breaks, so moshakhasat prints them on four lines
            ' in the order name_a, name_sh, name_b, name_da.
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            ' shart_gozare collects extra clauses for the record-selection formula. It stays empty
            ' when ComboBox29 is at neither index 0 nor 1 and no amount range is given.
            Dim shart_gozare = ""
            ' Index 0 keeps rows where abs((mab_bad + mab_bada) - (mab_bas + mab_basa)) is above
            ' zero. For example, 500 + 200 against 300 + 400 gives 0, so that row is dropped here
            ' but kept under index 1 on the next line.
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Kol.ComboBox29.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            ' The amount range applies only when both boxes are above zero once commas are
            ' removed. VB's And evaluates both CDec calls, so both boxes must hold text CDec can
            ' convert. With "1,000" and "5,000" this appends " and abs(...) in 1000 to 5000 ".
            If CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Kol.TextBox10.Text), ",", "")) & " "
            ' The base clause drops rows where all four amount fields are zero. Every clause in
            ' shart_gozare starts with " and ", so it joins directly after the closing
            ' parenthesis.
            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare

            ' Form_gozaresh is one viewer form shared by all branches. ShowDialog blocks here
            ' until the user closes it.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            ' The report source is cleared before Close and Dispose, so the shared viewer is not
            ' left holding a disposed report when a later branch or caller shows it again.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If
        ' Branch for Form_Taraze_Moein. It repeats the Kol branch step by step, reading the
        ' same-named controls on Form_Taraze_Moein, and changes only the noe title.
        If Form_Taraze_Moein.Visible = True Then
            Dim rpt As New taraz_asli_6
            ' Same flag bracketing as the Kol branch: True across reset_table6 and seting, then
            ' False.
            chap_samat = True
            reset_table6()
            rpt.SetDataSource(table)

            seting(rpt)
            chap_samat = False
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حسابهاي معین")
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Moein.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Moein.TextBox2.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Moein.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Moein.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Moein.TextBox5.Text))
            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Moein.TextBox7.Text))
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Moein.TextBox6.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Moein.TextBox8.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Moein.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Moein.TextBox10.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Moein.ComboBox2.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())
            ' The filter clauses are rebuilt from an empty string in each branch, so clauses from
            ' an earlier branch never carry over.
            Dim shart_gozare = ""
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Moein.ComboBox29.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            ' TextBox9 and TextBox10 serve both as the printed mablag_az and mablag_ta parameters
            ' and as the limits of this range.
            If CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Moein.TextBox10.Text), ",", "")) & " "
            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If

        ' Form_Taraze_Tafzili leads to one of two branches depending on ComboBox1: index 0 here,
        ' index 1 in the next block. If ComboBox1 is at any other index, or has no selection (-1),
        ' neither block runs.
        If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 0 Then
            Dim rpt As New taraz_asli_6
            chap_samat = True
            reset_table6()
            rpt.SetDataSource(table)

            seting(rpt)
            chap_samat = False
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            ' The trailing 1 in this title is what sets the index 0 report apart from the index 1
            ' report. The data and filters are otherwise built the same way.
            rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حسابهاي تفصیلی1")
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))
            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            Dim shart_gozare = ""
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            ' Same range rule as the other branches: both amounts must be above zero, or no range
            ' clause is added.
            If CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) & " "
            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If

        ' Second Tafzili choice. It follows the previous block's steps, with ComboBox1 at index 1.
        If Form_Taraze_Tafzili.Visible = True And Form_Taraze_Tafzili.ComboBox1.SelectedIndex = 1 Then
            Dim rpt As New taraz_asli_6

            chap_samat = True
            reset_table6()
            rpt.SetDataSource(table)

            seting(rpt)
            chap_samat = False
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            ' The trailing 2 in this title is the only parameter value that differs from the index
            ' 0 block.
            rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حسابهاي تفصیلی2")
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Tafzili.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Tafzili.TextBox2.Text))

            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Tafzili.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Tafzili.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Tafzili.TextBox5.Text))
            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Tafzili.TextBox7.Text))
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Tafzili.TextBox6.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Tafzili.TextBox8.Text))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Tafzili.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Tafzili.TextBox10.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Tafzili.ComboBox2.Text))

            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            Dim shart_gozare = ""
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Tafzili.ComboBox29.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            ' Both amount boxes are converted even when the first one is zero, because And does
            ' not short-circuit.
            If CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Tafzili.TextBox10.Text), ",", "")) & " "
            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare


            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If

        ' Form_Taraze_Jame builds the same parameters and formula as the other branches but uses
        ' different controls: tT13 to tT18, cT2, cT3 and the t-prefixed boxes take the place of
        ' TextBox1 to TextBox10, ComboBox2 and ComboBox29.
        If Form_Taraze_Jame.Visible = True Then
            ' This is the only branch that uses the taraz_asli_6jame report class. It still
            ' receives the same table and parameter names.
            Dim rpt As New taraz_asli_6jame

            chap_samat = True
            reset_table6()
            rpt.SetDataSource(table)

            seting(rpt)
            chap_samat = False
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني جامع")
            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Jame.tT13.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Jame.tT14.Text))

            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Jame.tT15.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Jame.tT16.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            ' Each end of the account range is built by joining three parts: code_h_as with the
            ' t59 and t11 text for the lower end, and code_h_ta with t510 and t12 for the upper
            ' end. Trim then removes only the outer spaces of the joined string.
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Jame.code_h_as & Form_Taraze_Jame.t59.Text & Form_Taraze_Jame.t11.Text))
            rpt.SetParameterValue("ta_hesab", Trim(Form_Taraze_Jame.code_h_ta & Form_Taraze_Jame.t510.Text & Form_Taraze_Jame.t12.Text))
            ' The account names come from the form members name_h_as and name_h_ta, not from text
            ' boxes.
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Jame.name_h_as))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Jame.name_h_ta))
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Jame.tT17.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Jame.tT18.Text))
            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Jame.cT2.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            Dim shart_gozare = ""
            ' cT3 plays the role ComboBox29 plays elsewhere: index 0 keeps rows with a nonzero
            ' difference, index 1 keeps rows where the difference is zero.
            If Form_Taraze_Jame.cT3.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Jame.cT3.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            ' tT17 and tT18 feed both the mablag parameters above and this range clause.
            If CDec(Replace(Trim(Form_Taraze_Jame.tT17.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Jame.tT18.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Jame.tT17.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Jame.tT18.Text), ",", "")) & " "

            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If

        ' Form_Taraze_Vabaste_Hesab supplies one account rather than a range, so ta_hesab and
        ' name_hesab_ta are passed as empty strings below.
        If Form_Taraze_Vabaste_Hesab.Visible = True Then
            Dim rpt As New taraz_asli_6

            chap_samat = True
            reset_table6()
            rpt.SetDataSource(table)

            seting(rpt)
            chap_samat = False
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            ' Tag is compared as text. "0" picks the first title and any other value picks the
            ' second. Both titles end with the trimmed ComboBox1 text.
            If Form_Taraze_Vabaste_Hesab.Tag = "0" Then
                rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حساب وابسطه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))

            Else
                rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حساب مراکز هزینه سطح " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If

            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste_Hesab.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste_Hesab.TextBox2.Text))

            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste_Hesab.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste_Hesab.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            rpt.SetParameterValue("az_hesab", Trim(Form_Taraze_Vabaste_Hesab.TextBox5.Text))
            ' The upper end has empty values, so the report shows only the lower account for this
            ' form.
            rpt.SetParameterValue("ta_hesab", "")
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox6.Text))
            rpt.SetParameterValue("name_hesab_ta", "")
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text))

            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste_Hesab.ComboBox2.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            Dim shart_gozare = ""
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Vabaste_Hesab.ComboBox29.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            If CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox9.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Vabaste_Hesab.TextBox10.Text), ",", "")) & " "
            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare

            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If

        ' Form_Taraze_Vabaste11 is the only branch that queries the database for the ends of its
        ' account range. The local strings az_hesab and ta_hesab are filled before they become
        ' parameters.
        If Form_Taraze_Vabaste11.Visible = True Then
            Dim rpt As New taraz_asli_6
            Dim az_hesab As String
            Dim ta_hesab As String

            chap_samat = True
            reset_table6()
            rpt.SetDataSource(table)

            seting(rpt)
            chap_samat = False
            If dt_amzakonande.Rows.Count > 0 Then
                rpt.SetParameterValue("AmzakonandeTaraz", dt_amzakonande.Rows(0)(0))
            Else
                rpt.SetParameterValue("AmzakonandeTaraz", 0)
            End If
            rpt.SetParameterValue("shercat", Trim(name_shercat))
            ' As in the previous branch, Tag = "0" picks the first title text and any other value
            ' picks the second.
            If Form_Taraze_Vabaste11.Tag = "0" Then
                rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حسابهاي وابسته " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            Else
                rpt.SetParameterValue("noe", "تراز آزمايشي شش ستوني حسابهاي مراکز هزینه " & Trim(Form_Taraze_Vabaste_Hesab.ComboBox1.Text))
            End If

            rpt.SetParameterValue("code_s_min", Val(Form_Taraze_Vabaste11.TextBox1.Text))
            rpt.SetParameterValue("code_s_max", Val(Form_Taraze_Vabaste11.TextBox2.Text))

            rpt.SetParameterValue("date_s_min", Trim(Form_Taraze_Vabaste11.TextBox3.Text))
            rpt.SetParameterValue("date_s_max", Trim(Form_Taraze_Vabaste11.TextBox4.Text))
            rpt.SetParameterValue("tarikh", Trim(date_roze))
            ' az_hesab and ta_hesab default to the group code text. They are replaced by a looked-up account
            ' code only when the matching code_m box is filled in.
            az_hesab = Trim(Form_Taraze_Vabaste11.TextBox9.Text)
            ta_hesab = Trim(Form_Taraze_Vabaste11.TextBox11.Text)
            ' The lookup matches code_hasabvabaste on the five company keys, id_salmali, the group
            ' from TextBox9, and the code_m, code_m1, code_m2 and code_m3 values from TextBoxX3,
            ' t1, t2 and t3. Val turns any empty box among these into 0.
            If Form_Taraze_Vabaste11.TextBoxX3.Text.Trim() <> "" Then
                az_hesab = objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox9.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX3.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t1.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t2.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t3.Text) & "  ", ClsFunction.DataType.[String])
            End If
            ' The upper end repeats the lookup with TextBox11 as the group and TextBoxX4, t4, t5
            ' and t6 as the code_m parts. It runs only when TextBoxX4 is not blank.
            If Form_Taraze_Vabaste11.TextBoxX4.Text.Trim() <> "" Then
                ta_hesab = objDbfunctions.FunQry("select code_h from code_hasabvabaste where   code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & id_salmali & " and code_groh =" & Val(Form_Taraze_Vabaste11.TextBox11.Text) & "  and code_m =" & Val(Form_Taraze_Vabaste11.TextBoxX4.Text) & "   and code_m1 =" & Val(Form_Taraze_Vabaste11.t4.Text) & "   and code_m2 =" & Val(Form_Taraze_Vabaste11.t5.Text) & "   and code_m3 =" & Val(Form_Taraze_Vabaste11.t6.Text) & "  ", ClsFunction.DataType.[String])
            End If
            rpt.SetParameterValue("az_hesab", az_hesab)
            rpt.SetParameterValue("ta_hesab", ta_hesab)
            ' The names come from TextBox10 and TextBox12 even when the codes above were replaced
            ' by looked-up values.
            rpt.SetParameterValue("name_hesab_az", Trim(Form_Taraze_Vabaste11.TextBox10.Text))
            rpt.SetParameterValue("name_hesab_ta", Trim(Form_Taraze_Vabaste11.TextBox12.Text))
            ' Here the amount boxes are TextBox19 and TextBox13. They also set the range clause
            ' below.
            rpt.SetParameterValue("mablag_az", Trim(Form_Taraze_Vabaste11.TextBox19.Text))
            rpt.SetParameterValue("mablag_ta", Trim(Form_Taraze_Vabaste11.TextBox13.Text))

            rpt.SetParameterValue("noe_sanad", Trim(Form_Taraze_Vabaste11.ComboBox2.Text))
            rpt.SetParameterValue("moshakhasat", name_a & Environment.NewLine & name_sh & Environment.NewLine & name_b & Environment.NewLine & name_da)
            rpt.SetParameterValue("sal", ClsFunction.salmali())

            Dim shart_gozare = ""
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) >0 "
            If Form_Taraze_Vabaste11.ComboBox29.SelectedIndex = 1 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) =0 "
            ' For example, TextBox19 "2,500" and TextBox13 "10,000" add " and abs(...) in 2500 to
            ' 10000 ". If either box is "0", no clause is added.
            If CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) > 0 And CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) > 0 Then shart_gozare &= " and   abs(({taraz.mab_bad}+{taraz.mab_bada})- ({taraz.mab_bas}+{taraz.mab_basa})) in " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox19.Text), ",", "")) & " to " & CDec(Replace(Trim(Form_Taraze_Vabaste11.TextBox13.Text), ",", "")) & " "
            rpt.RecordSelectionFormula = "({taraz.mab_bad}<>0 or {taraz.mab_bas}<>0 or {taraz.mab_bada}<>0 or {taraz.mab_basa}<>0 ) " & shart_gozare

            ' Same viewer sequence as every other branch: show modally, detach the report, then
            ' close and dispose it.
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rpt.Close()
            rpt.Dispose()
        End If

    End Sub

End Class
