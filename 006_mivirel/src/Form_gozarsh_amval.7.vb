' Builds a Crystal Reports record selection formula from the form's text boxes, shows the
' daftar_amval4 report modally in Form_gozaresh, and releases the report afterwards. Each optional
' filter becomes a fragment that starts with " and ", stored in the form-level fields s1 to s13.
' Fiscal-year and signer data are then read from the database. The formula is assigned only after
' every fragment and parameter is ready, and the viewer is cleared before the report is closed.
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    Private Sub لیستاموالفرمت3ToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles لیستاموالفرمت3ToolStripMenuItem.Click

        If t10.Text.Trim = "" Then
        End If


        If t13.Text.Trim <> t15.Text.Trim Then
        Else
        End If
        If Trim(t28.Text) <> "" Then
            s13 = " and {daftar_amval.code_a}=" & Val(t27.Text) & "  "
        Else
            s13 = ""
        End If
        'بر اساس کد کل

        If Trim(t1.Text) <> "" And Trim(t5.Text) <> "" And Trim(t3.Text) <> "" And Trim(t7.Text) <> "" Then
            ' Group-code range with sub-code bounds. When both group bounds are equal, both limits
            ' apply to that one group: t1=3, t5=10, t3=3, t7=20 gives code_g_k=3 with code_m_k
            ' from 10 to 20.
            If Trim(t1.Text) = Trim(t3.Text) Then
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") and ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & " )  ) "

            ElseIf Val(t3.Text) - Val(t1.Text) = 1 Then
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ") ) "
            Else
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ")  or({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) + 1 & " to " & Val(Trim(t3.Text)) - 1 & ")) "

            End If
        ElseIf Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
            s1 = " and ({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) & " to  " & Val(Trim(t3.Text)) & ")"
        Else
            s1 = ""
        End If
        'بر اساس کد کل

        'بر اساس کد جزء
        If Trim(t9.Text) <> "" And Trim(t11.Text) <> "" Then
            ' Mid(...,4) drops the first three characters before Val. Typing "100250" compares
            ' code_m_m against 250.
            s2 = " and ({daftar_amval.code_m_m} >= " & Val(Mid(Trim(t9.Text), 4)) & "  and   {daftar_amval.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & " ) "
        Else
            s2 = ""
        End If
        'بر اساس کد جزء
        'بر اساس کد تفصیل
        If Trim(t13.Text) <> "" And Trim(t15.Text) <> "" Then
            s3 = " and ({daftar_amval.code_m_t} >= " & Val(Mid(Trim(t13.Text), 4)) & "  and   {daftar_amval.code_m_t} <=" & Val(Mid(Trim(t15.Text), 4)) & " ) "
        Else
            s3 = ""
        End If
        'بر اساس کد تفصیل
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t17.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t18.Text))) Then
            s4 = " and {daftar_amval.date_g}  in '" & Trim(t17.Text) & "' to  '" & Trim(t18.Text) & "'"
        Else
            s4 = ""
        End If
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t19.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t20.Text))) Then
            s5 = " and {daftar_amval.date_h}  in '" & Trim(t19.Text) & "' to  '" & Trim(t20.Text) & "' and {daftar_amval.mojode}<>5 and {daftar_amval.mojode}<> 4   "
            'وضعیت قالب خراب که حذف شده باشد و معدوم است 
        Else
            s5 = ""
        End If
        ' Val turns non-numeric text into 0, so such input still produces a range starting or
        ' ending at 0.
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
        ' Index 0 adds nothing, and any other index is written directly as the kala.Noe value. The
        ' combo's item order must therefore match the stored Noe codes. This is appended after s12
        ' is set, so it applies even when TextBox1 and TextBox2 are empty.
        If ComboBox3.SelectedIndex > 0 Then
            s12 &= " and {kala.Noe} = " & ComboBox3.SelectedIndex & " "
        End If
        Dim rprt As New mivirel.daftar_amval4

        rep_set.seting(rprt, "", "", "", "")

        Dim lsts As String
        lsts = ""
        Dim tblSal As New DataTable
        ' Single quotes in code_dy are doubled before being placed in the SQL literal.
        tblSal = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" + Replace(Classfrm.code_dy, "'", "''") + "' ", ClsFunction.DataType.DataTable)
        If tblSal.Rows.Count > 0 Then
            ' Joins the fiscal-year codes with OR. Rows 7 and 8 give " and (
            ' {daftar_amval.salmali}=7 or {daftar_amval.salmali}=8 )". With no rows, lsts stays
            ' empty and no fiscal-year restriction is added.
            For idx As Integer = 0 To tblSal.Rows.Count - 1
                If idx = 0 Then
                    lsts = " {daftar_amval.salmali}=" & Val(tblSal.Rows(idx)(0).ToString) & "  "
                Else
                    lsts = lsts & " or  {daftar_amval.salmali}=" & Val(tblSal.Rows(idx)(0).ToString) & "  "
                End If
            Next
            lsts = " and (" + lsts + " )"
        End If
        Dim str30, str31, str32, str33, str34, str35, str36, str37 As String
        str30 = ""
        str31 = ""
        str32 = ""
        str33 = ""
        str34 = ""
        str35 = ""
        str36 = ""
        str37 = ""
        ' Each lookup below takes only the first amzakonadegan row whose date_as to date_ta window
        ' contains today's date and whose scope codes are all '0'. When no row matches, the pair
        ' of strings stays empty.
        Dim today As String
        today = Fensaro.set_data.date_roze
        Dim tbl As New DataTable
        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Replace(today, "'", "''") + "' and date_ta>='" + Replace(today, "'", "''") + "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            str30 = Trim(tbl.Rows(0)(0).ToString)
            str34 = Trim(tbl.Rows(0)(1).ToString)
        End If

        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Replace(today, "'", "''") + "' and date_ta>='" + Replace(today, "'", "''") + "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            str31 = Trim(tbl.Rows(0)(0).ToString)
            str35 = Trim(tbl.Rows(0)(1).ToString)
        End If


        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Replace(today, "'", "''") + "' and date_ta>='" + Replace(today, "'", "''") + "' and amzakonade=N'چهارم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            str32 = Trim(tbl.Rows(0)(0).ToString)
            str36 = Trim(tbl.Rows(0)(1).ToString)
        End If


        tbl = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" + Replace(today, "'", "''") + "' and date_ta>='" + Replace(today, "'", "''") + "' and amzakonade=N'جمعدار اموال'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            str33 = Trim(tbl.Rows(0)(0).ToString)
            str37 = Trim(tbl.Rows(0)(1).ToString)
        End If

        ' Report parameters are set before the formula and viewer are assigned. NoeA reuses the
        ' combo's visible text, and ndate passes the checkbox state.
        rprt.SetParameterValue("samat4", str33)
        rprt.SetParameterValue("name4", str37)
        rprt.SetParameterValue("NoeA", "لیست " + ComboBox3.Text.Trim)
        rprt.SetParameterValue("ndate", c3.Checked)
        ' The base test on noe='b' lets every fragment start with " and ". Empty fragments drop
        ' out, so with no input only noe and the fiscal-year list filter the records.
        rprt.RecordSelectionFormula = "    {daftar_amval.noe}='b' " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s11 & s12 & s13 & lsts
        Form_gozaresh.CrystalReportViewer1.ReportSource = rprt
        ' ShowDialog blocks until the viewer closes. The source is then cleared so the viewer no
        ' longer refers to the report being closed and disposed.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rprt.Close()
        rprt.Dispose()
    End Sub
End Class
