' Builds and shows a Crystal Reports report of havale_a records, filtered by the range fields on
' this form. print_havale_a turns each filled pair of inputs into a selection fragment, s1 to s8,
' each starting with " and" or left empty. It then joins them onto a base filter for noe 'a' and
' the current codesalmali. The item picked in c1 chooses one of three report classes, each given
' the same parameters. The report is shown modally in Form_gozaresh's viewer, then detached and
' disposed.
Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

#Region ""


#End Region

#Region "glavay_havale_anbar"

    ''' <summary>
    ''' The fragments and the code_g_k/code_k_k values are not locals, so each call overwrites
    ''' whatever the previous call left in s1 to s8.
    ''' </summary>
    Private Sub print_havale_a()

        ' Val gives 0 for blank or non-numeric text, so a zero bound on either side drops the
        ' filter; t5 = 10 and t6 = 25 gives " and {havale_a.code_h} in 10 to 25".
        If Val(t5.Text) <> 0 And Val(t6.Text) <> 0 Then
            s1 = " and {havale_a.code_h} in " & Val(t5.Text) & " to " & Val(t6.Text) & ""
        Else
            s1 = ""
        End If

        ' The Shamsi dates are only converted to check that they are valid; the formula compares
        ' the typed Shamsi text itself as a quoted string range.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t7.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t8.Text))) Then
            s2 = " and {havale_a.date}  in '" & Trim(t7.Text) & "' to  '" & Trim(t8.Text) & "'"
        Else
            s2 = ""
        End If

        ' s3 is empty on both paths, so TextBox10 and TextBox8 reach the report only as the
        ' sand_as/sanad_ta parameters.
        If Trim(TextBox10.Text) <> "" And Trim(TextBox8.Text) <> "" Then
            s3 = ""
        Else
            s3 = ""
        End If

        ' In t9 and t11, the first three characters are matched against code_k_m and the remainder
        ' against code_m_m; "012345" gives code_k_m 12 and code_m_m 345.
        If Trim(Mid(Trim(t9.Text), 1, 3)) <> "" And Trim(Mid(Trim(t11.Text), 1, 3)) <> "" And Trim(Mid(Trim(t9.Text), 4)) <> "" And Trim(Mid(Trim(t11.Text), 4)) <> "" Then
            ' Same leading code on both ends: the range is inside one code_k_m, so "012005" to
            ' "012030" needs code_k_m = 12 with code_m_m from 5 to 30.
            If Trim(Mid(Trim(t9.Text), 1, 3)) = Trim(Mid(Trim(t11.Text), 1, 3)) Then
                s4 = " and (( {havale_a.code_k_m}= " & Val(Mid(Trim(t9.Text), 1, 3)) & " and {havale_a.code_m_m} >=" & Val(Mid(Trim(t9.Text), 4)) & ") and ( {havale_a.code_k_m}  =" & Val(Mid(Trim(t11.Text), 1, 3)) & " and   {havale_a.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & ") ) "
            Else
                ' Different leading codes: "010050" to "013020" matches code_k_m 10 with code_m_m
                ' >= 50, or 13 with code_m_m <= 20, or any code_k_m from 11 to 12.
                s4 = " and (( {havale_a.code_k_m}=" & Val(Mid(Trim(t9.Text), 1, 3)) & " and {havale_a.code_m_m} >=" & Val(Mid(Trim(t9.Text), 4)) & ") or ( {havale_a.code_k_m}  =" & Val(Mid(Trim(t11.Text), 1, 3)) & " and   {havale_a.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & ") or({havale_a.code_k_m} in " & Val(Mid(Trim(t9.Text), 1, 3)) + 1 & " to " & Val(Mid(Trim(t11.Text), 1, 3)) - 1 & ")) "
            End If
        Else
            ' Both leading parts are present but a remainder is missing, so only code_k_m is
            ' ranged.
            If Trim(Mid(Trim(t9.Text), 1, 3)) <> "" And Trim(Mid(Trim(t11.Text), 1, 3)) <> "" Then
                s4 = " and {havale_a.code_k_m} in " & Val(Mid(Trim(t9.Text), 1, 3)) & " to " & Val(Mid(Trim(t11.Text), 1, 3)) & ""
            Else
                If Trim(Mid(Trim(t9.Text), 4)) <> "" And Trim(Mid(Trim(t11.Text), 4)) <> "" Then
                    s4 = " and ({havale_a.code_m_m} in " & Val(Mid(Trim(t9.Text), 4)) & " to " & Val(Mid(Trim(t11.Text), 4)) & " and {havale_a.code_m_m}<> 0 )"
                Else
                    s4 = ""
                End If
            End If
        End If

        ' Both t1 and t3 must be non-blank, but only t1's numeric value is filtered on.
        If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
            s5 = " and ({havale_a.code_a} =" & Val(Trim(t1.Text)) & ") "
        Else
            s5 = ""
        End If

        ' Same scheme as s4 on code_k_k/code_m_k, using stored numbers where 0 means the bound is
        ' unset.
        If code_g_k1 <> 0 And code_g_k2 <> 0 And code_k_k1 <> 0 And code_k_k2 <> 0 Then

            If code_g_k1 = code_g_k2 Then

                s6 = " and (( {havale_a.code_k_k}=" & code_g_k1 & " and {havale_a.code_m_k} >=" & code_k_k1 & ") and ( {havale_a.code_k_k}  =" & code_g_k2 & " and   {havale_a.code_m_k} <=" & code_k_k2 & ") ) "

            Else

                ' Adjacent codes such as 4 and 5 have no code in between, so the middle "in"
                ' clause is left out.
                If code_g_k2 - code_g_k1 = 1 Then

                    s6 = " and (( {havale_a.code_k_k}=" & code_g_k1 & " and {havale_a.code_m_k} >=" & code_k_k1 & ") or ( {havale_a.code_k_k}  =" & code_g_k2 & " and   {havale_a.code_m_k} <=" & code_k_k2 & ") ) "

                Else

                    s6 = " and (( {havale_a.code_k_k}=" & code_g_k1 & " and {havale_a.code_m_k} >=" & code_k_k1 & ") or ( {havale_a.code_k_k}  =" & code_g_k2 & " and   {havale_a.code_m_k} <=" & code_k_k2 & ") or({havale_a.code_k_k} in " & code_g_k1 + 1 & " to " & code_g_k2 - 1 & ")) "

                End If

            End If
        Else
            If code_g_k1 <> 0 And code_g_k2 <> 0 Then
                s6 = " and {havale_a.code_k_k} in " & code_g_k1 & " to " & code_g_k2 & ""
            Else
                If code_k_k1 <> 0 And code_k_k2 <> 0 Then
                    ' A code_m_k range on its own also excludes rows whose code_m_k is 0.
                    s6 = " and (({havale_a.code_m_k} in " & code_k_k1 & " to " & code_k_k2 & ") and {havale_a.code_m_k}<> 0 )"
                Else
                    s6 = ""
                End If
            End If
        End If

        ' Commas are stripped before Val, so "1,250,000" becomes 1250000; without this Val would
        ' stop at the first comma and give 1.
        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then
            s7 = " and ({havale_a.mab_k} in " & Val(Replace(t17.Text, ",", "")) & " to " & Val(Replace(t18.Text, ",", "")) & ")"
        Else
            s7 = ""
        End If

        ' s8 uses the same t17/t18 bounds on sum_k; the first report uses s8 while the other two
        ' use s7 on mab_k.
        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then
            s8 = "  and {havale_a.sum_k} in " & Val(Replace(t17.Text, ",", "")) & " to " & Val(Replace(t18.Text, ",", "")) & ""
        Else
            s8 = ""
        End If


        ' c1's text is matched against its first three items in turn; if no item matches, no
        ' report is built or shown.
        If Trim(c1.Text) = Trim(c1.Items(0)) Then

            Dim cr_rep_havale_a As New Havale_a_kh
            seting(cr_rep_havale_a, "", "", "", "")

            cr_rep_havale_a.SetParameterValue("ha_as", Trim(t5.Text))
            cr_rep_havale_a.SetParameterValue("ha_ta", Trim(t6.Text))
            cr_rep_havale_a.SetParameterValue("date_as", Trim(t7.Text))
            cr_rep_havale_a.SetParameterValue("date_ta", Trim(t8.Text))
            cr_rep_havale_a.SetParameterValue("sand_as", Trim(TextBox10.Text))
            cr_rep_havale_a.SetParameterValue("sanad_ta", Trim(TextBox8.Text))
            cr_rep_havale_a.SetParameterValue("code_a", Trim(t1.Text))
            cr_rep_havale_a.SetParameterValue("name_a", Trim(t2.Text))
            cr_rep_havale_a.SetParameterValue("m_m_as", Trim(t9.Text))
            cr_rep_havale_a.SetParameterValue("m_m_ta", Trim(t11.Text))
            ' The amount bounds are passed as numbers with commas removed, while the other range
            ' parameters pass the trimmed text unchanged.
            cr_rep_havale_a.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
            cr_rep_havale_a.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))


            ' Every non-empty fragment begins with " and", so plain concatenation keeps the
            ' formula valid and empty fragments add nothing.
            cr_rep_havale_a.RecordSelectionFormula = " {havale_a.noe}='a' and {havale_a.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s8

            Form_gozaresh.CrystalReportViewer1.ReportSource = cr_rep_havale_a
            ' ShowDialog blocks until the viewer closes. ReportSource is then cleared before Close
            ' and Dispose, so the shared viewer does not keep a disposed report.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            cr_rep_havale_a.Close()
            cr_rep_havale_a.Dispose()

        Else
            If Trim(c1.Text) = Trim(c1.Items(1)) Then

                Dim cr_rep_havale_a As New Havale_a_tafz
                seting(cr_rep_havale_a, "", "", "", "")

                cr_rep_havale_a.SetParameterValue("ha_as", Trim(t5.Text))
                cr_rep_havale_a.SetParameterValue("ha_ta", Trim(t6.Text))
                cr_rep_havale_a.SetParameterValue("date_as", Trim(t7.Text))
                cr_rep_havale_a.SetParameterValue("date_ta", Trim(t8.Text))
                cr_rep_havale_a.SetParameterValue("sand_as", Trim(TextBox10.Text))
                cr_rep_havale_a.SetParameterValue("sanad_ta", Trim(TextBox8.Text))
                cr_rep_havale_a.SetParameterValue("m_m_as", Trim(t9.Text))
                cr_rep_havale_a.SetParameterValue("m_m_ta", Trim(t11.Text))
                cr_rep_havale_a.SetParameterValue("code_a", Trim(t1.Text))
                cr_rep_havale_a.SetParameterValue("name_a", Trim(t2.Text))

                cr_rep_havale_a.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
                cr_rep_havale_a.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

                ' Same flow as the first branch, except the amount filter uses s7 (mab_k) instead
                ' of s8 (sum_k).
                cr_rep_havale_a.RecordSelectionFormula = " {havale_a.noe}='a' and  {havale_a.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7

                Form_gozaresh.CrystalReportViewer1.ReportSource = cr_rep_havale_a
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                cr_rep_havale_a.Close()
                cr_rep_havale_a.Dispose()

            Else
                If Trim(c1.Text) = Trim(c1.Items(2)) Then

                    Dim cr_rep_havale_a As New Havale_a_kh_m
                    seting(cr_rep_havale_a, "", "", "", "")

                    cr_rep_havale_a.SetParameterValue("ha_as", Trim(t5.Text))
                    cr_rep_havale_a.SetParameterValue("ha_ta", Trim(t6.Text))
                    cr_rep_havale_a.SetParameterValue("date_as", Trim(t7.Text))
                    cr_rep_havale_a.SetParameterValue("date_ta", Trim(t8.Text))
                    cr_rep_havale_a.SetParameterValue("sand_as", Trim(TextBox10.Text))
                    cr_rep_havale_a.SetParameterValue("sanad_ta", Trim(TextBox8.Text))
                    cr_rep_havale_a.SetParameterValue("m_m_as", Trim(t9.Text))
                    cr_rep_havale_a.SetParameterValue("m_m_ta", Trim(t11.Text))
                    ' This report receives code_a as the numeric Val of t1, whereas the other two
                    ' receive the trimmed text.
                    cr_rep_havale_a.SetParameterValue("code_a", Val(t1.Text))
                    cr_rep_havale_a.SetParameterValue("name_a", Trim(t2.Text))
                    cr_rep_havale_a.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
                    cr_rep_havale_a.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

                    cr_rep_havale_a.RecordSelectionFormula = " {havale_a.noe}='a' and  {havale_a.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7

                    Form_gozaresh.CrystalReportViewer1.ReportSource = cr_rep_havale_a
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                    cr_rep_havale_a.Close()
                    cr_rep_havale_a.Dispose()

                End If
            End If
        End If

    End Sub

#End Region

End Class
