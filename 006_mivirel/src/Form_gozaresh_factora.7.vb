Partial Public Class Form_gozaresh_factora
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the first tab (خلاصه): the ranges filled there (warehouse TextBox1-TextBox4, group
    ''' TextBox5-TextBox7, item TextBox6-TextBox8, number TextBox12-TextBox10, date
    ''' TextBox11-TextBox9, customer TextBox16-TextBox18, sales agent TextBox20-TextBox14) become the
    ''' record selection of the invoices of the kind chosen in ComboBox2, built as print_k builds the
    ''' second tab's, and that kind's invoice report is shown.
    ''' </summary>
    Private Sub filter()
        Dim tables() As String = {"factor_kharid", "factor_forosh", "factor_b_kharid", "factor_b_forosh"}
        Dim numbers() As String = {"code_f", "code_f_f", "code_f_b", "code_f_b_f"}
        Dim noe As Integer = Math.Max(0, ComboBox2.SelectedIndex)
        If ComboBox2.SelectedIndex < 0 Then noe = Math.Max(0, ComboBox2.Items.IndexOf(ComboBox2.Text))
        Dim t As String = "{" & tables(noe) & "."

        s = Range(t & "code_a}", TextBox1.Text, TextBox4.Text)
        s1 = Range(t & "code_k_g}", TextBox5.Text, TextBox7.Text)
        s2 = Range(t & "code_k_k}", TextBox6.Text, TextBox8.Text)
        s4 = Range(t & numbers(noe) & "}", TextBox12.Text, TextBox10.Text)
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox11.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox9.Text))) Then
            s5 = " and " & t & "date} in '" & Replace(Trim(TextBox11.Text), "'", "") & "' to '" & Replace(Trim(TextBox9.Text), "'", "") & "'"
        Else
            s5 = ""
        End If
        ' A customer code is its three-digit ledger followed by the account, as in print_k.
        If Trim(TextBox16.Text) <> "" And Trim(TextBox18.Text) <> "" Then
            s6 = " and (" & t & "code_k} in " & Val(Mid(Trim(TextBox16.Text), 1, 3)) & " to " & Val(Mid(Trim(TextBox18.Text), 1, 3)) & ") and (" & t & "code_m} in " & Val(Mid(Trim(TextBox16.Text), 4)) & " to " & Val(Mid(Trim(TextBox18.Text), 4)) & ")"
        Else
            s6 = ""
        End If
        ' Only sales and sale returns carry a sales agent (code_b).
        If noe = 1 Or noe = 3 Then s7 = Range(t & "code_b}", TextBox20.Text, TextBox14.Text) Else s7 = ""

        Dim report As CrystalDecisions.CrystalReports.Engine.ReportClass
        Select Case noe
            Case 0 : report = New gozareshe_tafsiliye_f_kh
            Case 1 : report = New gozareshe_tafsiliye_f_fo
            Case 2 : report = New gozareshe_tafsiliye_f_b_kh
            Case Else : report = New gozareshe_tafsiliye_f_b_fo
        End Select
        rep_set.seting(report, "", "", "", "")
        report.RecordSelectionFormula = t & "salmali}=" & Val(codesalmali) & s5 & s1 & s2 & s & s4 & s6 & s7
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        report.Close()
        report.Dispose()
    End Sub

    ' " and {field} in a to b" when both ends are filled, else nothing.
    Private Function Range(ByVal field As String, ByVal az As String, ByVal ta As String) As String
        If Trim(az) = "" Or Trim(ta) = "" Then Return ""
        Return " and " & field & " in " & Val(az) & " to " & Val(ta)
    End Function
End Class
