' Turns the contents of the check-filter form into a Crystal Reports record selection formula and
' shows the resulting report. print_b reads each pair of bound boxes on Form_filter_check_b_m_a,
' builds one " and (...)" clause per filled filter into s1 through s15, then joins them after the
' salmali test on codesalmali. The fifteen clause strings are not declared in the method, and both
' branches of every test assign one, so each call overwrites all of them before they are joined.
' Once the formula is set, the report object becomes the source of the viewer on Form_gozaresh,
' which is then opened modally.
Partial Public Class Form_chek_moshtary_a
    Inherits System.Windows.Forms.Form

    Private Sub print_b()

        ' Thousands separators are stripped before Val, so "1,500,000" becomes 1500000. The amount
        ' range is added when both boxes are filled in, so a zero lower bound still limits it.
        If Trim(Form_filter_check_b_m_a.TextBox5.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox33.Text) <> "" Then
            s1 = " and ({chek_bargashty.mablag} in " & Val(Replace(Trim(Form_filter_check_b_m_a.TextBox5.Text), ",", "")) & " to  " & Val(Replace(Trim(Form_filter_check_b_m_a.TextBox33.Text), ",", "")) & ")"

        Else
            s1 = ""

        End If

        ' Numeric ranges go through Val, which reads leading digits and gives 0 for text with
        ' none, so "12a" becomes 12. Crystal's "in a to b" range includes both ends.
        If Trim(Form_filter_check_b_m_a.TextBox3.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox32.Text) <> "" Then

            s2 = " and ({chek_bargashty.sh_chek} in " & Val(Form_filter_check_b_m_a.TextBox3.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox32.Text) & ")"
        Else
            s2 = ""

        End If
        'tarikh
        If (IsDate(ShamsiToMiladi(Form_filter_check_b_m_a.TextBox6.Text)) And IsDate(ShamsiToMiladi(Form_filter_check_b_m_a.TextBox31.Text))) Then
            s3 = " and ({chek_bargashty.date_chek} in '" & Trim(Form_filter_check_b_m_a.TextBox6.Text) & "' to  '" & Trim(Form_filter_check_b_m_a.TextBox31.Text) & "')"
        Else
            s3 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox24.Text) <> "" Then

            ' Single quotes are doubled so the input stays inside the quoted literal, and the * on
            ' each side lets like match the text anywhere in sh_jari, so "12" matches "3124".
            s4 = " and ({chek_bargashty.sh_jari} like '*" & Replace(Trim(Form_filter_check_b_m_a.TextBox24.Text), "'", "''") & "*')"
        Else
            s4 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox1.Text) <> "" Then

            ' Same contains-match and quote doubling as above, applied to name_bang.
            s5 = " and ({chek_bargashty.name_bang} like  '*" & Replace(Trim(Form_filter_check_b_m_a.TextBox1.Text), "'", "''") & "*')"

        Else
            s5 = ""
        End If

        'tarikh daryafat
        If (IsDate(ShamsiToMiladi(Form_filter_check_b_m_a.TextBox8.Text)) And IsDate(ShamsiToMiladi(Form_filter_check_b_m_a.TextBox29.Text))) Then
            s6 = " and ({chek_bargashty.date_daryaft} in '" & Trim(Form_filter_check_b_m_a.TextBox8.Text) & "' to  '" & Trim(Form_filter_check_b_m_a.TextBox29.Text) & "')"
        Else
            s6 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox20.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox17.Text) <> "" Then

            s7 = " and ({chek_bargashty.daryaft} in " & Val(Form_filter_check_b_m_a.TextBox20.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox17.Text) & ")"
        Else
            s7 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox30.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox14.Text) <> "" Then

            s8 = " and ({chek_bargashty.sanad_daryaft} in " & Val(Form_filter_check_b_m_a.TextBox30.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox14.Text) & ")"
        Else
            s8 = ""
        End If

        ' This range is skipped when either bound is zero, not just when it is blank.
        If (Val(Form_filter_check_b_m_a.TextBox9.Text) <> 0 And Val(Form_filter_check_b_m_a.TextBox25.Text) <> 0) Then
            s9 = " and ({chek_bargashty.code_pay} in " & Val(Form_filter_check_b_m_a.TextBox9.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox25.Text) & ")"
        Else
            s9 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox15.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox21.Text) <> "" Then

            s10 = " and ({chek_bargashty.code_daryaft} in " & Val(Form_filter_check_b_m_a.TextBox15.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox21.Text) & ")"
        Else
            s10 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox18.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox19.Text) <> "" Then

            s11 = " and ({chek_bargashty.sanad_pardakht} in " & Val(Form_filter_check_b_m_a.TextBox18.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox19.Text) & ")"
        Else
            s11 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox22.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox13.Text) <> "" Then

            s12 = " and ({chek_bargashty.pardakht} in " & Val(Form_filter_check_b_m_a.TextBox22.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox13.Text) & ")"
        Else
            s12 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox28.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox12.Text) <> "" Then

            s13 = " and ({chek_bargashty.sanad_darjaryan} in " & Val(Form_filter_check_b_m_a.TextBox28.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox12.Text) & ")"
        Else
            s13 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox26.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox11.Text) <> "" Then

            s14 = " and ({chek_bargashty.sanad_bargasht} in " & Val(Form_filter_check_b_m_a.TextBox26.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox11.Text) & ")"
        Else
            s14 = ""
        End If

        If Trim(Form_filter_check_b_m_a.TextBox77.Text) <> "" And Trim(Form_filter_check_b_m_a.TextBox63.Text) <> "" Then

            s15 = " and  ({chek_bargashty.code_bank} in " & Val(Form_filter_check_b_m_a.TextBox77.Text) & " to  " & Val(Form_filter_check_b_m_a.TextBox63.Text) & ")"
        Else
            s15 = ""
        End If
        ' A new report instance is made on every call, so the formula set below does not carry
        ' over into later prints.
        Dim r As New Daftare_cheke_m_bargashti

        rep_set.seting(r, "", "", "", "")

        ' The salmali test always leads and every clause starts with " and ", so empty clauses add
        ' nothing; with codesalmali 5 and only the amount boxes filled as 1,500,000 and 2,000,000
        ' the formula is {chek_bargashty.salmali}=5 and ({chek_bargashty.mablag} in 1500000 to
        ' 2000000).
        r.RecordSelectionFormula = "{chek_bargashty.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s9 & s10 & s11 & s12 & s13 & s14 & s15


        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        ' ShowDialog keeps print_b waiting until the viewer form is closed.
        Form_gozaresh.ShowDialog()

    End Sub

End Class
