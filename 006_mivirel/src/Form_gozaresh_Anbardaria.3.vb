' Builds a Crystal Reports record selection formula from the form's range boxes and shows one of
' two expense-voucher reports in the shared Form_gozaresh viewer. Each filled pair of "from/to"
' boxes becomes one " and ..." clause, and the clauses are appended to a fixed condition on the
' salmali field. Empty pairs add nothing. The combo box c1 decides which report class is built,
' which parameters it gets and which amount clause it uses. Option Strict Off lets the code mix
' strings, Val results and the combo's Object items without explicit conversions.
Option Strict Off
Imports System.Data.SqlClient
Imports mivirel.modPublic
Imports System.Windows.Forms
Imports mivirel.rep_set
Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These clause strings are rebuilt on every call to print_havae_m, and they keep the last
    ''' values afterwards.
    ''' </summary>
    Public s6 As String
    Public s7 As String
    Public s8 As String

    Friend WithEvents c1 As System.Windows.Forms.ComboBox
    Friend WithEvents t11 As System.Windows.Forms.TextBox
    Friend WithEvents t9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents t8 As System.Windows.Forms.TextBox
    Friend WithEvents t7 As System.Windows.Forms.TextBox
    Friend WithEvents t6 As System.Windows.Forms.TextBox
    Friend WithEvents t18 As System.Windows.Forms.TextBox
    Friend WithEvents t17 As System.Windows.Forms.TextBox
    Friend WithEvents t3 As System.Windows.Forms.TextBox
    Friend WithEvents t1 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Each clause is set on every path, either to a filter or to an empty string, so nothing from
    ''' a previous run leaks into the next formula.
    ''' </summary>
    Private Sub print_havae_m()


        ' Both ends must be non-blank, or the range is skipped entirely. Val turns non-numeric
        ' text into 0, so "abc" to "50" filters 0 to 50.
        If Trim(Me.t5.Text) <> "" And Trim(Me.t6.Text) <> "" Then
            s1 = " and {havala_masraf_dakhali1.code_h} in " & Val(Me.t5.Text) & " to " & Val(Me.t6.Text) & ""
        Else
            s1 = ""
        End If
        ' The Shamsi-to-Gregorian conversion is used only to check that the dates are valid. The
        ' formula itself compares the raw typed text, quoted as strings.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(Me.t7.Text))) = True And IsDate(Form_salmalia.ShamsiToMiladi(Trim(Me.t8.Text))) = True Then
            s2 = " and {havala_masraf_dakhali1.date}  in '" & Trim(Me.t7.Text) & "' to  '" & Trim(Me.t8.Text) & "'"
        Else
            s2 = ""
        End If
        If Trim(Me.TextBox10.Text) <> "" And Trim(Me.TextBox8.Text) <> "" Then
            s3 = " and {havala_masraf_dakhali1.sanad} in " & Val(Me.TextBox10.Text) & " to " & Val(Me.TextBox8.Text) & ""
        Else
            s3 = ""
        End If

        ' t9 and t11 each hold a combined code: the first three characters are code_k and the rest
        ' is code_m. For example, "101005" gives code_k 101 and code_m 5.
        If (Trim(Mid(Trim(Me.t9.Text), 1, 3)) <> "") And (Trim(Mid(Trim(Me.t11.Text), 1, 3)) <> "") And (Trim(Mid(Trim(Me.t9.Text), 4)) <> "") And (Trim(Mid(Trim(Me.t11.Text), 4)) <> "") Then

            If Trim(Mid(Trim(Me.t9.Text), 1, 3)) = Trim(Mid(Trim(Me.t11.Text), 1, 3)) Then
                s4 = " and (( {havala_masraf_dakhali1.code_k}= " & Val(Mid(Trim(Me.t9.Text), 1, 3)) & " and {havala_masraf_dakhali1.code_m} >=" & Val(Mid(Trim(Me.t9.Text), 4)) & ") and ( {havala_masraf_dakhali1.code_k}  =" & Val(Mid(Trim(Me.t11.Text), 1, 3)) & " and   {havala_masraf_dakhali1.code_m} <=" & Val(Mid(Trim(Me.t11.Text), 4)) & ") ) "
            Else
                ' With t9 "101005" and t11 "103020", this matches records with code_k 101 and
                ' code_m >= 5, or code_k 103 and code_m <= 20, or code_k in 102 to 102.
                s4 = " and (( {havala_masraf_dakhali1.code_k}=" & Val(Mid(Trim(Me.t9.Text), 1, 3)) & " and {havala_masraf_dakhali1.code_m} >=" & Val(Mid(Trim(Me.t9.Text), 4)) & ") or ( {havala_masraf_dakhali1.code_k}  =" & Val(Mid(Trim(Me.t11.Text), 1, 3)) & " and   {havala_masraf_dakhali1.code_m} <=" & Val(Mid(Trim(Me.t11.Text), 4)) & ") or({havala_masraf_dakhali1.code_k} in " & Val(Mid(Trim(Me.t9.Text), 1, 3)) + 1 & " to " & Val(Mid(Trim(Me.t11.Text), 1, 3)) - 1 & ")) "
            End If
        Else
            ' Only the three-character prefixes are filled, so the filter is on code_k alone.
            If (Trim(Mid(Trim(Me.t9.Text), 1, 3)) <> "") And (Trim(Mid(Trim(Me.t11.Text), 1, 3)) <> "") Then
                s4 = " and {havala_masraf_dakhali1.code_k} in " & Val(Mid(Trim(Me.t9.Text), 1, 3)) & " to " & Val(Mid(Trim(Me.t11.Text), 1, 3)) & ""
            Else
                ' Only t11 has a suffix. The clause matches exactly that code_m value and excludes
                ' code_m 0.
                If Trim(Mid(Trim(Me.t11.Text), 4)) <> "" And (Trim(Mid(Trim(Me.t11.Text), 4)) <> "") Then
                    s4 = " and ({havala_masraf_dakhali1.code_m} in " & Val(Mid(Trim(Me.t11.Text), 4)) & " to " & Val(Mid(Trim(Me.t11.Text), 4)) & " and {havala_masraf_dakhali1.code_m}<> 0 )"
                Else
                    s4 = ""
                End If
            End If
        End If


        If Trim(Me.t1.Text) <> "" And Trim(Me.t3.Text) <> "" Then
            s5 = " and {havala_masraf_dakhali2.code_a} in " & Val(Me.t1.Text) & " to " & Val(Me.t3.Text) & ""
        Else
            s5 = ""
        End If

        ' These four values come from outside this method, and 0 means that bound was not chosen.
        ' The branches mirror the t9/t11 logic.
        If code_g_k1 <> 0 And code_g_k2 <> 0 And code_k_k1 <> 0 And code_k_k2 <> 0 Then
            If code_g_k1 = code_g_k2 Then
                s6 = " and (( {havala_masraf_dakhali2.code_k_g}=" & code_g_k1 & " and {havala_masraf_dakhali2.code_k_k} >=" & code_k_k1 & ") and ( {havala_masraf_dakhali2.code_k_g}  =" & code_g_k2 & " and   {havala_masraf_dakhali2.code_k_k} <=" & code_k_k2 & ") ) "
            ElseIf code_g_k2 - code_g_k1 = 1 Then
                s6 = " and (( {havala_masraf_dakhali2.code_k_g}=" & code_g_k1 & " and {havala_masraf_dakhali2.code_k_k} >=" & code_k_k1 & ") or ( {havala_masraf_dakhali2.code_k_g}  =" & code_g_k2 & " and   {havala_masraf_dakhali2.code_k_k} <=" & code_k_k2 & ") ) "
            Else
                s6 = " and (( {havala_masraf_dakhali2.code_k_g}=" & code_g_k1 & " and {havala_masraf_dakhali2.code_k_k} >=" & code_k_k1 & ") or ( {havala_masraf_dakhali2.code_k_g}  =" & code_g_k2 & " and   {havala_masraf_dakhali2.code_k_k} <=" & code_k_k2 & ") or({havala_masraf_dakhali2.code_k_g} in " & code_g_k1 + 1 & " to " & code_g_k2 - 1 & ")) "

            End If
        Else
            If code_g_k1 <> 0 And code_g_k2 <> 0 Then
                s6 = " and {havala_masraf_dakhali2.code_k_g} in " & code_g_k1 & " to " & code_g_k2 & ""
            Else
                If code_k_k1 <> 0 And code_k_k2 <> 0 Then
                    s6 = " and (({havala_masraf_dakhali2.code_k_k} in " & code_k_k1 & " to " & code_k_k2 & ") and {havala_masraf_dakhali2.code_k_k}<> 0 )"
                Else
                    s6 = ""
                End If
            End If
        End If


        ' The same t17/t18 amount range feeds two clauses on different fields. Commas are stripped
        ' first, so "1,250,000" becomes 1250000.
        If Trim(Me.t17.Text) <> "" And Trim(Me.t18.Text) <> "" Then
            s7 = " and {havala_masraf_dakhali2.mablag_k} in " & Val(Replace(Me.t17.Text, ",", "")) & " to " & Val(Replace(Me.t18.Text, ",", "")) & ""
        Else
            s7 = ""
        End If
        If Trim(Me.t17.Text) <> "" And Trim(Me.t18.Text) <> "" Then
            s8 = " and {havala_masraf_dakhali1.sum_mab} in " & Val(Replace(Me.t17.Text, ",", "")) & " to " & Val(Replace(Me.t18.Text, ",", "")) & ""
        Else
            s8 = ""
        End If
        ' The first combo item selects Havale_masraf_kh. Its formula filters the amount on sum_mab
        ' from havala_masraf_dakhali1.
        If Trim(c1.Text) = Trim(c1.Items(0)) Then

            Dim r As New Havale_masraf_kh
            seting(r, "", "", "", "")
            r.SetParameterValue("ha_as", Trim(Me.t5.Text))
            r.SetParameterValue("ha_ta", Trim(Me.t6.Text))
            r.SetParameterValue("date_as", Trim(Me.t7.Text))
            r.SetParameterValue("date_ta", Trim(Me.t8.Text))
            r.SetParameterValue("sand_as", Trim(Me.TextBox10.Text))
            r.SetParameterValue("sanad_ta", Trim(Me.TextBox8.Text))
            r.SetParameterValue("m_m_as", Trim(Me.t9.Text))
            r.SetParameterValue("m_m_ta", Trim(Me.t11.Text))
            ' The raw box text is also passed as report parameters, apparently for display in the
            ' report.
            r.SetParameterValue("mab_ta", Val(Replace(Me.t18.Text, ",", "")))
            r.SetParameterValue("mab_as", Val(Replace(Me.t17.Text, ",", "")))

            ' The salmali condition is always present, so the formula stays valid even when every
            ' optional clause is empty.
            r.RecordSelectionFormula = "{havala_masraf_dakhali1.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s8
            Form_gozaresh.CrystalReportViewer1.ReportSource = r
            ' ShowDialog blocks until the viewer closes. Only then is the report detached and
            ' disposed.
            Form_gozaresh.ShowDialog()
            ' The viewer's source is cleared before the report is closed, so the shared viewer
            ' never keeps a disposed report.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            r.Close()
            r.Dispose()
        Else
            ' The second item selects Havale_masraf_tafz. If c1 matches neither item, no report is
            ' shown.
            If Trim(c1.Text) = Trim(c1.Items(1)) Then

                Dim r As New Havale_masraf_tafz
                seting(r, "", "", "", "")
                r.SetParameterValue("ha_as", Trim(Me.t5.Text))
                r.SetParameterValue("ha_ta", Trim(Me.t6.Text))
                r.SetParameterValue("date_as", Trim(Me.t7.Text))
                r.SetParameterValue("date_ta", Trim(Me.t8.Text))
                r.SetParameterValue("sand_as", Trim(Me.TextBox10.Text))
                r.SetParameterValue("sanad_ta", Trim(Me.TextBox8.Text))
                r.SetParameterValue("m_m_as", Trim(Me.t9.Text))
                r.SetParameterValue("m_m_ta", Trim(Me.t11.Text))
                r.SetParameterValue("mab_ta", Val(Replace(Me.t18.Text, ",", "")))
                r.SetParameterValue("mab_as", Val(Replace(Me.t17.Text, ",", "")))

                ' This report filters the amount on the line-level mablag_k field (s7) instead of
                ' the header total.
                r.RecordSelectionFormula = "{havala_masraf_dakhali1.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5 & s6 & s7


                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                r.Close()
                r.Dispose()
            End If
        End If


    End Sub
End Class
