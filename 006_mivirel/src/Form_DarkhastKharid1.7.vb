' Prints a purchase request as a Crystal report, and inserts blank item rows into the request. The
' print method picks the route: one exact company name goes to printPelrotra, and every other name
' runs the same steps against the DarkhastKharid report. Each route stops when TextBox10 is below
' 1, and hands off to prints when NoeMali is not 1 and the company name lacks the municipality
' word. Otherwise it writes the amount in words to table mab, fills in signer names that are valid
' on the request date, and shows the report in Form_gozaresh, filtered to the fiscal year and
' request code. The insert menu item moves later row numbers up by one, adds a zero row at the
' selected position and then reloads the grid through db_show.
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Variant print route reached from print, using the DarkhastKharidPelrotra report. It also
    ''' sets the samat1 and name1 parameters to empty text.
    ''' </summary>
    Private Sub printPelrotra()
        Try
            ' A TextBox10 value below 1 (blank text gives Val 0) means the request is not
            ' registered yet, so nothing is printed.
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & t1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Both conditions must hold before the job goes to prints: NoeMali must differ from 1,
            ' and the company name must not contain the fixed word. If either one fails, the
            ' report below is used.
            If Fensaro.set_narmafzar.NoeMali <> 1 And InStr(Fensaro.set_data.name_shercat, "شهرداری") < 1 Then
                prints()
                Exit Sub
            End If
            ' The amount is spelled out only when the trimmed t10 text has fewer than 16
            ' characters. Longer text stores an empty string instead.
            If Len(Trim(t10.Text)) < 16 Then
                Dim mab2 As String
                ' The text is split into its last three digits and everything before them. Adad
                ' spells the leading part padded with "000", and Three spells the last three. For
                ' example, "1250500" gives Adad("1250000") plus the joining word plus Three(500).
                If Len(Trim(t10.Text)) > 3 Then
                    ' When Three gives blank text for the last three digits, the joining word and
                    ' the second part are left out.
                    If Trim(Three(CInt(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3)))) = "" Then
                        mab2 = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) + "000") + " ریال"
                    Else
                        mab2 = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) + "000") + " و " + Three(CInt(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3))) + " ریال"
                    End If
                Else
                    ' Three or fewer characters are spelled by Three alone. CInt throws on
                    ' non-numeric text, and the outer Catch then shows the error.
                    mab2 = (Three(CInt(Trim(Val(t10.Text)))) + " ریال")
                End If
                ' This UPDATE has no WHERE clause, so every row of mab gets the new text. It runs
                ' on the shared Form_voroda connection before the report is built.
                Dim q1 As New SqlClient.SqlCommand
                q1.Connection = Form_voroda.con

                q1.CommandText = " update mab set mab=@mab "
                q1.CommandType = CommandType.Text
                q1.Parameters.AddWithValue("@mab", mab2)
                q1.ExecuteNonQuery()
            Else
                ' Same statement as above, but it clears mab for amounts that are too long to
                ' spell out.
                Dim q1 As New SqlClient.SqlCommand
                q1.Connection = Form_voroda.con

                q1.CommandText = " update mab set mab=@mab "
                q1.CommandType = CommandType.Text
                q1.Parameters.AddWithValue("@mab", "")
                q1.ExecuteNonQuery()
            End If
            Dim report As New DarkhastKharidPelrotra
            rep_set.seting(report, "", "", "", "")
            Dim samat1 As String = ""
            Dim samat2 As String = ""
            Dim samat3 As String = ""
            Dim name1 As String = ""
            Dim name2 As String = ""
            Dim name3 As String = ""
            Dim name4 As String = ""
            ' Report parameters that the report may not define are set inside their own Try, so a
            ' missing one is skipped silently.
            Try
                report.SetParameterValue("samat1", samat1)
                report.SetParameterValue("name1", name1)
            Catch ex As Exception

            End Try
            Dim t11 As String = ""
            Dim t22 As String = ""
            Dim t44 As String = ""
            Dim t33 As String = ""
            ' Single quotes are doubled because the date is placed straight into the SQL text
            ' below.
            Dim tmp_date As String = t2.Text.Replace("'", "''")
            Dim tb As New DataTable
            ' Each lookup takes the signer whose date_as to date_ta range contains the request
            ' date, for one role and with every code column at '0'. Only column 1 (name) of the
            ' first row is used. If no row matches, the name stays empty.
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "انباردار" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t33 = Trim(tb.Rows(0).Item(1).ToString)
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "دوم" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t11 = Trim(tb.Rows(0).Item(1).ToString)
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "سوم" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t44 = Trim(tb.Rows(0).Item(1).ToString)
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "کارپرداز" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t22 = Trim(tb.Rows(0).Item(1).ToString)

            ' The variables do not follow query order: t33 (first query) goes to anbardar, t11
            ' (second) to masolmali, t44 (third) to shahrdar and t22 (fourth) to karpardaz.
            Try
                report.SetParameterValue("anbardar", t33)
            Catch ex As Exception
            End Try

            Try
                report.SetParameterValue("masolmali", t11)
            Catch ex As Exception
            End Try

            Try
                report.SetParameterValue("shahrdar", t44)
            Catch ex As Exception
            End Try

            Try
                report.SetParameterValue("karpardaz", t22)
            Catch ex As Exception
            End Try

            ' These calls have no Try of their own. If one fails, the outer Catch ends the print
            ' with an error message.
            report.SetParameterValue("Darkhatkonande", t4.Text.Trim)
            report.SetParameterValue("Masraf", t6.Text.Trim)
            report.SetParameterValue("TadadAshar", TadadAshar)
            report.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            ' Limits the report to the current fiscal year (codesalmali) and the numeric request
            ' code in t1.
            report.RecordSelectionFormula = " {Darkhastkharid.salmali}=" + codesalmali & " and {Darkhastkharid.code_g}=" & Val(t1.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            ' ShowDialog blocks until the viewer closes. After that, the source is detached so the
            ' report can be closed and disposed.
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Main print entry. An exact match on the company name sends the job to printPelrotra. InStr
    ''' is not used here, so this differs from the containment check used later.
    ''' </summary>
    Private Sub print()
        If Fensaro.set_data.name_shercat = "شهرداری اسکو" Then
            printPelrotra()
            Exit Sub
        End If
        Try
            If Val(TextBox10.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "برگه شماره " & t1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Same handoff rule as in printPelrotra.
            If Fensaro.set_narmafzar.NoeMali <> 1 And InStr(Fensaro.set_data.name_shercat, "شهرداری") < 1 Then
                prints()
                Exit Sub
            End If
            If Len(Trim(t10.Text)) < 16 Then
                Dim mab2 As String
                If Len(Trim(t10.Text)) > 3 Then
                    If Trim(Three(CInt(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3)))) = "" Then
                        mab2 = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) + "000") + " ریال"
                    Else
                        mab2 = Adad(Mid(Trim(t10.Text), 1, Len(Trim(t10.Text)) - 3) + "000") + " و " + Three(CInt(Mid(Trim(t10.Text), Len(Trim(t10.Text)) - 2, 3))) + " ریال"
                    End If
                Else
                    mab2 = (Three(CInt(Trim(Val(t10.Text)))) + " ریال")
                End If
                Dim q1 As New SqlClient.SqlCommand
                q1.Connection = Form_voroda.con

                q1.CommandText = " update mab set mab=@mab "
                q1.CommandType = CommandType.Text
                q1.Parameters.AddWithValue("@mab", mab2)
                q1.ExecuteNonQuery()
            Else
                Dim q1 As New SqlClient.SqlCommand
                q1.Connection = Form_voroda.con

                q1.CommandText = " update mab set mab=@mab "
                q1.CommandType = CommandType.Text
                q1.Parameters.AddWithValue("@mab", "")
                q1.ExecuteNonQuery()
            End If
            ' Unlike the variant route, this report gets no samat1 or name1 parameters.
            Dim report As New DarkhastKharid
            rep_set.seting(report, "", "", "", "")

            Dim t11 As String = ""
            Dim t22 As String = ""
            Dim t44 As String = ""
            Dim t33 As String = ""
            Dim tmp_date As String = t2.Text.Replace("'", "''")
            Dim tb As New DataTable
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "انباردار" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t33 = Trim(tb.Rows(0).Item(1).ToString)
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "دوم" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t11 = Trim(tb.Rows(0).Item(1).ToString)
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "سوم" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t44 = Trim(tb.Rows(0).Item(1).ToString)
            tb = objDbfunctions.FunQryAsli("select semat,name from amzakonadegan where date_as<='" & tmp_date & "' and date_ta>='" & tmp_date & "' and amzakonade=N'" & "کارپرداز" & "'  and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
            If tb.Rows.Count > 0 Then t22 = Trim(tb.Rows(0).Item(1).ToString)

            ' Each signer parameter is optional in the report. Its own Try lets a report without
            ' that parameter still print.
            Try
                report.SetParameterValue("anbardar", t33)
            Catch ex As Exception
            End Try

            Try
                report.SetParameterValue("masolmali", t11)
            Catch ex As Exception
            End Try

            Try
                report.SetParameterValue("shahrdar", t44)
            Catch ex As Exception
            End Try

            Try
                report.SetParameterValue("karpardaz", t22)
            Catch ex As Exception
            End Try

            ' These four parameters have no inner Try, so a failure here ends the print through
            ' the outer Catch.
            report.SetParameterValue("Darkhatkonande", t4.Text.Trim)
            report.SetParameterValue("Masraf", t6.Text.Trim)
            report.SetParameterValue("TadadAshar", TadadAshar)
            report.SetParameterValue("TadadMablagVahed", TadadMablagVahed)
            report.RecordSelectionFormula = " {Darkhastkharid.salmali}=" + codesalmali & " and {Darkhastkharid.code_g}=" & Val(t1.Text)
            Form_gozaresh.CrystalReportViewer1.ReportSource = report
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            report.Close()
            report.Dispose()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' The toolbar print button only calls print. All checks and routing happen there.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub


    ''' <summary>
    ''' Inserts an empty item row above the selected grid row of the current request.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' A mismatch between t1 and TextBox22 is reported as the code being open by namekarbar,
        ' and nothing is changed.
        If Trim(t1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Commits any cell still being edited so the grid values read below are current. A
            ' failure is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        If Trim(t1.Text) <> "" Then
            ' Rows can be inserted only while TextBox10 is 0, that is, while the form is not yet
            ' registered.
            If Val(TextBox10.Text) = 0 Then
                Try
                    ' With no current row, CurrentRow is Nothing and the property access throws.
                    ' The Catch shows the same select-a-row message.
                    If DataGridView1.CurrentRow.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                If DataGridView1.Rows.Count > 0 Then
                    ' The shift assumes row numbers in column 0 run up to Rows.Count. The current
                    ' row's column 0 value is the position where the new row will go.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    Dim radif_jari As Integer = DataGridView1.CurrentRow.Cells(0).Value
                    ' The loop counts downward so that each row moves to a number already vacated.
                    ' For example, with rows 1 to 5 and row 3 selected, the updates go 5→6, 4→5,
                    ' 3→4. Counting upward would turn 3 into 4 and then move both rows numbered 4
                    ' to 5.
                    For rr As Integer = radif_akhar To radif_jari Step -1
                        Dim qq As New SqlClient.SqlCommand
                        qq.Connection = Form_voroda.con
                        ' The codes are built into the SQL text, and only the new r value is
                        ' passed as a parameter.
                        qq.CommandText = " update Darkhastkharid2 set r=@r  where   code_g='" & Val(t1.Text) & "' and salmali='" & codesalmali & "' and r='" & rr & "'"
                        qq.CommandType = CommandType.Text
                        qq.Parameters.AddWithValue("@r", rr + 1)
                        qq.ExecuteNonQuery()
                    Next
                    Dim q As New SqlClient.SqlCommand
                    q.Connection = Form_voroda.con
                    q.CommandText = "insert into Darkhastkharid2(salmali,code_g,r,tadad,mab_v)values(@salmali,@code_g,@r,@tadad,@mab_v)"
                    ' The fiscal year comes from Form_main.TextBox5 here, while the shift above
                    ' matched rows on codesalmali.
                    q.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    q.Parameters.AddWithValue("@code_g", Val(t1.Text))
                    ' The new row takes the number the selected row had before the shift, with
                    ' quantity and unit price at 0.
                    q.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    q.Parameters.AddWithValue("@tadad", 0)
                    q.Parameters.AddWithValue("@mab_v", 0)
                    q.ExecuteNonQuery()
                    ' Reloads the grid so it shows the renumbered rows and the new one.
                    db_show()
                End If
            Else
                ' A registered form cannot take new rows, so the user is only told that it is
                ' already registered.
                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub


End Class
