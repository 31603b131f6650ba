' Builds a Crystal Reports record selection formula from the filter boxes on
' Form_filter_check_v_ma and shows the Daftare_cheke_m_vagozari report with it. print_va sets each
' of s1 to s12 to one " and (...)" clause or to an empty string. Every call rewrites all twelve,
' so a cleared box drops its clause. The clauses are appended to a base condition on codesalmali,
' and the report is handed to the viewer on Form_gozaresh, which is then shown modally.
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    Private Sub print_va()

        ' Commas are stripped before Val because Val stops at the first comma: Val("1,200,000") is
        ' 1, but after stripping it is 1200000. The amount range is added when both boxes are
        ' filled in, so a zero lower bound still limits the amounts.
        If Trim(My.Forms.Form_filter_check_v_ma.TextBox5.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox33.Text) <> "" Then
            s1 = " and ({chek_vagozarshode_moshtary.mablag} in " & (Val(Replace(Trim(My.Forms.Form_filter_check_v_ma.TextBox5.Text), ",", ""))) & " to  " & (Val(Replace(Trim(My.Forms.Form_filter_check_v_ma.TextBox33.Text), ",", ""))) & ")"
        Else
            s1 = ""
        End If

        ' A range clause is added only when both of its boxes have text. If just one box is
        ' filled, that field is left unfiltered.
        If Trim(My.Forms.Form_filter_check_v_ma.TextBox3.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox32.Text) <> "" Then
            s2 = " and ({chek_vagozarshode_moshtary.sh_chek} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox3.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox32.Text)) & ")"
        Else
            s2 = ""
        End If

        ' ShowDamsiToMiladi is used only to check that both entries are valid dates. The formula
        ' itself gets the trimmed original text in quotes, not the converted value.
        If IsDate(ShamsiToMiladi(My.Forms.Form_filter_check_v_ma.TextBox6.Text)) And IsDate(ShamsiToMiladi(My.Forms.Form_filter_check_v_ma.TextBox31.Text)) Then
            s3 = " and ({chek_vagozarshode_moshtary.date_chek} in '" & (Trim(My.Forms.Form_filter_check_v_ma.TextBox6.Text)) & "' to  '" & (Trim(My.Forms.Form_filter_check_v_ma.TextBox31.Text)) & "')"
        Else
            s3 = ""


        End If

        ' The account-number match applies only while the bank-name box is empty, so a filled bank
        ' name replaces this filter instead of adding to it. Single quotes are doubled so the
        ' typed text cannot close the quoted literal, and the surrounding * wildcards make it a
        ' contains match.
        If Trim(My.Forms.Form_filter_check_v_ma.TextBox24.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox1.Text) = "" Then
            s4 = " and ({chek_vagozarshode_moshtary.sh_jari} like '*" & Replace(Trim(My.Forms.Form_filter_check_v_ma.TextBox24.Text), "'", "''") & "*')"
        Else
            s4 = ""
        End If

        ' The bank name is matched the same way whenever it is filled, regardless of the
        ' account-number box.
        If Trim(My.Forms.Form_filter_check_v_ma.TextBox1.Text) <> "" Then
            s5 = " and ({chek_vagozarshode_moshtary.name_bang} like '*" & Replace(Trim(My.Forms.Form_filter_check_v_ma.TextBox1.Text), "'", "''") & "*')"
        Else
            s5 = ""
        End If

        ' This is the same validity check as the check-date range, applied to date_daryaft with
        ' TextBox8 as the start and TextBox29 as the end.
        If IsDate(ShamsiToMiladi(My.Forms.Form_filter_check_v_ma.TextBox8.Text)) And IsDate(ShamsiToMiladi(My.Forms.Form_filter_check_v_ma.TextBox29.Text)) Then
            s6 = " and ({chek_vagozarshode_moshtary.date_daryaft} in '" & (Trim(My.Forms.Form_filter_check_v_ma.TextBox8.Text)) & "' to  '" & (Trim(My.Forms.Form_filter_check_v_ma.TextBox29.Text)) & "')"
        Else
            s6 = ""

        End If

        If Trim(My.Forms.Form_filter_check_v_ma.TextBox20.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox17.Text) <> "" Then
            s7 = " and ({chek_vagozarshode_moshtary.daryaft} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox20.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox17.Text)) & ")"
        Else
            s7 = ""

        End If

        If Trim(My.Forms.Form_filter_check_v_ma.TextBox30.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox14.Text) <> "" Then
            s8 = " and ({chek_vagozarshode_moshtary.sanad_daryaft} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox30.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox14.Text)) & ")"
        Else
            s8 = ""
        End If

        If Trim(My.Forms.Form_filter_check_v_ma.TextBox9.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox25.Text) <> "" Then
            s9 = " and ({chek_vagozarshode_moshtary.code_pay} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox9.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox25.Text)) & ")"
        Else
            s9 = ""

        End If

        If Trim(My.Forms.Form_filter_check_v_ma.TextBox15.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox21.Text) <> "" Then
            s10 = " and ({chek_vagozarshode_moshtary.code_daryaft} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox15.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox21.Text)) & ")"
        Else
            s10 = ""

        End If

        If Trim(My.Forms.Form_filter_check_v_ma.TextBox18.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox19.Text) <> "" Then
            ' The lower bound comes from TextBox19 and the upper bound from TextBox18, the reverse
            ' of the order in the If test. With TextBox19 = 10 and TextBox18 = 50, the clause
            ' reads "in 10 to  50".
            s11 = " and ({chek_vagozarshode_moshtary.sanad_pay} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox19.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox18.Text)) & ")"
        Else
            s11 = ""

        End If

        If Trim(My.Forms.Form_filter_check_v_ma.TextBox22.Text) <> "" And Trim(My.Forms.Form_filter_check_v_ma.TextBox13.Text) <> "" Then
            ' In the same way, the pay range takes its lower bound from TextBox13 and its upper
            ' bound from TextBox22.
            s12 = " and ({chek_vagozarshode_moshtary.pay} in " & (Val(My.Forms.Form_filter_check_v_ma.TextBox13.Text)) & " to  " & (Val(My.Forms.Form_filter_check_v_ma.TextBox22.Text)) & ")"
        Else
            s12 = ""
        End If

        Dim rpt As New Daftare_cheke_m_vagozari
        seting(rpt, "", "", "", "")
        ' seting runs on the new report before the formula is assigned. Each non-empty sN then
        ' narrows the codesalmali selection further. For example, with only s1 set, the formula is
        ' the salmali condition followed by " and ({chek_vagozarshode_moshtary.mablag} in 1200000
        ' to  5000000)".
        rpt.RecordSelectionFormula = "{chek_vagozarshode_moshtary.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12

        My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        ' ShowDialog blocks until the report window is closed, so print_va returns only after the
        ' user dismisses it.
        My.Forms.Form_gozaresh.ShowDialog()
    End Sub

End Class
