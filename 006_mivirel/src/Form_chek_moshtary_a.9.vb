' Builds Crystal Reports record-selection formulas from the filter boxes of two filter forms and
' shows the chosen check report in the shared Form_gozaresh viewer. Each routine turns every
' filled filter into an " and (...)" clause held in the s variables, then joins them after a
' salmali condition on codesalmali. A clause can be a numeric range needing both boxes, a date
' range whose two Shamsi dates must both convert, or a substring match from one box. The report is
' created, passed to seting, given its formula, and only then shown.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Filters the chek_nazde_bank report from Form_filter_chek_n_b_ma; all eleven clauses are
    ''' computed before the report object exists, so the formula is complete when it is assigned.
    ''' </summary>
    Private Sub print_n_b()
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox5.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox33.Text) <> "" Then
            ' Commas are stripped because Val stops at the first character that cannot be part of
            ' a number: "1,250,000" would give 1, while after Replace it gives 1250000. Crystal's
            ' "in a to b" includes both ends.
            s1 = " and ({chek_nazde_bank.mablag} in " & Val(Replace(Form_filter_chek_n_b_ma.TextBox5.Text, ",", "")) & " to  " & Val(Replace(Form_filter_chek_n_b_ma.TextBox33.Text, ",", "")) & ")"
        Else
            ' s1 is not declared in this method, so it keeps its value between calls; resetting it
            ' here stops a clause from an earlier run staying in the formula.
            s1 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox3.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox32.Text) <> "" Then
            ' No comma stripping here, so Val reads only the leading digits of each box, and
            ' non-numeric text gives 0.
            s2 = " and ({chek_nazde_bank.sh_chek} in " & Val(Form_filter_chek_n_b_ma.TextBox3.Text) & " to  " & Val(Form_filter_chek_n_b_ma.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If
        '*******************

        If IsDate(ShamsiToMiladi(Form_filter_chek_n_b_ma.TextBox6.Text)) And IsDate(ShamsiToMiladi(Form_filter_chek_n_b_ma.TextBox31.Text)) Then
            ' The dates are only checked by converting them to Gregorian; the clause itself
            ' compares the trimmed Shamsi text as quoted strings. If either box fails to convert,
            ' the whole date filter is dropped, not just one bound.
            s3 = " and ({chek_nazde_bank.date_chek} in '" & Trim(Form_filter_chek_n_b_ma.TextBox6.Text) & "' to  '" & Trim(Form_filter_chek_n_b_ma.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox24.Text) <> "" Then
            ' One box is enough here; the asterisks are Crystal wildcards on both sides, so "12"
            ' matches any account number containing 12 anywhere.
            s4 = " and ({chek_nazde_bank.sh_jari} like '*" & Trim(Form_filter_chek_n_b_ma.TextBox24.Text) & "*')"
        Else
            s4 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox1.Text) <> "" Then
            s5 = " and ({chek_nazde_bank.name_bang} like '*" & Trim(Form_filter_chek_n_b_ma.TextBox1.Text) & "*')"
        Else
            s5 = ""
        End If
        '*******************

        If IsDate(ShamsiToMiladi(Form_filter_chek_n_b_ma.TextBox8.Text)) And IsDate(ShamsiToMiladi(Form_filter_chek_n_b_ma.TextBox29.Text)) Then
            ' Same rule as the check-date clause: both boxes must hold convertible dates, and the
            ' Shamsi text is compared as strings.
            s6 = " and ({chek_nazde_bank.date_daryaft} in '" & Trim(Form_filter_chek_n_b_ma.TextBox8.Text) & "' to  '" & Trim(Form_filter_chek_n_b_ma.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox20.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox17.Text) <> "" Then
            ' Only this pair and the other range pairs below need both boxes filled; a single
            ' bound adds no clause at all.
            s7 = " and ({chek_nazde_bank.daryaft} in " & Val(Form_filter_chek_n_b_ma.TextBox20.Text) & " to  " & Val(Form_filter_chek_n_b_ma.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox30.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox14.Text) <> "" Then
            s8 = " and ({chek_nazde_bank.sanad_daryaft} in " & Val(Form_filter_chek_n_b_ma.TextBox30.Text) & " to  " & Val(Form_filter_chek_n_b_ma.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox9.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox25.Text) <> "" Then
            s9 = " and ({chek_nazde_bank.code_pay} in " & Val(Form_filter_chek_n_b_ma.TextBox9.Text) & " to  " & Val(Form_filter_chek_n_b_ma.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox77.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox63.Text) <> "" Then
            s10 = " and ({chek_nazde_bank.code_bank} in " & Val(Form_filter_chek_n_b_ma.TextBox77.Text) & " to  " & Val(Form_filter_chek_n_b_ma.TextBox63.Text) & ")"
        Else
            s10 = ""
        End If
        '*******************

        If Trim(Form_filter_chek_n_b_ma.TextBox28.Text) <> "" And Trim(Form_filter_chek_n_b_ma.TextBox12.Text) <> "" Then
            s11 = " and ({chek_nazde_bank.sanad_darjaryan} in " & Val(Form_filter_chek_n_b_ma.TextBox28.Text) & " to  " & Val(Form_filter_chek_n_b_ma.TextBox12.Text) & ")"
        Else
            s11 = ""
        End If
        '*******************

        Dim rp As New Daftare_cheke_m_bank
        seting(rp, "", "", "", "")
        ' Each clause begins with " and ", so empty ones vanish from the join. With codesalmali 3
        ' and only amounts 1000 to 5000 set, the formula is {chek_nazde_bank.salmali}=3 and
        ' ({chek_nazde_bank.mablag} in 1000 to  5000).
        rp.RecordSelectionFormula = "{chek_nazde_bank.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11
        Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        ' ShowDialog is modal, so this method returns only after the viewer form is closed.
        Form_gozaresh.ShowDialog()
    End Sub
    ''' <summary>
    ''' Filters the chek_vosoly_moshtary report from Form_filter_check_vo_ma with the same clause
    ''' rules as print_n_b, plus ranges on code_sandog, sanad_nagde and sanad_vosol, giving fourteen
    ''' clauses.
    ''' </summary>
    Private Sub print_vosol()
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox5.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox33.Text) <> "" Then
            ' As in print_n_b, the amount range is added only when both bounds are filled in,
            ' so a zero lower bound still limits the amounts.
            s1 = " and ({chek_vosoly_moshtary.mablag} in " & Val(Replace(Trim(Form_filter_check_vo_ma.TextBox5.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_check_vo_ma.TextBox33.Text), ",", "")) & ")"
        Else
            s1 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox3.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox32.Text) <> "" Then
            s2 = " and ({chek_vosoly_moshtary.sh_chek} in " & Val(Form_filter_check_vo_ma.TextBox3.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox32.Text) & ")"
        Else
            s2 = ""
        End If
        '*******************

        If IsDate(ShamsiToMiladi(Form_filter_check_vo_ma.TextBox6.Text)) And IsDate(ShamsiToMiladi(Form_filter_check_vo_ma.TextBox31.Text)) Then
            ' Both dates must convert through ShamsiToMiladi for the clause to be added; the
            ' comparison then uses the trimmed Shamsi text as strings.
            s3 = " and ({chek_vosoly_moshtary.date_chek} in '" & Trim(Form_filter_check_vo_ma.TextBox6.Text) & "' to  '" & Trim(Form_filter_check_vo_ma.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox24.Text) <> "" Then
            ' Single-box substring match; the asterisks let the text appear anywhere in the
            ' account number.
            s4 = " and ({chek_vosoly_moshtary.sh_jari} like '*" & Trim(Form_filter_check_vo_ma.TextBox24.Text) & "*')"
        Else
            s4 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox1.Text) <> "" Then
            s5 = " and ({chek_vosoly_moshtary.name_bang} like '*" & Trim(Form_filter_check_vo_ma.TextBox1.Text) & "*')"
        Else
            s5 = ""
        End If
        '*******************

        If IsDate(ShamsiToMiladi(Form_filter_check_vo_ma.TextBox8.Text)) And IsDate(ShamsiToMiladi(Form_filter_check_vo_ma.TextBox29.Text)) Then
            s6 = " and ({chek_vosoly_moshtary.date_daryaft} in '" & Trim(Form_filter_check_vo_ma.TextBox8.Text) & "' to  '" & Trim(Form_filter_check_vo_ma.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox20.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox17.Text) <> "" Then
            ' Val turns each bound into a number without stripping commas, so only leading digits
            ' count.
            s7 = " and ({chek_vosoly_moshtary.dryaft} in " & Val(Form_filter_check_vo_ma.TextBox20.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox30.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox14.Text) <> "" Then
            s8 = " and ({chek_vosoly_moshtary.sanad_daryaft} in " & Val(Form_filter_check_vo_ma.TextBox30.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox9.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox25.Text) <> "" Then
            s9 = " and ({chek_vosoly_moshtary.code_pay} in " & Val(Form_filter_check_vo_ma.TextBox9.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox15.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox21.Text) <> "" Then
            ' The extra leading space is harmless, since the formula only needs whitespace before
            ' "and".
            s10 = "  and ({chek_vosoly_moshtary.code_sandog} in " & Val(Form_filter_check_vo_ma.TextBox15.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox21.Text) & ")"
        Else
            s10 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox63.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox77.Text) <> "" Then
            ' In this form TextBox63 supplies the lower bound and TextBox77 the upper, the
            ' opposite order from the bank-check filter.
            s11 = "  and ({chek_vosoly_moshtary.code_bank} in " & Val(Form_filter_check_vo_ma.TextBox63.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox77.Text) & ")"
        Else
            s11 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox28.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox12.Text) <> "" Then
            s12 = " and ({chek_vosoly_moshtary.sanad_nagde} in " & Val(Form_filter_check_vo_ma.TextBox28.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox12.Text) & ")"
        Else
            s12 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox26.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox11.Text) <> "" Then
            s13 = " and ({chek_vosoly_moshtary.sanad_darjaryan} in " & Val(Form_filter_check_vo_ma.TextBox26.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox11.Text) & ")"
        Else
            s13 = ""
        End If
        '*******************

        If Trim(Form_filter_check_vo_ma.TextBox36.Text) <> "" And Trim(Form_filter_check_vo_ma.TextBox7.Text) <> "" Then
            ' Like every range here, both boxes must be non-blank after Trim before the clause is
            ' built.
            s14 = " and ({chek_vosoly_moshtary.sanad_vosol} in " & Val(Form_filter_check_vo_ma.TextBox36.Text) & " to  " & Val(Form_filter_check_vo_ma.TextBox7.Text) & ")"
        Else
            s14 = ""
        End If

        Dim rp As New Daftare_cheke_m_vosoli
        seting(rp, "", "", "", "")
        ' s1 through s14 are all assigned on every path above, so the joined formula holds only
        ' this call's filters, led by the salmali condition.
        rp.RecordSelectionFormula = "{chek_vosoly_moshtary.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14
        Form_gozaresh.CrystalReportViewer1.ReportSource = rp
        ' The viewer shows rp modally; control returns here when the user closes it.
        Form_gozaresh.ShowDialog()
    End Sub
End Class
