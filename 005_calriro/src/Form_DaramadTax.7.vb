' Builds a purchase-request report for the unit named by code_a, code_sh, code_b, code_da and
' code_dy and for the record number typed in TextBox1, then shows it in a viewer or sends it to
' the printer. formatDarkhastKharid picks one of three report classes, and each path runs the same
' steps in order: open the shared Fensaro.set_data.con, fill a DataSetSoratRiz from dehyari,
' DaramadTax1, DaramadTax2 and code_hasab, bind it, call seting, set parameters and the record
' selection formula, then output, close and dispose. The tick column of DataGridView1 decides
' whether DaramadTax2 is cut down to Entekhab='1' rows. In the second and third layouts it also
' picks the grid rows whose budget lines become the notes p1 to p4, looked up in tafsili_hasab2.
' Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text
Imports System
Imports System.DateTime
Imports Excel = Microsoft.Office.Interop.Excel
Imports Janus.Windows.GridEX
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Menu handler that prints the request. Everything it reads comes from form state: TextBox1,
    ''' the five unit codes, id_salmali, NoeMali, noechap, the name fields, Ch1, Ch2 and the grid.
    ''' It returns nothing and shows errors only through message boxes. The three branches repeat
    ''' the same data loading, so a change to a query or parameter has to be made in each branch
    ''' that should get it.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click

        If (Val(t4.Text) = 0 And Val(t4.Tag) = 0) Then
        End If

        ' A value of 0 uses Sanade_DarKhastKHaridTadad, which receives no p1 to p4 notes. A value
        ' of 1 uses the second layout. Any other value falls through to the A5 layout in the last
        ' Else.
        If (formatDarkhastKharid = 0) Then


            ' The report object is created before any data is loaded. Every exit path below
            ' disposes it: the early Exit Sub after a DaramadTax1 failure, and the Finally after
            ' output.
            Dim rep As New calriro.Sanade_DarKhastKHaridTadad()

            ' The shared connection is opened only when it is Closed, and Fill then leaves it
            ' open. If Open fails, the error is dropped. Each Fill below is also wrapped, but a
            ' failed DaramadTax1 fill is shown to the user and stops the report.
            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception
            Finally
            End Try
            ' A new typed data set on every click, so tables filled by name below start empty
            ' instead of collecting rows from an earlier print.
            Dim ds As DataSetSoratRiz = New DataSetSoratRiz
            ' dehyari is matched on the five unit codes only, with no year or record filter. These
            ' five codes are sent as parameters, while code_s and salmali in the next queries are
            ' pasted into the SQL text.
            Dim SqlAdapter As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            Dim adp As New DataTable
            Try
                ' dehyari and code_hasab are tables of the typed DataSetSoratRiz; it has no
                ' DaramadTax1 or DaramadTax2, so those are filled by name and added to it. A fill
                ' error is silently skipped, except for DaramadTax1.
                SqlAdapter.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
            End Try

            ' code_s is Val(TextBox1.Text) written into quotes. Val reads only a leading number,
            ' so "12" and "12ab" both give code_s='12', and an empty box gives code_s='0'. The SQL
            ' side uses set_data.id_salmali for the year.
            Dim SqlAdapter1 As New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            Dim adp1 As New DataTable
            Try
                ' Fill with a table name creates a DaramadTax1 table in ds from the result
                ' columns, because the typed set has none.
                SqlAdapter1.Fill(ds, "DaramadTax1")
            Catch ex As Exception
                ' This return skips the Finally further down, so the report is disposed here
                ' before leaving. Nothing has been bound or shown at this point.
                System.Windows.Forms.MessageBox.Show(ex.Message)
                rep.Dispose()
                Exit Sub
            End Try

            Try
                ' Commits a tick the user is still editing, so the loop below reads the box's new
                ' state in Cells(1) rather than the value before the click. Any exception from
                ' EndEdit is ignored.
                DataGridView1.EndEdit()
            Catch eb As Exception
            End Try

            ' The default query takes every DaramadTax2 row for this record, year and unit. It
            ' stays in use when no grid row is ticked.
            Dim ss As String = " select  * from  DaramadTax2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim RowCountt As Integer = 0
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' Only whether some row is ticked matters here, and the loop stops at the first
                ' one. Which lines print is then decided by the Entekhab column stored in the
                ' database, not by which grid rows carry ticks.
                If (DataGridView1.Rows(i).Cells(1).Value = True) Then
                    ss = " select  * from  DaramadTax2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If

            Next
            ' The adapter is built from whichever text ss ended up with, and gets the same five
            ' unit parameters as the other queries.
            Dim SqlAdapter9 As New SqlClient.SqlDataAdapter(ss, Fensaro.set_data.con)
            SqlAdapter9.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            SqlAdapter9.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            SqlAdapter9.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            SqlAdapter9.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            SqlAdapter9.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            Dim adp9 As New DataTable
            Try
                ' An error here is not shown. The report is then bound without DaramadTax2 rows
                ' and still prints.
                SqlAdapter9.Fill(ds, "DaramadTax2")
            Catch ex As Exception
            End Try

            ' code_hasab is filtered by year and unit but not by code_s, so every account row of
            ' that unit and year is loaded for the report.
            Dim SqlAdapter2 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            Dim adp2 As New DataTable
            Try
                SqlAdapter2.Fill(ds.Tables("code_hasab"))
            Catch ex As Exception
            End Try
            ' Bound after all four fills, so the report receives the tables as filled above.
            rep.SetDataSource(ds)
            ' chap_samat is set to True before seting(rep) runs, so seting sees it as True.
            chap_samat = True
            seting(rep)
            ' When NoeMali is 4, name_sh becomes name_shercat with the word "فرمانداری" removed.
            ' name_sh is not declared in this method, so the new value stays after the click ends.
            If (NoeMali = 4) Then
                name_sh = name_shercat.Replace("فرمانداری", "")
            End If
            ' When NoeMali is 1, the full trimmed name_shercat goes to the name_sh parameter and
            ' namesh gets an empty string. In every other case the name_sh parameter is empty and
            ' namesh carries name_sh.
            If (NoeMali = 1) Then
                name_sh = ""
                rep.SetParameterValue("name_sh", Trim(name_shercat))
            Else
                rep.SetParameterValue("name_sh", "")
            End If
            ' For NoeMali values other than 1 and 4, name_sh keeps whatever value it already had,
            ' including one left by an earlier run.
            rep.SetParameterValue("namesh", name_sh)
            ' Only the word "بخش" is removed and the result is not trimmed. For example "بخش
            ' مرکزی" is passed as " مرکزی" with its leading space.
            rep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rep.SetParameterValue("namedy", name_dy)
            ' Ch2 drives nomayeshtarikh and Ch1 drives nomayeshshomare. Keep this pairing if
            ' either check box is moved or renamed.
            rep.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            rep.SetParameterValue("nomayeshshomare", Ch1.Checked)
            ' salmali and code_s are written without quotes, as numbers, and the five codes are
            ' quoted and trimmed. With id_salmali "5", TextBox1 "12" and code_a "01", the text
            ' begins {DaramadTax1.salmali}=5 and {DaramadTax1.code_s}=12 and
            ' {DaramadTax1.code_a}='01'. This filters again the rows the SQL already limited.
            rep.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(code_a) & "' and {DaramadTax1.code_sh}='" & Trim(code_sh) & "' and {DaramadTax1.code_b}='" & Trim(code_b) & "' and {DaramadTax1.code_da}='" & Trim(code_da) & "' and {DaramadTax1.code_dy}='" & Trim(code_dy) & "'"
            Try


                ' When noechap is 0, the report opens in the viewer, and ShowDialog blocks until
                ' that form closes. Any other value prints without a preview. An exception in
                ' either path is caught and its message is shown to the user.
                If noechap = 0 Then
                    ' The viewer on Form_gozaresh's default instance gets this report. rep must
                    ' not be closed until ShowDialog returns.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                    Form_gozaresh.ShowDialog()
                Else
                    ' Prints one copy, not collated, pages 1 to 1000, on the report's current
                    ' printer, without a preview.
                    rep.PrintToPrinter(1, False, 1, 1000)

                End If
            Catch ex As Exception
                System.Windows.Forms.MessageBox.Show(ex.Message)
            Finally
                ' Runs after the viewer closes or the print call returns, whether or not an error
                ' occurred, and frees the report's resources for the next click.
                rep.Close()
                rep.Dispose()
            End Try
        Else
            ' The second layout adds the four budget notes p1 to p4 and sets tik_shode while
            ' choosing the DaramadTax2 query.
            If (formatDarkhastKharid = 1) Then


                ' Sanade_DarKhastKHaridTadad2 expects the p1 to p4 parameters on top of those used
                ' by the first layout.
                Dim rep As New calriro.Sanade_DarKhastKHaridTadad2()

                ' As in the first layout, an error while opening the connection is dropped, and
                ' the fills below then fail on their own.
                Try
                    If Fensaro.set_data.con.State = ConnectionState.Closed Then
                        Fensaro.set_data.con.Open()
                    End If
                Catch ex As Exception
                Finally
                End Try
                Dim ds As DataSetSoratRiz = New DataSetSoratRiz
                Dim SqlAdapter As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adp As New DataTable
                Try
                    SqlAdapter.Fill(ds.Tables("dehyari"))
                Catch ex As Exception
                End Try

                ' Same DaramadTax1 query as the first layout, with the same Val rule for code_s.
                Dim SqlAdapter1 As New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adp1 As New DataTable
                Try
                    ' Unlike the first layout, a DaramadTax1 error here is swallowed and the
                    ' report still runs, with no DaramadTax1 rows to match the selection formula.
                    SqlAdapter1.Fill(ds, "DaramadTax1")
                Catch ex As Exception
                End Try

                Try
                    ' Needed before both uses of the tick column: choosing the query just below
                    ' and assigning notes later.
                    DataGridView1.EndEdit()
                Catch eb As Exception
                End Try

                Dim ss As String = " select  * from  DaramadTax2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Dim RowCountt As Integer = 0
                Dim tik_shode As Integer = 0
                ' As well as switching to the Entekhab='1' query on the first ticked row, this
                ' loop sets tik_shode, which later decides how p1 to p4 are built.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If (DataGridView1.Rows(i).Cells(1).Value = True) Then
                        ss = " select  * from  DaramadTax2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                        tik_shode = 1
                        Exit For
                    End If

                Next
                ' Sent with the same five unit parameters, whether ss holds the Entekhab query or
                ' the default one.
                Dim SqlAdapterq As New SqlClient.SqlDataAdapter(ss, Fensaro.set_data.con)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adpq As New DataTable
                Try
                    ' A failure is silent, as in the first layout.
                    SqlAdapterq.Fill(ds, "DaramadTax2")
                Catch ex As Exception
                End Try

                Dim SqlAdapter2 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adp2 As New DataTable
                Try
                    ' A failed code_hasab fill is also ignored, leaving that table empty in the
                    ' bound data set.
                    SqlAdapter2.Fill(ds.Tables("code_hasab"))
                Catch ex As Exception
                End Try
                ' Bound before the notes are worked out. Notes are parameters, not table data, so
                ' they can be set after binding.
                rep.SetDataSource(ds)
                ' Same order as the first layout: the flag is set first, then seting runs on the
                ' report.
                chap_samat = True
                seting(rep)
                ' Each note starts empty, and an empty note is what the report gets for any slot
                ' that finds no row.
                Dim p1 As String = ""
                Dim p2 As String = ""
                Dim p3 As String = ""
                Dim p4 As String = ""
                ' tik_shode picks where the notes come from. If it is 0 (nothing ticked), they come from
                ' the first four grid rows by position. If it is 1, they come from the first four
                ' ticked rows. This must match the DaramadTax2 query chosen above, or the notes
                ' will describe lines other than those printed.
                If (tik_shode = 0) Then
                    ' Each Rows.Count test keeps a grid with fewer than four rows from reading
                    ' past its end. With two rows, only p1 and p2 can be filled.
                    If (DataGridView1.Rows.Count > 0) Then
                        Dim dtd1 As New DataTable
                        ' Cells 14 to 18 of the row supply code_g, code_k, code_m, code_t and
                        ' code_t2. They are trimmed, and each single quote is doubled so the value
                        ' stays inside its SQL string. The year and the five unit codes narrow the
                        ' lookup to this unit's budget lines.
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(0).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(0).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(0).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(0).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(0).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        ' When tafsili_hasab2 has no matching line, the slot stays empty and no
                        ' error is raised.
                        If (dtd1.Rows.Count > 0) Then
                            ' Only the first returned row is used. Its name_t2 (column 1) and
                            ' code_h (column 0) go into a fixed Persian sentence followed by
                            ' salmali, saying that buying the items above from that budget line
                            ' and row for that year is permitted.
                            p1 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    ' The second grid row, by position, feeds p2, whether or not it is ticked.
                    If (DataGridView1.Rows.Count > 1) Then
                        Dim dtd1 As New DataTable
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(1).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(1).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(1).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(1).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(1).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            p2 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    ' The third row feeds p3 under the same lookup and empty-result rule.
                    If (DataGridView1.Rows.Count > 2) Then
                        Dim dtd1 As New DataTable
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(2).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(2).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(2).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(2).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(2).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            p3 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    ' The fourth row feeds p4. Rows after the fourth never produce a note in this
                    ' branch.
                    If (DataGridView1.Rows.Count > 3) Then
                        Dim dtd1 As New DataTable
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(3).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(3).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(3).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(3).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(3).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            p4 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                Else
                    ' tedad_tik counts only ticked rows, in grid order. The 1st, 2nd, 3rd and 4th ticked
                    ' rows fill p1, p2, p3 and p4. A 5th or later ticked row still increments tedad_tik
                    ' but matches no slot, so it adds no note. Unticked rows between ticked ones
                    ' do not use up a slot. For example, ticks on rows 2, 5 and 9 fill p1, p2 and
                    ' p3 and leave p4 empty.
                    Dim tedad_tik As Integer = 0
                    ' Walks every grid row, but only ticked rows reach the lookups, and tedad_tik
                    ' sets which slot each one fills.
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If (DataGridView1.Rows(i).Cells(1).Value = True) Then
                            If (tedad_tik = 0) Then

                                Dim dtd1 As New DataTable
                                ' The same tafsili_hasab2 lookup as the positional branch, but the
                                ' codes come from row i, the ticked row being handled.
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p1 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            ' The tests on tedad_tik run one after another, but the counter
                            ' changes only after all of them, so each ticked row matches exactly
                            ' one test.
                            If (tedad_tik = 1) Then

                                Dim dtd1 As New DataTable
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p2 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            If (tedad_tik = 2) Then
                                Dim dtd1 As New DataTable
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p3 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            If (tedad_tik = 3) Then
                                Dim dtd1 As New DataTable
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p4 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            ' This increment happens even when the lookup found nothing. A ticked
                            ' row with no budget line still uses its slot and leaves that note
                            ' empty.
                            tedad_tik = tedad_tik + 1
                        End If
                    Next

                End If
                ' All four parameters are always set, empty or not, so the report never asks for a
                ' missing value.
                rep.SetParameterValue("p1", p1)
                rep.SetParameterValue("p2", p2)
                rep.SetParameterValue("p3", p3)
                rep.SetParameterValue("p4", p4)
                If (NoeMali = 4) Then
                    name_sh = name_shercat.Replace("فرمانداری", "")
                End If
                ' Same NoeMali handling as the first layout: 1 moves the full name into name_sh,
                ' and any other value sends an empty name_sh.
                If (NoeMali = 1) Then
                    name_sh = ""
                    rep.SetParameterValue("name_sh", Trim(name_shercat))
                Else
                    rep.SetParameterValue("name_sh", "")
                End If
                rep.SetParameterValue("namesh", name_sh)
                rep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
                rep.SetParameterValue("namedy", name_dy)
                rep.SetParameterValue("nomayeshtarikh", Ch2.Checked)
                rep.SetParameterValue("nomayeshshomare", Ch1.Checked)
                ' Same selection formula as the first layout. Any change to the filter fields must
                ' match here too.
                rep.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(code_a) & "' and {DaramadTax1.code_sh}='" & Trim(code_sh) & "' and {DaramadTax1.code_b}='" & Trim(code_b) & "' and {DaramadTax1.code_da}='" & Trim(code_da) & "' and {DaramadTax1.code_dy}='" & Trim(code_dy) & "'"
                Try


                    If noechap = 0 Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                        Form_gozaresh.ShowDialog()
                    Else
                        ' The same one-copy print of pages 1 to 1000 used by the first layout.
                        rep.PrintToPrinter(1, False, 1, 1000)

                    End If
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                Finally
                    ' Closed and disposed here on every outcome after the viewer closes or
                    ' printing ends, as in the first layout.
                    rep.Close()
                    rep.Dispose()
                End Try
            Else

                ' Reached for any formatDarkhastKharid other than 0 or 1. This A5 layout builds p1
                ' to p4 like the second layout, but sets no name_sh parameter.
                Dim rep As New calriro.Sanade_DarKhastKHaridTadad2A5()

                Try
                    If Fensaro.set_data.con.State = ConnectionState.Closed Then
                        Fensaro.set_data.con.Open()
                    End If
                Catch ex As Exception
                Finally
                End Try
                Dim ds As DataSetSoratRiz = New DataSetSoratRiz
                Dim SqlAdapter As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapter.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adp As New DataTable
                Try
                    ' The dehyari fill is wrapped, so a bad unit code or a closed connection
                    ' leaves the table empty and the report still runs.
                    SqlAdapter.Fill(ds.Tables("dehyari"))
                Catch ex As Exception
                End Try

                Dim SqlAdapter1 As New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapter1.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adp1 As New DataTable
                Try
                    ' A DaramadTax1 error is swallowed here too, as in the second layout.
                    SqlAdapter1.Fill(ds, "DaramadTax1")
                Catch ex As Exception
                End Try

                Try
                    ' Commits a pending tick before the grid is read, for the same reason as in
                    ' the other layouts.
                    DataGridView1.EndEdit()
                Catch eb As Exception
                End Try

                Dim ss As String = " select  * from  DaramadTax2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Dim RowCountt As Integer = 0
                Dim tik_shode As Integer = 0
                ' As well as switching to the Entekhab='1' query on the first ticked row, this
                ' loop sets tik_shode, which later decides how p1 to p4 are built.
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    If (DataGridView1.Rows(i).Cells(1).Value = True) Then
                        ss = " select  * from  DaramadTax2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                        tik_shode = 1
                        Exit For
                    End If

                Next
                ' Uses the text ss holds after the tick loop: the Entekhab='1' query when any row
                ' is ticked, otherwise all of the record's DaramadTax2 rows.
                Dim SqlAdapterq As New SqlClient.SqlDataAdapter(ss, Fensaro.set_data.con)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapterq.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adpq As New DataTable
                Try
                    ' Filled by name, because DataSetSoratRiz has no DaramadTax2 table. A failure
                    ' is silent.
                    SqlAdapterq.Fill(ds, "DaramadTax2")
                Catch ex As Exception
                End Try

                Dim SqlAdapter2 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & set_data.id_salmali & "'  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
                SqlAdapter2.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
                Dim adp2 As New DataTable
                Try
                    SqlAdapter2.Fill(ds.Tables("code_hasab"))
                Catch ex As Exception
                End Try
                ' Bound only after every fill has run, as in the other layouts.
                rep.SetDataSource(ds)
                ' The flag is set before seting runs, in the same order as the other layouts.
                chap_samat = True
                seting(rep)
                Dim p1 As String = ""
                Dim p2 As String = ""
                Dim p3 As String = ""
                Dim p4 As String = ""
                ' tik_shode picks where the notes come from. If it is 0 (nothing ticked), they come from
                ' the first four grid rows by position. If it is 1, they come from the first four
                ' ticked rows, matching the Entekhab query chosen above.
                If (tik_shode = 0) Then
                    If (DataGridView1.Rows.Count > 0) Then
                        ' Reads grid row 0 even when it is unticked, since no tick exists on this
                        ' path.
                        Dim dtd1 As New DataTable
                        ' Same lookup as in the second layout: cells 14 to 18 plus year and unit
                        ' codes, with single quotes doubled.
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(0).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(0).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(0).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(0).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(0).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            p1 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    If (DataGridView1.Rows.Count > 1) Then
                        Dim dtd1 As New DataTable
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(1).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(1).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(1).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(1).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(1).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            p2 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    If (DataGridView1.Rows.Count > 2) Then
                        Dim dtd1 As New DataTable
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(2).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(2).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(2).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(2).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(2).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            p3 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    If (DataGridView1.Rows.Count > 3) Then
                        Dim dtd1 As New DataTable
                        dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(3).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(3).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(3).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(3).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(3).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                        If (dtd1.Rows.Count > 0) Then
                            ' Only the first four positional rows can become notes. A fifth grid
                            ' row is never looked up here.
                            p4 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                Else
                    ' tedad_tik counts ticked rows in grid order and maps the first four to p1 to p4.
                    ' Ticked rows past the fourth are ignored. Unticked rows in between do not use
                    ' up a slot.
                    Dim tedad_tik As Integer = 0
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If (DataGridView1.Rows(i).Cells(1).Value = True) Then
                            If (tedad_tik = 0) Then

                                Dim dtd1 As New DataTable
                                ' The first ticked row found, wherever it sits in the grid, fills
                                ' p1.
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p1 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            If (tedad_tik = 1) Then

                                Dim dtd1 As New DataTable
                                ' The second ticked row fills p2. Unticked rows skipped in between
                                ' do not change tedad_tik.
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p2 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            If (tedad_tik = 2) Then
                                Dim dtd1 As New DataTable
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p3 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            If (tedad_tik = 3) Then
                                Dim dtd1 As New DataTable
                                dtd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                                If (dtd1.Rows.Count > 0) Then
                                    p4 = "خرید اقلام بالا از محل " & dtd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dtd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                                End If
                            End If
                            ' Counts every ticked row, even one whose lookup found nothing, so
                            ' that row still uses its slot.
                            tedad_tik = tedad_tik + 1
                        End If
                    Next

                End If
                ' Always set, so an unfilled slot reaches the report as an empty string.
                rep.SetParameterValue("p1", p1)
                rep.SetParameterValue("p2", p2)
                rep.SetParameterValue("p3", p3)
                rep.SetParameterValue("p4", p4)
                ' Only the NoeMali = 4 trim applies in this layout. For NoeMali = 1 name_sh is not
                ' cleared, and namesh gets whatever name_sh already holds.
                If (NoeMali = 4) Then
                    name_sh = name_shercat.Replace("فرمانداری", "")
                End If
                ' namesh is the only company-name parameter this layout receives.
                rep.SetParameterValue("namesh", name_sh)
                rep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
                rep.SetParameterValue("namedy", name_dy)
                rep.SetParameterValue("nomayeshtarikh", Ch2.Checked)
                rep.SetParameterValue("nomayeshshomare", Ch1.Checked)
                ' Same selection on DaramadTax1 as the other two layouts, with salmali and code_s
                ' unquoted and the five codes quoted.
                rep.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(code_a) & "' and {DaramadTax1.code_sh}='" & Trim(code_sh) & "' and {DaramadTax1.code_b}='" & Trim(code_b) & "' and {DaramadTax1.code_da}='" & Trim(code_da) & "' and {DaramadTax1.code_dy}='" & Trim(code_dy) & "'"
                Try


                    If noechap = 0 Then
                        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
                        ' Blocks until the user closes the viewer. Only then does the Finally
                        ' release the report.
                        Form_gozaresh.ShowDialog()
                    Else
                        ' No preview: one copy, not collated, pages 1 to 1000.
                        rep.PrintToPrinter(1, False, 1, 1000)

                    End If
                Catch ex As Exception
                    System.Windows.Forms.MessageBox.Show(ex.Message)
                Finally
                    ' Runs on success, on a caught error, and after the viewer closes, so each
                    ' click leaves no report object open.
                    rep.Close()
                    rep.Dispose()
                End Try
            End If
        End If
    End Sub

End Class
