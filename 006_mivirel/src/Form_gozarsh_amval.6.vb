' Builds and shows a Crystal Reports list of assets for a single place of use, driven by the range
' and date text boxes on the form. The menu handler first validates the place-of-use fields and
' then turns each filled pair of boxes into an " and ..." fragment of a record selection formula.
' It then adds a fiscal-year restriction read from sal_mali and reads one signatory from
' amzakonadegan. Finally it shows the report modally and releases it once the viewer closes.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    Private Sub لیستاموالواحدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles لیستاموالواحدToolStripMenuItem.Click

        ' The report is limited to one place of use, so an empty t10 stops here before any query
        ' runs.
        If t10.Text.Trim = "" Then
            Pmsgbox.ShowMessage(1, "لطفا محل مصرف را انتخاب کنید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The "from" and "to" place-of-use boxes must hold the same text, which means s3 below
        ' always selects a single code_m_t value.
        If t13.Text.Trim <> t15.Text.Trim Then
            Pmsgbox.ShowMessage(1, "محل مصرف (از) و (تا) با هم برابر نمی باشند", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The condition tests t28, but the value placed in the filter comes from t27.
        If (Trim(t28.Text) <> "") Then

            s13 = " and {daftar_amval.code_a}=" & Val(t27.Text) & "  "

        Else

            s13 = ""

        End If

        ' The group and sub-code range is only built when all four boxes are filled. If only t1
        ' and t3 are filled, the else branch selects whole groups. If neither case applies, the
        ' range filter is omitted.
        If Trim(t1.Text) <> "" And Trim(t5.Text) <> "" And Trim(t3.Text) <> "" And Trim(t7.Text) <> "" Then
            If Trim(t1.Text) = Trim(t3.Text) Then
                ' When the start and end group are the same, both conditions apply to that one
                ' group. For example, t1=t3=3, t5=10 and t7=20 give group 3 with code_m_k from 10
                ' to 20.
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") and ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & " )  ) "
            ElseIf Val(t3.Text) - Val(t1.Text) = 1 Then
                ' Adjacent groups, such as t1=3 and t3=4, give no middle groups. Group 3 is taken
                ' from t5 upward and group 4 up to t7.
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ") ) "
            Else
                ' For t1=3, t3=6, t5=10 and t7=20, the result is group 3 with code_m_k>=10, or
                ' group 6 with code_m_k<=20, or all of groups 4 to 5.
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ")  or({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) + 1 & " to " & Val(Trim(t3.Text)) - 1 & ")) "
            End If
        Else
            If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
                s1 = " and ({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) & " to  " & Val(Trim(t3.Text)) & ")"
            Else
                s1 = ""
            End If
        End If

        If Trim(t9.Text) <> "" And Trim(t11.Text) <> "" Then
            ' Mid(...,4) drops the first three characters before Val reads the number, so "ABC15"
            ' gives 15. If the remainder does not start with digits, Val returns 0.
            s2 = " and ({daftar_amval.code_m_m} >= " & Val(Mid(Trim(t9.Text), 4)) & "  and   {daftar_amval.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & " ) "
        Else
            s2 = ""
        End If

        If Trim(t13.Text) <> "" And Trim(t15.Text) <> "" Then
            s3 = " and ({daftar_amval.code_m_t} >= " & Val(Mid(Trim(t13.Text), 4)) & "  and   {daftar_amval.code_m_t} <=" & Val(Mid(Trim(t15.Text), 4)) & " ) "
        Else
            s3 = ""
        End If

        ' A date range is used only when both Shamsi texts convert to valid dates. The original
        ' Shamsi text, not the converted value, goes quoted into the formula.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t17.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t18.Text))) Then
            s4 = " and {daftar_amval.date_g}  in '" & Trim(t17.Text) & "' to  '" & Trim(t18.Text) & "'"
        Else
            s4 = ""
        End If

        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t19.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t20.Text))) Then
            ' This date range and the code_h range in s7 exclude records whose mojode is 4 or 5.
            ' By contrast, s11 and s12 select only those two mojode values.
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

        ' Index 0 applies no kala.Noe filter, and any later index is matched directly against
        ' kala.Noe.
        If ComboBox3.SelectedIndex > 0 Then
            s12 &= " and {kala.Noe} = " & ComboBox3.SelectedIndex & " "
        End If

        Dim rep As New daftar_amval3
        rep_set.seting(rep, "", "", "", "")

        Dim sql_salmali As String = ""

        Dim dtb As New DataTable
        ' Every fiscal year tied to the current code_dy is collected. The codes are then ORed
        ' together, so a record from any of those years matches.
        dtb = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            For i As Integer = 0 To dtb.Rows.Count - 1
                If i = 0 Then
                    sql_salmali = " {daftar_amval.salmali}=" & Val(dtb.Rows(i)(0).ToString) & "  "

                Else
                    sql_salmali = sql_salmali & " or  {daftar_amval.salmali}=" & Val(dtb.Rows(i)(0).ToString) & "  "
                End If
            Next
            ' When no fiscal year is found, sql_salmali stays empty and the report is not limited
            ' by year.
            sql_salmali = " and (" & sql_salmali & " )"
        End If

        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""

        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim name4 As String = ""

        Dim samat4 As String = ""

        Dim date1 As String = Replace(Fensaro.set_data.date_roze, "'", "''")
        Dim dt As New DataTable


        ' Only the first matching signatory row valid on date1 is read, and only rows whose
        ' organisational codes are all '0' qualify. If no row matches, the empty defaults remain.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0).Item(0).ToString)
            name1 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat2 = Trim(dt.Rows(0).Item(0).ToString)
            name2 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'چهارم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat3 = Trim(dt.Rows(0).Item(0).ToString)
            name3 = Trim(dt.Rows(0).Item(1).ToString)
        End If

        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & date1 & "' and date_ta>='" & date1 & "' and amzakonade=N'جمعدار اموال'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat4 = Trim(dt.Rows(0).Item(0).ToString)
            name4 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        ' Only the property custodian's title and name, from the fourth lookup, are passed to the
        ' report, together with the state of the c3 checkbox.
        rep.SetParameterValue("samat4", samat4)
        rep.SetParameterValue("name4", name4)
        rep.SetParameterValue("ndate", c3.Checked)
        ' The base condition keeps noe='b' records. Each fragment starts with " and" or is empty,
        ' so unused filters simply vanish from the joined formula.
        rep.RecordSelectionFormula = "    {daftar_amval.noe}='b' " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s11 & s12 & s13 & sql_salmali

        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        ' ShowDialog blocks until the viewer closes. The viewer's source is then cleared before
        ' the report is closed and disposed, so the shared form does not keep the disposed report.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()

    End Sub
End Class
