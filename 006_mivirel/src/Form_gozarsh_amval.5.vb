' Builds an asset-list Crystal report from the ranges typed into this form and shows it. The menu
' click handler turns each filled pair of boxes into an " and ..." clause, held in variables
' declared outside this method. It adds a fiscal-year limit for the current entity and looks up
' four signers valid on today's date. It then joins everything into the record selection formula,
' opens the report modally in Form_gozaresh and disposes it once the dialog closes.
Imports calriro
Imports calriro.modPublic
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    Private Sub لیستاموالفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستاموالفرمت2ToolStripMenuItem.Click

        ' Each clause is either empty or starts with " and", so the final concatenation accepts
        ' any mix of filled and empty criteria.
        If Trim(t28.Text) <> "" Then
            s13 = " and {daftar_amval.code_a}=" & Val(t27.Text) & "  "
        Else
            s13 = ""
        End If

        ' Range over the two-part key code_g_k/code_m_k, from t1/t5 up to t3/t7. If only the group
        ' boxes t1 and t3 are filled, the ElseIf below filters on whole groups instead.
        If Trim(t1.Text) <> "" And Trim(t5.Text) <> "" And Trim(t3.Text) <> "" And Trim(t7.Text) <> "" Then

            ' When both bounds are in the same group, the two conditions are joined with "and", so
            ' code_m_k must lie between t5 and t7 inside that one group.
            If Trim(t1.Text) = Trim(t3.Text) Then

                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") and ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & " )  ) "

            ElseIf Val(t3.Text) - Val(t1.Text) = 1 Then
                ' Adjacent groups have no group fully inside the range, so only the two partial
                ' conditions are joined with "or".
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ") ) "

            Else
                ' Example: t1=2, t5=10, t3=5, t7=3 gives group 2 with code_m_k>=10, or group 5
                ' with code_m_k<=3, or groups 3 to 4 in full.
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ")  or({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) + 1 & " to " & Val(Trim(t3.Text)) - 1 & ")) "
            End If

        ElseIf Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then

            ' Only group bounds are known here, so every group from t1 to t3 inclusive is taken
            ' whole.
            s1 = " and ({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) & " to  " & Val(Trim(t3.Text)) & ")"
        Else
            s1 = ""
        End If

        If Trim(t9.Text) <> "" And Trim(t11.Text) <> "" Then

            ' Mid(...,4) drops the first three characters and compares the rest as a number, e.g.
            ' "12345" becomes 45. Non-numeric text becomes 0 through Val.
            s2 = " and ({daftar_amval.code_m_m} >= " & Val(Mid(Trim(t9.Text), 4)) & "  and   {daftar_amval.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & " ) "
        Else
            s2 = ""
        End If


        If Trim(t13.Text) <> "" And Trim(t15.Text) <> "" Then

            s3 = " and ({daftar_amval.code_m_t} >= " & Val(Mid(Trim(t13.Text), 4)) & "  and   {daftar_amval.code_m_t} <=" & Val(Mid(Trim(t15.Text), 4)) & " ) "
        Else
            s3 = ""
        End If


        ' Both dates must convert through ShamsiToMiladi. The formula itself still compares the
        ' original Shamsi strings, so the range is a text range and depends on both boxes using
        ' the same format.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t17.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t18.Text))) Then

            s4 = " and {daftar_amval.date_g}  in '" & Trim(t17.Text) & "' to  '" & Trim(t18.Text) & "'"
        Else
            s4 = ""
        End If


        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t19.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t20.Text))) Then

            ' s5 and s7 exclude mojode 4 and 5, while s11 and s12 below apply the same date_h and
            ' code_h filters to only those two values.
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


        ' Index 0 leaves kala.Noe unfiltered. Any other index is compared as a number and appended
        ' to s12, so it applies even when the TextBox1/TextBox2 range is empty.
        If ComboBox3.SelectedIndex > 0 Then
            s12 = s12 & " and {kala.Noe} = " & ComboBox3.SelectedIndex & " "
        End If

        Dim rep As New daftar_amval2
        ' seting is called on the report before any parameter values or the selection formula are
        ' set.
        seting(rep, "", "", "", "")

        Dim semat2, name2, semat3, name3 As String
        Dim s_salmali As String = ""
        Dim tbl1 As New DataTable
        ' Quotes are doubled so the entity code stays inside the literal. If the entity has no
        ' fiscal years, s_salmali stays empty and the report is not limited by year.
        tbl1 = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' Example: fiscal-year codes 3 and 4 give " and ( {daftar_amval.salmali}=3 or
        ' {daftar_amval.salmali}=4 )". The parentheses keep the "or" terms from breaking the "and"
        ' chain.
        If tbl1.Rows.Count > 0 Then

            For i As Integer = 0 To tbl1.Rows.Count - 1

                If i = 0 Then

                    s_salmali = " {daftar_amval.salmali}=" & Val(tbl1.Rows(i)(0).ToString) & "  "
                Else

                    s_salmali = s_salmali & " or  {daftar_amval.salmali}=" & Val(tbl1.Rows(i)(0).ToString) & "  "
                End If
            Next
            s_salmali = " and (" & s_salmali & " )"

        End If
        semat2 = ""
        semat3 = ""
        Dim sellvl3 As String = ""
        name2 = ""
        name3 = ""
        Dim sellvl4 As String = ""
        Dim sellvl2 As String = ""
        Dim sellvl1 As String = ""

        Dim datee As String = Replace(Fensaro.set_data.date_roze, "'", "''")
        Dim tbl As New DataTable
        ' Each of the four lookups takes only the first row valid on today's date with all scope
        ' codes '0'. When no row is found, the title and name stay empty strings.
        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & datee & "' and date_ta>='" & datee & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If tbl.Rows.Count > 0 Then
            semat2 = Trim(tbl.Rows(0)(0).ToString)
            name2 = Trim(tbl.Rows(0)(1).ToString)
        End If

        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & datee & "' and date_ta>='" & datee & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If tbl.Rows.Count > 0 Then
            semat3 = Trim(tbl.Rows(0)(0).ToString)
            name3 = Trim(tbl.Rows(0)(1).ToString)
        End If

        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & datee & "' and date_ta>='" & datee & "' and amzakonade=N'چهارم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If tbl.Rows.Count > 0 Then
            sellvl3 = Trim(tbl.Rows(0)(0).ToString)
            sellvl4 = Trim(tbl.Rows(0)(1).ToString)
        End If

        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & datee & "' and date_ta>='" & datee & "' and amzakonade=N'جمعدار اموال'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)

        If tbl.Rows.Count > 0 Then
            sellvl1 = Trim(tbl.Rows(0)(0).ToString)
            sellvl2 = Trim(tbl.Rows(0)(1).ToString)
        End If

        ' Mapping: the second signer fills samat1/name1, the third fills samat2/name2, the fourth
        ' fills samat3/name3 and the property officer fills samat4/name4. In sellvl3/sellvl4 and
        ' sellvl1/sellvl2, the first variable holds the title and the second holds the name.
        rep.SetParameterValue("samat1", semat2)
        rep.SetParameterValue("name1", name2)


        rep.SetParameterValue("samat2", semat3)
        rep.SetParameterValue("name2", name3)

        rep.SetParameterValue("samat3", sellvl3)
        rep.SetParameterValue("name3", sellvl4)

        rep.SetParameterValue("samat4", sellvl1)
        rep.SetParameterValue("name4", sellvl2)
        rep.SetParameterValue("ndate", c3.Checked)
        ' The fixed {daftar_amval.noe}='b' clause opens the formula, which lets every optional
        ' clause start with " and".
        rep.RecordSelectionFormula = "  {daftar_amval.noe}='b' " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s11 & s12 & s13 & s_salmali
        ' ShowDialog blocks until the viewer closes. The report source is then cleared before
        ' Close and Dispose, so the viewer no longer points at the disposed report.
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()
    End Sub


End Class
