' Builds and shows one of two Crystal Reports chosen in c1, filtered by the ranges typed into the
' form. print_gabze_a first turns the textboxes and the code_g_k/code_m_k bounds into
' selection-formula fragments s1 to s8, each either empty or starting with " and". The first c1
' item prints Gabze_a_kh, the second prints Gabze_a_tafz, and any other choice prints nothing.
' Both branches pass the trimmed textbox values as report parameters and join the fragments after
' a fixed noe and salmali filter. They then show the report modally in the shared Form_gozaresh
' viewer and release it.
Option Explicit On
Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports System.Math
Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' t5 and t6 hold the lower and upper code_g bounds; t2 only feeds the name_a report parameter.
    ''' </summary>
    Friend WithEvents t5 As System.Windows.Forms.TextBox
    Friend WithEvents t2 As System.Windows.Forms.TextBox

    Private Sub print_gabze_a()
        ' Val gives 0 for empty or non-numeric text, so the code_g range applies only when both
        ' bounds are nonzero numbers; Crystal's "in a to b" includes both ends.
        If Val(t5.Text) <> 0 And Val(t6.Text) <> 0 Then
            s1 = " and {g_anbar.code_g} in " & Val(t5.Text) & " to " & Val(t6.Text) & ""
        Else : s1 = ""
        End If
        ' Both dates must convert from Shamsi to valid Miladi dates, yet the formula compares the
        ' trimmed Shamsi text itself as quoted strings.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t7.Text))) = True And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t8.Text))) = True Then
            s2 = " and {g_anbar.date}  in '" & Trim(t7.Text) & "' to  '" & Trim(t8.Text) & "'"
        Else : s2 = ""
        End If
        If Trim(TextBox10.Text) <> "" And Trim(TextBox8.Text) <> "" Then
            s3 = ""
        Else : s3 = ""
        End If
        s4 = ""
        ' The code_a filter is added only when both t1 and t3 are filled, and it uses the numeric
        ' value of t1.
        If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
            s5 = " and ({g_anbar.code_a} =" & Val(Trim(t1.Text)) & ")  "
        Else : s5 = ""
        End If
        ' The bounds form a two-level range, code_g_k then code_m_k. For example, 3/10 to 5/20
        ' selects group 3 with code_m_k >= 10, group 5 with code_m_k <= 20, and all of group 4.
        ' With equal groups the two parts are joined by "and", giving group 3 with code_m_k
        ' between 10 and 20. Adjacent groups drop the middle clause.
        If code_g_k1 <> 0 And code_g_k2 <> 0 And code_k_k1 <> 0 And code_k_k2 <> 0 Then
            If code_g_k1 = code_g_k2 Then
                s6 = " and (( {g_anbar.code_g_k}=" & code_g_k1 & " and {g_anbar.code_m_k} >=" & code_k_k1 & ") and  ( {g_anbar.code_g_k}  =" & code_g_k2 & " and   {g_anbar.code_m_k} <=" & code_k_k2 & ") ) "
            ElseIf code_g_k2 - code_g_k1 = 1 Then
                s6 = " and (( {g_anbar.code_g_k}=" & code_g_k1 & " and {g_anbar.code_m_k} >=" & code_k_k1 & ") or ( {g_anbar.code_g_k}  =" & code_g_k2 & " and   {g_anbar.code_m_k} <=" & code_k_k2 & ")) "
            Else : s6 = " and (( {g_anbar.code_g_k}=" & code_g_k1 & " and {g_anbar.code_m_k} >=" & code_k_k1 & ") or ( {g_anbar.code_g_k}  =" & code_g_k2 & " and   {g_anbar.code_m_k} <=" & code_k_k2 & ") or({g_anbar.code_g_k} in " & code_g_k1 + 1 & " to " & code_g_k2 - 1 & ")) "
            End If
        ElseIf code_g_k1 <> 0 And code_g_k2 <> 0 Then
            s6 = " and {g_anbar.code_g_k} in " & code_g_k1 & " to " & code_g_k2 & ""
        ElseIf code_k_k1 <> 0 And code_k_k2 <> 0 Then
            ' With only code_m_k bounds given, rows with code_m_k of zero are excluded.
            s6 = " and (({g_anbar.code_m_k} in " & code_k_k1 & " to " & code_k_k2 & ") and {g_anbar.code_m_k}<> 0 )"
        Else : s6 = ""
        End If
        ' Commas are stripped before Val, so "1,500,000" becomes 1500000. s7 applies these bounds
        ' to mab_k and s8 applies them to sum_k; the first report uses s8, the second s7.
        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then
            s7 = " and {g_anbar.mab_k} in " & Val(Replace(t17.Text, ",", "")) & " to " & Val(Replace(t18.Text, ",", "")) & ""
        Else : s7 = ""
        End If
        If Trim(t17.Text) <> "" And Trim(t18.Text) <> "" Then
            s8 = " and (({g_anbar.sum_k}) in " & Val(Replace(t17.Text, ",", "")) & " to " & Val(Replace(t18.Text, ",", "")) & ")"
        Else : s8 = ""
        End If
        '================
        If Trim(c1.Text) = Trim(c1.Items.Item(0)) Then
            '================================ gabze
            Dim crp As New Gabze_a_kh
            rep_set.seting(crp, "", "", "", "")
            crp.SetParameterValue("ha_as", Trim(t5.Text))
            crp.SetParameterValue("ha_ta", Trim(t6.Text))
            crp.SetParameterValue("date_as", Trim(t7.Text))
            crp.SetParameterValue("date_ta", Trim(t8.Text))
            crp.SetParameterValue("sand_as", Trim(TextBox10.Text))
            crp.SetParameterValue("sanad_ta", Trim(TextBox8.Text))

            crp.SetParameterValue("code_a", Trim(t1.Text))
            crp.SetParameterValue("name_a", Trim(t2.Text))
            crp.SetParameterValue("m_m_as", Trim(t9.Text))
            crp.SetParameterValue("m_m_ta", Trim(t11.Text))
            crp.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
            crp.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

            ' Empty fragments add nothing, because each non-empty one begins with " and" after the
            ' noe 'a' and current codesalmali filter.
            crp.RecordSelectionFormula = "{g_anbar.noe}='a' and  {g_anbar.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s8
            Form_gozaresh.CrystalReportViewer1.ReportSource = crp
            ' ShowDialog blocks until the viewer closes. The source is cleared before Close and
            ' Dispose so the shared viewer keeps no reference to the disposed report.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            crp.Close()
            crp.Dispose()

            '===============================
        ElseIf Trim(c1.Text) = Trim(c1.Items.Item(1)) Then
            '================================ gabze
            Dim crp As New Gabze_a_tafz
            rep_set.seting(crp, "", "", "", "")
            crp.SetParameterValue("ha_as", Trim(t5.Text))
            crp.SetParameterValue("ha_ta", Trim(t6.Text))
            crp.SetParameterValue("date_as", Trim(t7.Text))
            crp.SetParameterValue("date_ta", Trim(t8.Text))
            crp.SetParameterValue("sand_as", Trim(TextBox10.Text))
            crp.SetParameterValue("sanad_ta", Trim(TextBox8.Text))

            crp.SetParameterValue("m_m_as", Trim(t9.Text))
            crp.SetParameterValue("m_m_ta", Trim(t11.Text))

            crp.SetParameterValue("code_a", Trim(t1.Text))
            crp.SetParameterValue("name_a", Trim(t2.Text))
            crp.SetParameterValue("mab_ta", Val(Replace(t18.Text, ",", "")))
            crp.SetParameterValue("mab_as", Val(Replace(t17.Text, ",", "")))

            ' Same parameters as the first report, but amounts filter on mab_k through s7 instead
            ' of sum_k.
            crp.RecordSelectionFormula = "{g_anbar.noe}='a' and {g_anbar.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7
            Form_gozaresh.CrystalReportViewer1.ReportSource = crp
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            crp.Close()
            crp.Dispose()
            '====================================================================================
        End If
    End Sub
End Class
