' Builds a Crystal Reports record selection formula for the daftar_amval report from pairs of
' range fields on the form, then shows the report modally in Form_gozaresh. Each filled pair
' becomes an " and ..." fragment stored in the s-fields, and an incomplete pair contributes an
' empty string, so the fragments can be chained after the base noe='b' test. Rows are also limited
' to the fiscal years whose code_dy matches Classfrm.code_dy. The report is detached and disposed
' after the dialog closes.
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    Private Sub prints()
        ' The combined group and sub-code range applies only when all four boxes are filled;
        ' otherwise it falls back to a plain group range on t1 and t3.
        If Trim(t1.Text) <> "" And Trim(t5.Text) <> "" And Trim(t3.Text) <> "" And Trim(t7.Text) <> "" Then
            If Trim(t1.Text) = Trim(t3.Text) Then
                ' Same group, so both bounds must hold together: t1=t3=2, t5=10, t7=20 keeps group
                ' 2 with code_m_k from 10 to 20.
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") and ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & " )  ) "
            Else
                ' Adjacent groups need no middle range, only the start group from t5 upward or the
                ' end group up to t7.
                If Val(t3.Text) - Val(t1.Text) = 1 Then
                    s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ") ) "
                Else
                    ' Whole groups in between are added: t1=2 and t3=5 also include groups 3 to 4.
                    s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ")  or({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) + 1 & " to " & Val(Trim(t3.Text)) - 1 & ")) "
                End If
            End If
        Else
            If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
                s1 = " and ({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) & " to  " & Val(Trim(t3.Text)) & ")"
            Else
                s1 = ""
            End If
        End If

        If Trim(t9.Text) <> "" And Trim(t11.Text) <> "" Then
            ' Mid from position 4 drops the first three characters, and Val reads the rest, so
            ' only that tail is compared.
            s2 = " and ({daftar_amval.code_m_m} >= " & Val(Mid(Trim(t9.Text), 4)) & "  and   {daftar_amval.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & " ) "
        Else
            s2 = ""
        End If

        If Trim(t13.Text) <> "" And Trim(t15.Text) <> "" Then
            s3 = " and ({daftar_amval.code_m_t} >= " & Val(Mid(Trim(t13.Text), 4)) & "  and   {daftar_amval.code_m_t} <=" & Val(Mid(Trim(t15.Text), 4)) & " ) "
        Else
            s3 = ""
        End If

        ' The dates are validated by converting them, but the formula compares the original text.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t17.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t18.Text))) Then
            s4 = " and {daftar_amval.date_g}  in '" & Trim(t17.Text) & "' to  '" & Trim(t18.Text) & "'"
        Else
            s4 = ""
        End If
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t19.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t20.Text))) Then
            ' This range excludes rows whose mojode is 4 or 5, while s11 and s12 select only those
            ' rows.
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
            s11 = " and {daftar_amval.date_h}  in '" & Trim(TextBox4.Text) & "'  to  '" & Trim(TextBox3.Text) & "' and ({daftar_amval.mojode}=5 or  {daftar_amval.mojode}=4) "
        Else
            s11 = ""
        End If

        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
            s12 = " and {daftar_amval.code_h} in " & Val(Trim(TextBox1.Text)) & "  to   " & Val(Trim(TextBox2.Text)) & "  and ({daftar_amval.mojode}=5 or  {daftar_amval.mojode}=4) "
        Else
            s12 = ""
        End If

        If ComboBox3.SelectedIndex > 0 Then
            ' Appending to s12 makes the type filter apply even when the TextBox1/TextBox2 range
            ' is empty; index 0 means no filter.
            s12 = s12 + " and {kala.Noe} = " & ComboBox3.SelectedIndex & " "
        End If

        Dim r As New daftar_amvals
        rep_set.seting(r, "", "", "", "")
        Dim sal_mali As String = ""

        Dim dt As New System.Data.DataTable
        dt = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Classfrm.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            For num = 0 To dt.Rows.Count - 1
                If num = 0 Then
                    ' Year codes are ORed together, so codes 3 and 4 give
                    ' ({daftar_amval.salmali}=3 or {daftar_amval.salmali}=4); no rows leaves the
                    ' years unrestricted.
                    sal_mali = " {daftar_amval.salmali}=" & Val(dt.Rows(num)(0).ToString()) & "  "
                Else
                    sal_mali = sal_mali & "  or  {daftar_amval.salmali}=" & Val(dt.Rows(num)(0).ToString()) & "  "
                End If

            Next
            sal_mali = " and (" & sal_mali & " )"
        End If

        ' Each fragment is empty or starts with " and", so they chain directly; s13 is not set in
        ' this method and is appended with whatever it holds.
        r.RecordSelectionFormula = "  {daftar_amval.noe}='b'  " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s11 & s12 & s13 & sal_mali
        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Try
            Form_gozaresh.ShowDialog()
        Finally
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            r.Close()
            r.Dispose()
        End Try
    End Sub

End Class
