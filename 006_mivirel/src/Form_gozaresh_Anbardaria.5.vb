' Builds Crystal Reports selection-formula fragments from the form's range boxes and opens one of
' two receipt reports in a modal viewer. Each filter is kept in a string (s1 to s8) that is either
' empty or begins with " and ", so the fragments can be joined after a base condition in any mix.
' The first two items of combo c1 pick which report file is loaded; any other text shows nothing.
' After the viewer closes, the report source is cleared and the document closed and disposed.
Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

    Private Sub print_gabze_a_m()
        ''''''''''''''''''''''''''''''hesab a
        If Trim(t5.Text) <> "" And Trim(t6.Text) <> "" Then s1 = " and {g_anbar_m.code_g} in " & Val(t5.Text) & " to " & Val(t6.Text) & "" Else s1 = ""
        'hesab mozo
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t7.Text))) = True And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t8.Text))) = True Then
            ' Both Shamsi entries must convert to valid dates, but the Shamsi text itself, not the
            ' converted value, goes into the formula as quoted literals.
            s2 = " and {g_anbar_m.date}  in '" & Trim(t7.Text) & "' to  '" & Trim(t8.Text) & "'"
        Else
            s2 = ""
        End If
        '''''''''''''''''''''''''''''' sanad sanad
        If Trim(TextBox10.Text) <> "" And Trim(TextBox8.Text) <> "" Then
            s3 = ""
        Else
            s3 = ""
        End If
        '''''''''''''''''''''''''''''' at codekala
        '' m hb1 in ta f h
        If Trim(Mid(Trim(t9.Text), 1, 3)) <> "" And Trim(Mid(Trim(t11.Text), 1, 3)) <> "" And Trim(Mid(Trim(t9.Text), 4)) <> "" And Trim(Mid(Trim(t11.Text), 4)) <> "" Then
            ' m1 in as ta final bozorg tar az as 
            If Trim(Mid(Trim(t9.Text), 1, 3)) = Trim(Mid(Trim(t11.Text), 1, 3)) Then
                ' The first three characters of t9 and t11 are matched against code_kf and the
                ' rest against code_mf; "101005" to "101020" keeps code_kf 101 with code_mf from 5
                ' to 20.
                s4 = (" and (( {g_anbar_m.code_kf}= " & Val(Mid(Trim(t9.Text), 1, 3)) & " and {g_anbar_m.code_mf} >=" & Val(Mid(Trim(t9.Text), 4)) & ") and ( {g_anbar_m.code_kf}  =" & Val(Mid(Trim(t11.Text), 1, 3)) & " and   {g_anbar_m.code_mf} <=" & Val(Mid(Trim(t11.Text), 4)) & ") ) ")
            Else
                ' When the prefixes differ, the range spans groups: "101050" to "104010" keeps
                ' code_kf 101 from code_mf 50 up, code_kf 104 up to code_mf 10, and all of code_kf
                ' 102 to 103.
                s4 = (" and (( {g_anbar_m.code_kf}=" & Val(Mid(Trim(t9.Text), 1, 3)) & " and {g_anbar_m.code_mf} >=" & Val(Mid(Trim(t9.Text), 4)) & ") or ( {g_anbar_m.code_kf}  =" & Val(Mid(Trim(t11.Text), 1, 3)) & " and   {g_anbar_m.code_mf} <=" & Val(Mid(Trim(t11.Text), 4)) & ") or({g_anbar_m.code_kf} in " & (Val(Mid(Trim(t9.Text), 1, 3))) + 1 & " to " & (Val(Mid(Trim(t11.Text), 1, 3))) - 1 & ")) ")
            End If

        ElseIf Trim(Mid(Trim(t9.Text), 1, 3)) <> "" And Trim(Mid(Trim(t11.Text), 1, 3)) <> "" Then
            ' Reached when both prefixes are present but a suffix is missing, so only the code_kf
            ' range applies.
            s4 = " and {g_anbar_m.code_kf} in " & Val(Mid(Trim(t9.Text), 1, 3)) & " to " & Val(Mid(Trim(t11.Text), 1, 3)) & ""
        ElseIf Trim(Mid(Trim(t9.Text), 4)) <> "" And Trim(Mid(Trim(t11.Text), 4)) <> "" Then
            s4 = " and ({g_anbar_m.code_mf} in " & Val(Mid(Trim(t9.Text), 4)) & " to " & Val(Mid(Trim(t11.Text), 4)) & " and {g_anbar_m.code_mf}<> 0 )"
        Else : s4 = ""
        End If
        ' The warehouse boxes (t1, t3) filter the warehouse; the receipt numbers come from t5 and t6.
        If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then s5 = " and ({g_anbar_m.code_a} =" & Val(t1.Text) & ")  " Else s5 = ""
        '''''''''''''''''''''''''''''' code gtoh
        If code_g_k1 <> 0 And code_g_k2 <> 0 And code_k_k1 <> 0 And code_k_k2 <> 0 Then
            '&&&&&&&&&&&&&&&&&&&&&&&&&&&& m3=m4 ya m4 m3 yek fars dare
            If code_g_k1 = code_g_k2 Then
                ' Each of the four codes must be nonzero for the two-level range; zero counts as
                ' not entered.
                s6 = (" and (( {g_anbar_m.code_g_k}=" & code_g_k1 & " and {g_anbar_m.code_m_k} >=" & code_k_k1 & ") and ( {g_anbar_m.code_g_k}  =" & code_g_k2 & " and   {g_anbar_m.code_m_k} <=" & code_k_k2 & ") ) ")
            ElseIf code_g_k2 - code_g_k1 = 1 Then
                ' Adjacent groups have no group strictly between them, so the middle
                ' range is left out.
                s6 = (" and (( {g_anbar_m.code_g_k}=" & code_g_k1 & " and {g_anbar_m.code_m_k} >=" & code_k_k1 & ") or ( {g_anbar_m.code_g_k}  =" & code_g_k2 & " and   {g_anbar_m.code_m_k} <=" & code_k_k2 & ") ) ")
            Else
                ' Groups 2 to 5 keep group 2 from code_k_k1 up, group 5 up to code_k_k2, and all
                ' of groups 3 to 4.
                s6 = (" and (( {g_anbar_m.code_g_k}=" & code_g_k1 & " and {g_anbar_m.code_m_k} >=" & code_k_k1 & ") or ( {g_anbar_m.code_g_k}  =" & code_g_k2 & " and   {g_anbar_m.code_m_k} <=" & code_k_k2 & ") or({g_anbar_m.code_g_k} in " & (code_g_k1 + 1) & " to " & (code_g_k2 - 1) & ")) ")
            End If
        ElseIf code_g_k1 <> 0 And code_g_k2 <> 0 Then
            s6 = " and {g_anbar_m.code_g_k} in " & code_g_k1 & " to " & code_g_k2 & ""
        ElseIf code_k_k1 <> 0 And code_k_k2 <> 0 Then
            ' Records whose code_m_k is 0 are excluded from a code_m_k-only range.
            s6 = " and (({g_anbar_m.code_m_k} in " & code_k_k1 & " to " & code_k_k2 & ") and {g_anbar_m.code_m_k}<> 0 )"
        Else : s6 = ""
        End If

        ' Commas are stripped before Val because Val stops at the first comma, so "1,250,000"
        ' would read as 1 instead of 1250000.
        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then s7 = " and {g_anbar_m.mab_k} in " & Val(Replace((t17.Text), ",", "")) & " to " & Val(Replace((t18.Text), ",", "")) & "" Else s7 = ""
        '''''''''''''''''''''''''''''' s8 hgerefte 
        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then s8 = " " Else s8 = ""
        '&&&&&&&&&&&&&&&&&&&&&&&&&&&& filter
        If Trim(c1.Text) = Trim(c1.Items(0)) Then
            Dim r As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            r.Load(Form_voroda.directory & "\report\Gabze_a_kh_m.rpt")
            rep_set.seting(r, "", "", "", "")
            ' Parameters pass the raw trimmed box text so the report can print the bounds as
            ' entered; only the amounts go through Val.
            r.SetParameterValue("ha_as", Trim(t5.Text))
            r.SetParameterValue("ha_ta", Trim(t6.Text))
            r.SetParameterValue("date_as", Trim(t7.Text))
            r.SetParameterValue("date_ta", Trim(t8.Text))
            r.SetParameterValue("sand_as", Trim(TextBox10.Text))
            r.SetParameterValue("sanad_ta", Trim(TextBox8.Text))
            r.SetParameterValue("code_a", Trim(t1.Text))
            r.SetParameterValue("name_a", Trim(t2.Text))
            r.SetParameterValue("m_m_as", Trim(t9.Text))
            r.SetParameterValue("m_m_ta", Trim(t11.Text))
            r.SetParameterValue("mab_ta", Val(Replace((t18.Text), ",", "")))
            r.SetParameterValue("mab_as", Val(Replace((t17.Text), ",", "")))
            ' The base condition ties every record to the current codesalmali, so the appended
            ' fragments only narrow that set.
            r.RecordSelectionFormula = ("{g_anbar_m.salmali}=" & codesalmali) & s1 & s2 & s3 & s4 & s5 & s6 & s8
            Form_gozaresh.CrystalReportViewer1.ReportSource = r
            ' ShowDialog blocks until the viewer is closed, so the source is cleared and the
            ' document released only after the user is done.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            r.Close()
            r.Dispose()
        ElseIf Trim(c1.Text) = Trim(c1.Items(1)) Then
            Dim r As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            r.Load(Form_voroda.directory & "\report\Gabze_a_tafz_m.rpt")
            rep_set.seting(r, "", "", "", "")
            r.SetParameterValue("ha_as", Trim(t5.Text))
            r.SetParameterValue("ha_ta", Trim(t6.Text))
            r.SetParameterValue("date_as", Trim(t7.Text))
            r.SetParameterValue("date_ta", Trim(t8.Text))
            r.SetParameterValue("sand_as", Trim(TextBox10.Text))
            r.SetParameterValue("sanad_ta", Trim(TextBox8.Text))
            r.SetParameterValue("m_m_as", Trim(t9.Text))
            r.SetParameterValue("m_m_ta", Trim(t11.Text))
            r.SetParameterValue("code_a", Trim(t1.Text))
            r.SetParameterValue("name_a", Trim(t2.Text))
            r.SetParameterValue("mab_ta", Val(Replace((t18.Text), ",", "")))
            r.SetParameterValue("mab_as", Val(Replace((t17.Text), ",", "")))
            ' This report's formula appends s7, so the mab_k amount range filters its records.
            r.RecordSelectionFormula = ("{g_anbar_m.salmali}=" & codesalmali) & s1 & s2 & s3 & s4 & s5 & s6 & s7
            Form_gozaresh.CrystalReportViewer1.ReportSource = r
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            r.Close()
            r.Dispose()
        End If
    End Sub
End Class
