' Builds a Crystal Reports record selection formula for daftar_amval from the form's range and
' date boxes, shows the report in the shared Form_gozaresh viewer as a modal dialog, then releases
' it. Some NoeMali and name_shercat cases hand off to prints() before any formula is built. Each
' filter is an optional fragment stored in the shared s-fields, and each fragment starts with "
' and" so it can be appended after the fixed noe='b' condition. A final fragment limits salmali to
' the codes in sal_mali that match code_dy.
Imports System
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Fensaro
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستاموالفرمت1ToolStripMenuItem.Click

        If NoeMali = 3 Then

            prints()
            Exit Sub

        End If
        If NoeMali <> 1 And InStr(name_shercat, "شهرداری") < 1 Then
            prints()
            Exit Sub
        End If
        ' Val returns 0 for text that does not start with a number, so non-numeric input becomes a
        ' comparison with 0.
        If Trim(t28.Text) <> "" Then
            s13 = " and {daftar_amval.code_a}=" & Val(t27.Text) & "  "
        Else
            s13 = ""
        End If
        ' code_g_k and code_m_k act as a group/sub pair, e.g. t1=3, t5=10, t3=6, t7=2 selects
        ' group 3 from sub 10 up, group 6 up to sub 2, and all of groups 4 and 5.
        If Trim(t1.Text) <> "" And Trim(t5.Text) <> "" And Trim(t3.Text) <> "" And Trim(t7.Text) <> "" Then


            ' When both ends are in one group, the two bounds must hold together, so they are
            ' joined with and.
            If Trim(t1.Text) = Trim(t3.Text) Then

                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") and ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & " )  ) "

            ElseIf Val(t3.Text) - Val(t1.Text) = 1 Then

                ' Adjacent groups have no whole groups between them, so only the two partial
                ' ranges are joined with or.
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ") ) "
            Else

                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ")" & "  or({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) + 1 & " to " & Val(Trim(t3.Text)) - 1 & ")) "
            End If
        Else
            ' Without all four boxes, only a whole-group range is applied, and only if both ends
            ' are given.
            If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
                s1 = " and ({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) & " to  " & Val(Trim(t3.Text)) & ")"
            Else
                s1 = ""
            End If
        End If
        If Trim(t9.Text) <> "" And Trim(t11.Text) <> "" Then
            ' Mid(...,4) drops the first three characters, so "ABC45" gives 45 for the comparison.
            s2 = " and ({daftar_amval.code_m_m} >= " & Val(Mid(Trim(t9.Text), 4)) & "  and   {daftar_amval.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & " ) "
        Else
            s2 = ""
        End If
        If Trim(t13.Text) <> "" And Trim(t15.Text) <> "" Then
            s3 = " and ({daftar_amval.code_m_t} >= " & Val(Mid(Trim(t13.Text), 4)) & "  and   {daftar_amval.code_m_t} <=" & Val(Mid(Trim(t15.Text), 4)) & " ) "
        Else
            s3 = ""
        End If
        ' Each date range is used only when both ends convert via ShamsiToMiladi, but the formula
        ' compares the original Shamsi strings in text order.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t17.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t18.Text))) Then
            s4 = " and {daftar_amval.date_g}  in '" & Trim(t17.Text) & "' to  '" & Trim(t18.Text) & "'"
        Else
            s4 = ""
        End If
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t19.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t20.Text))) Then
            ' This range excludes mojode 4 and 5, while s11 and s12 require one of them.
            s5 = " and {daftar_amval.date_h}  in '" & Trim(t19.Text) & "' to  '" & Trim(t20.Text) & "' and {daftar_amval.mojode}<>5 and {daftar_amval.mojode}<> 4   "
        Else
            s5 = ""
        End If
        If Trim(t21.Text) <> "" And Trim(t22.Text) <> "" Then
            s6 = " and {daftar_amval.code_g} in " & Val(Trim(t21.Text)) & " to  " & Val(Trim(t22.Text)) & ""
        Else
            s6 = ""
        End If
        If Trim(t23.Text) <> "" And Trim(t24.Text) <> "" Then
            s7 = " and {daftar_amval.code_h} in " & Val(Trim(t23.Text)) & " to  " & Val(Trim(t24.Text)) & "  and {daftar_amval.mojode}<> 5 and {daftar_amval.mojode}<> 4 "
        Else
            s7 = ""
        End If
        If Trim(t25.Text) <> "" And Trim(t26.Text) <> "" Then
            s8 = " and {daftar_amval.sh_amval} in " & Val(Trim(t25.Text)) & " to  " & Val(Trim(t26.Text)) & " "
        Else
            s8 = ""
        End If
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox4.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox3.Text))) Then
            s11 = " and {daftar_amval.date_h}  in '" & Trim(TextBox4.Text) & "' to  '" & Trim(TextBox3.Text) & "' and ({daftar_amval.mojode}=5 or  {daftar_amval.mojode}=4) "
        Else
            s11 = ""
        End If
        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
            s12 = " and {daftar_amval.code_h} in " & Val(Trim(TextBox1.Text)) & " to  " & Val(Trim(TextBox2.Text)) & "  and ({daftar_amval.mojode}=5 or  {daftar_amval.mojode}=4) "
        Else
            s12 = ""
        End If

        If ComboBox3.SelectedIndex > 0 Then
            ' Index 0 means no filter, and any other index is used directly as the kala.Noe value.
            s12 = s12 & " and {kala.Noe} = " & ComboBox3.SelectedIndex & " "
        End If


        Dim r As New daftar_amval1
        seting(r, "", "", "", "")


        Dim s10 As String = ""

        Dim dsal As New DataTable
        ' Single quotes are doubled so that code_dy stays inside the SQL literal.
        dsal = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(code_dy, "'", "''") & "' " _
                                     , ClsFunction.DataType.DataTable)

        If dsal.Rows.Count > 0 Then

            ' Codes 5 and 6 give "{daftar_amval.salmali}=5 or {daftar_amval.salmali}=6", and with
            ' no rows there is no year filter.
            For i As Integer = 0 To dsal.Rows.Count - 1

                If i = 0 Then
                    s10 = " {daftar_amval.salmali}=" & Val(dsal.Rows(i)(0).ToString) & "  "
                Else
                    s10 &= " or  {daftar_amval.salmali}=" & Val(dsal.Rows(i)(0).ToString) & "  "
                End If

            Next

            ' The parentheses keep the or chain from binding with the preceding and conditions.
            s10 = " and (" & s10 & " )"

        End If

        r.SetParameterValue("ndate", c3.Checked)


        r.RecordSelectionFormula = "    {daftar_amval.noe}='b' " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s11 & s12 & s13 & s10
        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Form_gozaresh.ShowDialog()
        ' The source is cleared after the dialog closes so that the shared viewer does not keep a
        ' closed and disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        r.Close()
        r.Dispose()


    End Sub


End Class
