' Builds a Crystal Reports record-selection formula from range fields on the form and shows the
' asset-register report built on daftar_amval. The print routine first turns each pair of bounds
' into a formula fragment that starts with " and", leaving it empty when a bound is missing or
' invalid. It then reads the current financial year's dates, the four signatories valid for that
' year, and every financial year that shares code_dy, and passes these to the report as parameters
' and filters. It shows the report modally in Form_gozaresh and releases it when the dialog
' closes.
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro
Partial Public Class Form_gozarsh_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Trims the value and doubles every single quote, so the value can sit inside a single-quoted
    ''' formula literal; for example, O'x becomes O''x.
    ''' </summary>
    Private Function FormulaText(ByVal value As String) As String
        Return Replace(Trim(value), "'", "''")
    End Function

    Private Sub print()

        ' Val turns text with no leading number into 0, so a non-numeric entry still yields a
        ' filter value of 0.
        If Trim(t28.Text) <> "" Then
            s13 = " and {daftar_amval.code_a}=" & Val(t27.Text) & "  "
        Else
            s13 = ""
        End If


        ' When NoeMali is not 1 and name_shercat lacks the given text, prints produces the report
        ' instead and none of the filters below are used.
        If NoeMali <> 1 And InStr(name_shercat, "شهرداری") < 1 Then
            Me.prints()
            Exit Sub
        End If
        ' Range runs from group t1, code t5, through group t3, code t7. In the same group, both
        ' code bounds apply to that one group. In adjacent groups, it takes the tail of the first
        ' group or the head of the last. Otherwise it adds the whole groups between them; for
        ' example, t1=3 and t3=6 adds code_g_k in 4 to 5.
        If Trim(t1.Text) <> "" And Trim(t5.Text) <> "" And Trim(t3.Text) <> "" And Trim(t7.Text) <> "" Then
            If Trim(t1.Text) = Trim(t3.Text) Then
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") and ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & " )  ) "
            ElseIf Val(t3.Text) - Val(t1.Text) = 1 Then
                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ") ) "
            Else

                s1 = " and (( {daftar_amval.code_g_k}= " & Val(Trim(t1.Text)) & " and {daftar_amval.code_m_k} >= " & Val(Trim(t5.Text)) & ") or ( {daftar_amval.code_g_k}  =  " & Val(Trim(t3.Text)) & " and  {daftar_amval.code_m_k} <= " & Val(Trim(t7.Text)) & ")  or({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) + 1 & " to " & Val(Trim(t3.Text)) - 1 & ")) "
            End If
        Else
            ' Without both codes, only an inclusive group range is applied, and only when both
            ' group fields are filled.
            If Trim(t1.Text) <> "" And Trim(t3.Text) <> "" Then
                s1 = " and ({daftar_amval.code_g_k} in " & Val(Trim(t1.Text)) & " to  " & Val(Trim(t3.Text)) & ")"
            Else
                s1 = ""
            End If
        End If
        If Trim(t9.Text) <> "" And Trim(t11.Text) <> "" Then
            ' Mid(...,4) drops the first three characters before Val; for example, 101025 becomes
            ' "025" and is filtered as 25.
            s2 = " and ({daftar_amval.code_m_m} >= " & Val(Mid(Trim(t9.Text), 4)) & "  and   {daftar_amval.code_m_m} <=" & Val(Mid(Trim(t11.Text), 4)) & " ) "
        Else
            s2 = ""
        End If
        If Trim(t13.Text) <> "" And Trim(t15.Text) <> "" Then
            ' Uses the same three-character prefix stripping as the code_m_m range above.
            s3 = " and ({daftar_amval.code_m_t} >= " & Val(Mid(Trim(t13.Text), 4)) & "  and   {daftar_amval.code_m_t} <=" & Val(Mid(Trim(t15.Text), 4)) & " ) "
        Else
            s3 = ""
        End If
        ' The Shamsi-to-Miladi conversion serves only as a validity check. The filter itself
        ' compares the Shamsi text as a string range, so ordering follows character order.
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t17.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t18.Text))) Then
            s4 = " and {daftar_amval.date_g}  in '" & FormulaText(t17.Text) & "' to  '" & FormulaText(t18.Text) & "'"
        Else
            s4 = ""
        End If

        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(t19.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(t20.Text))) Then
            ' Removal-date filtering excludes mojode 4 and 5. Those two states are handled only by
            ' the TextBox4/TextBox3 range further down.
            s5 = " and {daftar_amval.date_h}  in '" & FormulaText(t19.Text) & "' to  '" & FormulaText(t20.Text) & "' and {daftar_amval.mojode}<>5 and {daftar_amval.mojode}<> 4   "
        Else
            s5 = ""
        End If
        If Trim(t21.Text) <> "" And Trim(t22.Text) <> "" Then
            s6 = " and {daftar_amval.code_g} in " & Val(Trim(t21.Text)) & " to  " & Val(Trim(t22.Text)) & ""
        Else
            s6 = ""
        End If
        If Trim(t23.Text) <> "" And Trim(t24.Text) <> "" Then
            ' Like the date range above, this excludes mojode 4 and 5. The TextBox1/TextBox2 range
            ' covers exactly those states.
            s7 = " and {daftar_amval.code_h} in " & Val(Trim(t23.Text)) & " to  " & Val(Trim(t24.Text)) & "  and {daftar_amval.mojode}<> 5 and {daftar_amval.mojode}<> 4 "
        Else
            s7 = ""
        End If
        If Trim(t25.Text) <> "" And Trim(t26.Text) <> "" Then
            s8 = " and {daftar_amval.sh_amval} in " & Val(Trim(t25.Text)) & " to  " & Val(Trim(t26.Text)) & " "
        Else
            s8 = ""
        End If
        'ammval gharargerefteh
        If IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox4.Text))) And IsDate(Form_salmalia.ShamsiToMiladi(Trim(TextBox3.Text))) Then
            ' Complements the removal-date range by keeping only mojode 5 or 4 within the dates
            ' from TextBox4 to TextBox3.
            s11 = " and {daftar_amval.date_h}  in '" & FormulaText(TextBox4.Text) & "' to  '" & FormulaText(TextBox3.Text) & "' and ({daftar_amval.mojode}=5 or  {daftar_amval.mojode}=4) "
        Else
            s11 = ""
        End If
        If Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "" Then
            s12 = " and {daftar_amval.code_h} in " & Val(Trim(TextBox1.Text)) & " to  " & Val(Trim(TextBox2.Text)) & "  and ({daftar_amval.mojode}=5 or  {daftar_amval.mojode}=4) "
        Else
            s12 = ""
        End If
        ' Index 0 adds nothing; index n adds kala.Noe = n. It is appended to s12, so it applies
        ' even when s12 was empty.
        If ComboBox3.SelectedIndex > 0 Then s12 = s12 & " and {kala.Noe} = " & ComboBox3.SelectedIndex & " "

        Dim rpt As New daftar_amval

        Call seting(rpt, "", "", "", "")
        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim samat4 As String = ""

        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim name4 As String = ""



        Dim tbl1 As New DataTable
        Dim DateAs, DateTah As String


        ' Both dates default to Form_main.data1 and are replaced by the start and end of the
        ' financial year when sal_mali has a row for codesalmali.
        DateAs = Form_main.data1
        DateTah = Form_main.data1
        Dim tblsl As New DataTable

        tblsl = objDbfunctions.FunQry("select shoro,payan from sal_mali where code='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
        If tblsl.Rows.Count > 0 Then
            DateAs = Trim(tblsl.Rows(0)(0).ToString)
            DateTah = Trim(tblsl.Rows(0)(1).ToString)

        End If
        ' Picks the first signatory row whose validity spans the whole year, for the given role,
        ' with every org code '0'. If no row matches, the title and name stay empty.
        tbl1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & DateAs & "' and date_ta>='" & DateTah & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count > 0 Then
            samat1 = Trim(tbl1.Rows(0)(0).ToString)
            name1 = Trim(tbl1.Rows(0)(1).ToString)
        End If
        tbl1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & DateAs & "' and date_ta>='" & DateTah & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count > 0 Then
            samat2 = Trim(tbl1.Rows(0)(0).ToString)
            name2 = Trim(tbl1.Rows(0)(1).ToString)
        End If
        tbl1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & DateAs & "' and date_ta>='" & DateTah & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count > 0 Then
            samat3 = Trim(tbl1.Rows(0)(0).ToString)
            name3 = Trim(tbl1.Rows(0)(1).ToString)
        End If
        tbl1 = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & DateAs & "' and date_ta>='" & DateTah & "' and amzakonade=N'چهارم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count > 0 Then
            samat4 = Trim(tbl1.Rows(0)(0).ToString)
            name4 = Trim(tbl1.Rows(0)(1).ToString)
        End If

        ' Every parameter receives a value, possibly empty, before the report is displayed.
        rpt.SetParameterValue("samat1", samat1)
        rpt.SetParameterValue("name1", name1)
        rpt.SetParameterValue("samat2", samat2)
        rpt.SetParameterValue("name2", name2)
        rpt.SetParameterValue("samat3", samat3)
        rpt.SetParameterValue("name3", name3)
        rpt.SetParameterValue("samat4", samat4)
        rpt.SetParameterValue("name4", name4)
        Dim s_mali_sh As String = ""
        Dim tbl_sh_mali As New DataTable
        ' Rows with an empty code_dy never match, because of the code_dy<>'' test.
        tbl_sh_mali = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If tbl_sh_mali.Rows.Count > 0 Then
            For i As Integer = 0 To tbl_sh_mali.Rows.Count - 1
                If i = 0 Then
                    ' OR-joins one salmali equality per year; for example, codes 5 and 7 give "
                    ' and ( salmali=5 or salmali=7 )". With no rows, no year restriction applies.
                    s_mali_sh = " {daftar_amval.salmali}=" & Val(tbl_sh_mali.Rows(i)(0).ToString) & "  "
                Else
                    s_mali_sh = s_mali_sh & " or  {daftar_amval.salmali}=" & Val(tbl_sh_mali.Rows(i)(0).ToString) & "  "
                End If
            Next
            s_mali_sh = " and (" & s_mali_sh & " )"
        End If
        rpt.SetParameterValue("ndate", c3.Checked)
        ' noe='b' is always required. Every other fragment starts with " and" or is empty, so any
        ' mix of them concatenates into a valid formula.
        rpt.RecordSelectionFormula = "   {daftar_amval.noe}='b' " & s1 & s2 & s3 & s4 & s5 & s6 & s7 & s8 & s11 & s12 & s13 & s_mali_sh
        Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
        ' ShowDialog blocks until the viewer closes. Only then is the shared viewer's source
        ' cleared, and the report closed and disposed.
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rpt.Close()
        rpt.Dispose()

    End Sub
End Class
