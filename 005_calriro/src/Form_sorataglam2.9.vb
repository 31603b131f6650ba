' Builds a report from the current location and the sheet number typed in TextBox1, and previews
' or prints it. The click handler first checks the samat table to set a flag. It then picks one of
' two report classes by formatsoratmajles and fills a typed DataSetSoratRiz from four queries on
' the shared set_data.con connection. AddSoratAglamParameters gives every query the same parameter
' set. Report parameters and a selection formula are set last, and the report is shown in
' Form_gozaresh or sent to the printer.
Option Compare Text
Imports System.Data.SqlClient
Imports Fensaro.fensaro_modules
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the report layout in the click handler: 0, its default, uses SorratMajles3 and 1 uses
    ''' SorratMajles3_2. Any other value makes a click run only the samat lookup and produce no
    ''' report.
    ''' </summary>
    Dim formatsoratmajles As Integer

    ''' <summary>
    ''' Adds all seven parameters to every command, even queries that reference only some of them
    ''' (dehyari uses five, code_hasab six), so one helper serves each adapter below.
    ''' </summary>
    Private Sub AddSoratAglamParameters(ByVal cmd As SqlCommand)
        ' Val reads only the leading number, so "12abc" gives 12, and an empty or non-numeric box
        ' gives 0. The selection formula uses the same Val, so the SQL and the report filter
        ' agree.
        cmd.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        ' Appending "" turns a Nothing code into an empty string, so the parameter gets a string
        ' value rather than no value.
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy & "")
    End Sub

    ''' <summary>
    ''' Both branches run the same steps in the same order. Each fill must succeed before the data
    ''' source is bound, and the first failed query shows its message and ends the handler with
    ''' nothing shown.
    ''' </summary>
    Private Sub صورتمجلسToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles صورتمجلسToolStripMenuItem.Click

        Dim dt As New DataTable
        ' Stays True unless the lookup below finds a matching samat row. It reaches the report as
        ' the NEShSo parameter in either layout.
        Dim NoSamat As Boolean = True
        With objDbfunctions
            ' Any samat row with NEShSo '0' for this exact location makes NoSamat False. The codes
            ' are concatenated into the text here, unlike the parameterised queries that follow.
            dt = .FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then NoSamat = False
        End With
        If formatsoratmajles = 0 Then
            Dim cr As New SorratMajles3()

            Try
                ' An open failure is swallowed, so the first Fill below fails and its error is
                ' shown instead of the report.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
            End Try

            Dim ds As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds.EnforceConstraints = False
            ' dehyari is filtered by location only, not by sheet number or year.
            Dim da As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratAglamParameters(da.SelectCommand)
            Dim dx As New DataTable
            Try
                ' Fill errors are shown to the user and stop the report.
                da.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try


            ' Loads the SoratAglam1 rows for this sheet number (code_s) and year (salmali) at the
            ' current location.
            Dim Dao As New SqlClient.SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratAglamParameters(Dao.SelectCommand)
            Dim dt1 As New DataTable
            Try
                Dao.Fill(ds.Tables("SoratAglam1"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try

            Try
                ' Commits a pending cell edit, so a checkbox just ticked is seen by the loop
                ' below. Any error from the commit is ignored.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            ' By default every SoratAglam2 row of the sheet is loaded.
            Dim sql As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "


            ' One ticked row in column 1 is enough to switch to the filtered query. For example,
            ' with three rows and only the second ticked, only rows whose stored Entekhab is '1'
            ' load. The filter reads the database value, not the grid.
            For i = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    sql = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next

            Dim Dao1 As New SqlClient.SqlDataAdapter(sql, Fensaro.set_data.con)
            AddSoratAglamParameters(Dao1.SelectCommand)
            Dim dt2 As New DataTable
            Try
                Dao1.Fill(ds.Tables("SoratAglam2"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try

            ' code_hasab is filtered by year and location but not by sheet number.
            Dim Dao2 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratAglamParameters(Dao2.SelectCommand)
            Dim dt3 As New DataTable
            Try
                Dao2.Fill(ds.Tables("code_hasab"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try
            ' Bound only after all four fills have succeeded.
            cr.SetDataSource(ds)
            chap_samat = True
            rep_set.seting(cr)
            cr.SetParameterValue("NEShSo", NoSamat)
            ' NoeMali 4 sets name_sh to the company name without "فرمانداری". For any type other
            ' than 1 or 4, name_sh keeps whatever value it already holds.
            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            End If
            ' NoeMali 1 clears namesh and sends the trimmed company name as name_sh instead. Every
            ' other type sends an empty name_sh, so only one of the two parameters carries a
            ' company name.
            If set_narmafzar.NoeMali = 1 Then
                name_sh = ""
                cr.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                cr.SetParameterValue("name_sh", "")
            End If
            cr.SetParameterValue("namesh", name_sh)
            ' The word "بخش" is removed before the name reaches the report.
            cr.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            cr.SetParameterValue("namedy", name_dy)
            cr.SetParameterValue("nomayeshshomare", Ch1.Checked)
            cr.SetParameterValue("nomayeshtarikh", Ch2.Checked)

            ' Repeats the SQL filter in the report's own syntax. salmali and code_s are compared
            ' as numbers, and the five location codes as trimmed, quoted strings. For example,
            ' sheet box "7" and year 3 give {SoratAglam1.salmali}=3 and {SoratAglam1.code_s}=7
            ' followed by the code tests.
            cr.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(set_data.id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(set_data.code_a) & "' and {SoratAglam1.code_sh}='" & Trim(set_data.code_sh) & "' and {SoratAglam1.code_b}='" & Trim(set_data.code_b) & "' and {SoratAglam1.code_da}='" & Trim(set_data.code_da) & "' and {SoratAglam1.code_dy}='" & Trim(set_data.code_dy) & "'"
            Try
                ' noechap 0 previews in a modal viewer; any other value prints straight to the
                ' default printer, and errors from either are shown to the user.
                If noechap = 0 Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = cr
                    Form_gozaresh.ShowDialog()
                    ' Detaches the report from the shared viewer once the dialog closes, because
                    ' the report is disposed in Finally just below.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Else
                    ' Prints one copy, uncollated, from page 1 up to page 1000.
                    cr.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                ' Runs after a preview, a print or an error, so the report object is released on
                ' every path that reaches this Try.
                cr.Close()
                cr.Dispose()
            End Try

        End If
        ' The second layout repeats the first branch step by step. Only the report class and the
        ' grid column tested for ticks differ.
        If formatsoratmajles = 1 Then

            ' SorratMajles3_2 receives the same data set, parameters and selection formula as
            ' SorratMajles3.
            Dim cr As New SorratMajles3_2()

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
            End Try

            Dim ds As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds.EnforceConstraints = False
            Dim da As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratAglamParameters(da.SelectCommand)
            Dim dx As New DataTable
            Try
                da.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try


            Dim Dao As New SqlClient.SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratAglamParameters(Dao.SelectCommand)
            Dim dt1 As New DataTable
            Try
                Dao.Fill(ds.Tables("SoratAglam1"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try

            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim sql As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

            For i = 0 To DataGridView1.RowCount - 1

                ' This layout decides on row selection from grid column 20 rather than column 1.
                ' The query still filters on the stored Entekhab value.
                If DataGridView1.Rows(i).Cells(20).Value = True Then
                    sql = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

                    Exit For
                End If
            Next

            Dim Dao1 As New SqlClient.SqlDataAdapter(sql, Fensaro.set_data.con)
            AddSoratAglamParameters(Dao1.SelectCommand)
            Dim dt2 As New DataTable

            Try
                Dao1.Fill(ds.Tables("SoratAglam2"))

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try

            Dim Dao2 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratAglamParameters(Dao2.SelectCommand)
            Dim dt3 As New DataTable
            Try
                Dao2.Fill(ds.Tables("code_hasab"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End Try

            ' As in the first branch, binding happens only after every fill has succeeded.
            cr.SetDataSource(ds)

            chap_samat = True
            rep_set.seting(cr)
            cr.SetParameterValue("NEShSo", NoSamat)
            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            End If
            If set_narmafzar.NoeMali = 1 Then
                name_sh = ""
                cr.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                cr.SetParameterValue("name_sh", "")
            End If
            cr.SetParameterValue("namesh", name_sh)
            cr.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            cr.SetParameterValue("namedy", name_dy)
            cr.SetParameterValue("nomayeshshomare", Ch1.Checked)
            cr.SetParameterValue("nomayeshtarikh", Ch2.Checked)

            ' Same selection formula as the first layout, so both reports filter the SoratAglam1
            ' rows identically.
            cr.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(set_data.id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(set_data.code_a) & "' and {SoratAglam1.code_sh}='" & Trim(set_data.code_sh) & "' and {SoratAglam1.code_b}='" & Trim(set_data.code_b) & "' and {SoratAglam1.code_da}='" & Trim(set_data.code_da) & "' and {SoratAglam1.code_dy}='" & Trim(set_data.code_dy) & "'"
            Try
                If noechap = 0 Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = cr
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Else
                    ' One copy, uncollated, pages 1 to 1000, as in the first layout.
                    cr.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                ' Releases this layout's report on every path that reaches this Try, as in the
                ' first branch.
                cr.Close()
                cr.Dispose()
            End Try

        End If


    End Sub

End Class
