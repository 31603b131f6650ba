' Prints a warehouse transfer document and opens a related dialog for it. The print handler first
' checks that the transfer is saved, then writes the amount from TextBox4 as words into the mab
' table. It then looks up the signatories in force on the transfer date and a code from g_anbar2,
' and passes them as report parameters. It filters the report to this transfer within the fiscal
' years linked to Classfrm.code_dy and shows it modally before disposing it. The second handler
' hands the transfer number and a type code to Form_zamayemD1 through shared fields, then resets
' those fields.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Partial Public Class Form_Havale_Anbar_riyali_amval
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' One organization name takes a separate print routine and skips every step below,
        ' including the saved-record check.
        If Fensaro.set_data.name_shercat = "شهرداری اسکو" Then
            printOsko2()
            Exit Sub

        End If
        ' TextBox9 holds the saved record's key, so a value below 1, which includes blank text
        ' because Val gives 0, means the transfer was never stored.
        If Val(TextBox9.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "حواله شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim vaz As String

        ' Amounts of 16 or more characters are not spelled out, and mab is set to an empty string
        ' instead.
        If Len(Trim(TextBox4.Text)) < 16 Then
            If Len(Trim(TextBox4.Text)) > 3 Then
                ' The last three digits are spelled by Three and the leading part by Adad with
                ' "000" appended. For example, "1250500" gives Adad("1250000") & " و " &
                ' Three("500"). When the tail spells as blank, as with "000", the joining word is
                ' left out.
                If (Trim(Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)))) = "" Then
                    vaz = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " ریال"
                Else
                    vaz = Adad(Mid(Trim(TextBox4.Text), 1, Len(Trim(TextBox4.Text)) - 3) & "000") & " و " & Three(Mid(Trim(TextBox4.Text), Len(Trim(TextBox4.Text)) - 2, 3)) & " ریال"
                End If
            Else
                ' Amounts of three digits or fewer go through Val first, so leading zeros and
                ' stray characters are dropped before Three spells the number.
                vaz = Three(Trim(Val(TextBox4.Text))) & " ریال"
            End If

            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            ' The update has no WHERE clause, so every row of mab receives the same text.
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", vaz)
            cmd.ExecuteNonQuery()
        Else
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = " update mab set mab=@mab "
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@mab", "")
            cmd.ExecuteNonQuery()


        End If

        Dim rep As havale_a_r_amvalAmodi = New havale_a_r_amvalAmodi
        Dim samat1 As String = ""
        Dim samat2 As String = ""
        Dim samat3 As String = ""
        Dim name1 As String = ""
        Dim name2 As String = ""
        Dim name3 As String = ""
        Dim name4 As String = ""
        Dim dt As New DataTable

        ' Single quotes are doubled because the date is placed inside SQL string literals below.
        Dim tarikh As String = Replace(TextBox2.Text, "'", "''")
        ' Each of the three signatory lookups keeps only the first matching row. If nothing
        ' matches, the title and name stay empty and the report gets blanks.
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'انباردار'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat1 = Trim(dt.Rows(0).Item(0).ToString)
            name1 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'دوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat2 = Trim(dt.Rows(0).Item(0).ToString)
            name2 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tarikh & "' and date_ta>='" & tarikh & "' and amzakonade=N'سوم'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            samat3 = Trim(dt.Rows(0).Item(0).ToString)
            name3 = Trim(dt.Rows(0).Item(1).ToString)
        End If
        dt = objDbfunctions.FunQry("select code_gKh from g_anbar2  where noe='b' and   " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_gKh>'0' and code_g=" & Val(TextBox6.Text) & " and salmali='" & Replace(codesalmali, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            name4 = Trim(dt.Rows(0).Item(0).ToString)
        End If
        rep.SetParameterValue("samat1", samat1)
        rep.SetParameterValue("name1", name1)
        rep.SetParameterValue("samat2", samat2)
        rep.SetParameterValue("name2", name2)
        rep.SetParameterValue("samat3", samat3)
        rep.SetParameterValue("name3", name3)
        rep.SetParameterValue("TadadAshar", TadadAshar)
        rep.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
        rep.SetParameterValue("name4", name4)
        seting(rep, "", "", "", "")
        Dim ms As String = ""
        Dim dts As New DataTable
        dts = objDbfunctions.FunQry("select code from  sal_mali where  code_dy<>'' and   code_dy='" & Replace(Classfrm.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dts.Rows.Count > 0 Then
            For i = 0 To dts.Rows.Count - 1
                If i = 0 Then
                    ' This builds an OR list of fiscal-year codes. Codes 3 and 4 give " and (
                    ' {havale_a.salmali}=3 or {havale_a.salmali}=4 )". With no rows, ms stays
                    ' empty and no year filter is added.
                    ms = " {havale_a.salmali}=" & Val(dts.Rows(i).Item(0).ToString) & "  "
                Else
                    ms = ms & " or  {havale_a.salmali}=" & Val(dts.Rows(i).Item(0).ToString) & "  "
                End If
            Next
            ms = " and (" & ms & " )"
        End If
        ' With an empty transfer number, no selection formula is set, so the report runs with
        ' whatever formula it already holds.
        If TextBox1.Text <> "" Then


            rep.RecordSelectionFormula = "{havale_a.noe}='b'  and {havale_a.code_h}=" & Val(TextBox1.Text) & " and {havale_a.code_a}=" & Val(TextBox7.Text) & ms

        End If
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        ' The viewer's source is cleared before the report is closed and disposed, so the viewer
        ' no longer holds it.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        ' Blank text and "-1" both mean the form has not been saved.
        If Trim(TextBox9.Text) = "" Or Trim(TextBox9.Text) = "-1" Then
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Form_zamayemD1.code_sform = Val(TextBox1.Text)
        Form_zamayemD1.Noe = "9"
        Form_zamayemD1.ShowDialog()
        Form_zamayemD1.Dispose()
        ' The shared fields are reset after the dialog closes so that a later opening does not
        ' inherit this transfer number or type.
        Form_zamayemD1.code_sform = "0"
        Form_zamayemD1.Noe = "0"
    End Sub

End Class
