' Builds a filter for a report on warehouse transfers from the form's text boxes and shows it in a
' modal viewer. print_2 turns each filled pair of "from"/"to" boxes into a Crystal selection
' fragment held in s1 to s5. It also turns the numeric group/sub fields into a code range. It then
' picks one of two report classes by ComboBox5, sets its parameters and formula, shows
' Form_gozaresh, and closes the report afterwards.
Imports Fensaro.class1
Imports calriro.ModuleAcc
Imports Janus.Windows.GridEX
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_gozaresh_Anbardaria
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' print_2 treats zero in any of these code fields as unset, and the s5 branch it takes depends
    ''' on which pairs are non-zero.
    ''' </summary>
    Public code, code_g_k1, code_k_k1, code_g_k2, code_k_k2 As Integer
    Public s2 As String
    Public s3 As String
    Public s4 As String
    Public s5 As String
    Private Sub print_2()

        ' Each fragment starts with " and" so it can be appended straight after the salmali test,
        ' and an empty fragment drops out of the formula.
        If Trim(TextBox28.Text) <> "" And Trim(TextBox26.Text) <> "" Then s1 = " and {entegal_anbar.code} in " & Val(Trim(TextBox28.Text)) & " to " & Val(TextBox26.Text) & "" Else s1 = ""
        ' The date filter is added only when both converted dates pass IsDate, and embedded quotes
        ' are doubled so the text stays inside its quoted literal.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox24.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox23.Text))) Then s2 = " and {entegal_anbar.date}  in '" & Replace(Trim(TextBox24.Text), "'", "''") & "' to  '" & Replace(Trim(TextBox23.Text), "'", "''") & "'" Else s2 = ""
        ' The origin warehouse runs from TextBox21 (its "from" box) to TextBox19 (its "to" box).
        If Trim(TextBox21.Text) <> "" And Trim(TextBox19.Text) <> "" Then s3 = " and {entegal_anbar.code_a1} in " & Val(Trim(TextBox21.Text)) & " to " & Val(TextBox19.Text) & "" Else s3 = ""
        ' The second warehouse range follows the same rule, running from TextBox17 to TextBox5.
        If Trim(TextBox17.Text) <> "" And Trim(TextBox5.Text) <> "" Then s4 = " and {entegal_anbar.code_a2} in " & Val(Trim(TextBox17.Text)) & " to " & Val(TextBox5.Text) & "" Else s4 = ""
        ' With both group and sub codes set, a range like group 3 sub 10 to group 6 sub 20 gives a
        ' difference of 3, so the middle branch matches group 3 with sub >= 10, group 6 with sub
        ' <= 20, or groups 4 to 5.
        If code_g_k1 <> 0 And code_g_k2 <> 0 And code_k_k1 <> 0 And code_k_k2 <> 0 Then
            If code_g_k1 = code_g_k2 Then
                s5 = " and (( {entegal_anbar.code_k_g}=" & code_g_k1 & " and {entegal_anbar.code_k_k} >=" & code_k_k1 & ")" & " and ( {entegal_anbar.code_k_g}  =" & code_g_k2 & " and   {entegal_anbar.code_k_k} <=" & code_k_k2 & ") ) "
            ElseIf code_g_k2 - code_g_k1 > 1 Then
                s5 = " and (( {entegal_anbar.code_k_g}=" & code_g_k1 & " and {entegal_anbar.code_k_k} >=" & code_k_k1 & ") or" & " ( {entegal_anbar.code_k_g}  =" & code_g_k2 & " and   {entegal_anbar.code_k_k} <=" & code_k_k2 & ") or({entegal_anbar.code_k_g} in " & code_g_k1 + 1 & " to " & code_g_k2 - 1 & ")) "
            Else
                ' Adjacent groups such as 3 and 4 differ by 1 and have no whole groups between
                ' them, so only the two boundary clauses are kept.
                s5 = " and (( {entegal_anbar.code_k_g}=" & code_g_k1 & " and {entegal_anbar.code_k_k} >=" & code_k_k1 & ") or" & " ( {entegal_anbar.code_k_g}  =" & code_g_k2 & " and   {entegal_anbar.code_k_k} <=" & code_k_k2 & ") ) "
            End If
        ElseIf code_g_k1 <> 0 And code_g_k2 <> 0 Then
            s5 = " and {entegal_anbar.code_k_g} in " & code_g_k1 & " to " & code_g_k2 & ""
        ElseIf code_k_k1 <> 0 And code_k_k2 <> 0 Then
            ' When only sub codes are given, records whose code_k_k is zero are excluded even if
            ' the range starts at zero.
            s5 = " and (({entegal_anbar.code_k_k} in " & code_k_k1 & " to " & code_k_k2 & ") and {entegal_anbar.code_k_k}<> 0 )"
        Else
            s5 = ""
        End If
        ' The first item of ComboBox5 selects Entegale_kala_kh, and any other choice selects
        ' Entegale_kala_tafz.
        If Trim(ComboBox5.Text) = Trim(ComboBox5.Items(0)) Then

            Dim objreport As New Entegale_kala_kh
            rep_set.seting(objreport, "", "", "", "")
            ' The parameters get the raw trimmed box texts, including empty ones, not the Val
            ' numbers used in the filter.
            objreport.SetParameterValue("a_as", Trim(TextBox28.Text))
            objreport.SetParameterValue("a_ta", Trim(TextBox26.Text))
            objreport.SetParameterValue("d_as", Trim(TextBox24.Text))
            objreport.SetParameterValue("d_ta", Trim(TextBox23.Text))
            objreport.SetParameterValue("anbar_a", Trim(TextBox21.Text))
            objreport.SetParameterValue("anbar_ta", Trim(TextBox19.Text))
            objreport.SetParameterValue("anbar_a2", Trim(TextBox17.Text))
            objreport.SetParameterValue("anbar_ta2", Trim(TextBox5.Text))
            objreport.RecordSelectionFormula = "{entegal_anbar.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5

            Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
            ' ShowDialog blocks until the viewer closes. The source is cleared before Close and
            ' Dispose, so the viewer holds no reference to the closed report.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            objreport.Close()
            objreport.Dispose()
        Else
            Dim objreport As New Entegale_kala_tafz
            rep_set.seting(objreport, "", "", "", "")
            objreport.SetParameterValue("a_as", Trim(TextBox28.Text))
            objreport.SetParameterValue("a_ta", Trim(TextBox26.Text))
            objreport.SetParameterValue("d_as", Trim(TextBox24.Text))
            objreport.SetParameterValue("d_ta", Trim(TextBox23.Text))
            objreport.SetParameterValue("anbar_a", Trim(TextBox21.Text))
            objreport.SetParameterValue("anbar_ta", Trim(TextBox19.Text))
            objreport.SetParameterValue("anbar_a2", Trim(TextBox17.Text))
            objreport.SetParameterValue("anbar_ta2", Trim(TextBox5.Text))
            objreport.RecordSelectionFormula = "{entegal_anbar.salmali}=" & codesalmali & "" & s1 & s2 & s3 & s4 & s5

            Form_gozaresh.CrystalReportViewer1.ReportSource = objreport
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            objreport.Close()
            objreport.Dispose()
        End If
    End Sub

End Class
