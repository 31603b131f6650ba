' Handles one menu click that builds a purchase-request report for the current sheet, then
' previews or prints it. The value of formatDarkhastKharid picks one of three report classes, and
' each branch repeats the same steps. It opens the shared connection and fills a typed
' DataSetSoratRiz with dehyari, SoratAglam1, SoratAglam2 and code_hasab rows. Those rows are
' filtered by the five location codes, the sheet number in TextBox1 and the year id_salmali. The
' branches for the second and third classes also look up up to four budget-line notes from
' tafsili_hasab2, using account codes in grid cells 14 to 18. noechap then decides between the
' modal Form_gozaresh viewer and the printer.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs on a click of ToolStripMenuItem4. The branches differ in the report class they create,
    ''' in whether they pass the p1 to p4 notes (only the second and third do), and in how name_sh
    ''' is handled (the third sets no name_sh parameter).
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        If Val(t4.Text) = 0 Then

        End If
        ' A value of 0 selects Sanade_DarKhastKHaridTadad, 1 selects Sanade_DarKhastKHaridTadad2,
        ' and any other value falls through to Sanade_DarKhastKHaridTadad2A5 in the last branch.
        If formatDarkhastKharid = 0 Then
            ' The report is created before any query runs. It is disposed on the early exit after
            ' a failed dehyari fill, and also in the Finally that follows preview or print.
            Dim rp1 As New Sanade_DarKhastKHaridTadad
            Try
                ' The shared connection is opened only when it is closed, so an open connection is
                ' reused. An error here is dropped. A failed dehyari fill stops with a message,
                ' while the other fills catch their own failure, so the report runs with whatever
                ' tables did load.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
            End Try
            ' The four tables filled below all live in this one typed set, which is later handed
            ' whole to the report through SetDataSource.
            Dim ds1 As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds1.EnforceConstraints = False
            ' dehyari is filtered only by the five location codes. Each code has its single quotes
            ' doubled so that it stays inside its SQL literal; for example, a code_a of O'K is
            ' sent as 'O''K'.
            Dim da0 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt0 As New DataTable
            Try
                ' A failed fill is shown to the user, and nothing is previewed or printed.
                da0.Fill(ds1.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The Finally further down has not been entered yet, so the report must be
                ' disposed here before leaving.
                rp1.Dispose()
                Exit Sub
            End Try

            ' Adds the sheet and the year to the location filter. Val keeps only the leading
            ' numeric part of the box, so "12ab" queries sheet 12, and an empty box queries sheet
            ' 0.
            Dim da1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt1 As New DataTable
            Try
                da1.Fill(ds1.Tables("SoratAglam1"))
            Catch
            End Try
            Try
                ' Commits any cell edit still in progress, so a tick just clicked in column 1 is
                ' already in the cell value when the loop below reads it.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            ' By default, every SoratAglam2 row of the sheet, year and location is loaded.
            Dim str As String = " select  * from  SoratAglam2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "

            Dim i As Integer = 0
            ' Looks for any ticked row in column 1. At the first tick the query is narrowed to
            ' rows whose stored Entekhab is '1', and the scan stops. The grid tick only decides
            ' whether to filter; which rows pass is decided by the Entekhab column in the table.
            For i = 0 To DataGridView1.RowCount - 1
                ' The cell value is compared as an Object against True, so a cell holding Nothing
                ' counts as unticked.
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    str = " select  * from  SoratAglam2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "

                    Exit For
                End If

            Next
            ' Runs whichever SoratAglam2 query the scan left in str: the full sheet when nothing
            ' is ticked, otherwise only the Entekhab='1' rows.
            Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
            Dim dt2 As New DataTable
            Try
                da2.Fill(ds1.Tables("SoratAglam2"))
            Catch
            End Try
            ' code_hasab is filtered by year and location only, not by sheet, so every account row
            ' for that place and year is loaded.
            Dim da4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt4 As New DataTable
            Try
                da4.Fill(ds1.Tables("code_hasab"))
            Catch

            End Try
            ' Bound only after all four fills, so the report sees every table that loaded,
            ' including any left empty by a failed fill.
            rp1.SetDataSource(ds1)
            chap_samat = True
            seting(rp1)
            ' For NoeMali 4, name_sh becomes the company name with every occurrence of فرمانداری
            ' removed. Spaces are not trimmed, so "فرمانداری X" becomes " X".
            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")

            End If
            ' With NoeMali 1, the trimmed company name goes to the name_sh parameter and the
            ' name_sh variable is cleared, so namesh prints empty. With any other value the
            ' name_sh parameter is empty, and namesh carries whatever the name_sh variable holds.
            ' For NoeMali 4 that is the stripped name set just above.
            If set_narmafzar.NoeMali = 1 Then
                name_sh = ""
                rp1.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                rp1.SetParameterValue("name_sh", "")

            End If

            ' name_sh is not a local variable, so for NoeMali values other than 1 and 4 it carries
            ' its value over from earlier code or an earlier click.
            rp1.SetParameterValue("namesh", name_sh)

            ' Every occurrence of بخش is removed from name_b before it is passed; the string is
            ' not trimmed afterwards.
            rp1.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rp1.SetParameterValue("namedy", name_dy)
            ' The check boxes are passed as Booleans with their numbering crossed: Ch2 feeds
            ' nomayeshtarikh and Ch1 feeds nomayeshshomare.
            rp1.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            rp1.SetParameterValue("nomayeshshomare", Ch1.Checked)
            ' Restricts the report's records to the same sheet the SQL loaded. salmali and code_s
            ' are compared as numbers, and the five codes as trimmed strings in single quotes. For
            ' example, id_salmali 5 and TextBox1 "12" give {SoratAglam1.salmali}=5 and
            ' {SoratAglam1.code_s}=12.
            rp1.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"
            Try
                ' Any error while previewing or printing is shown to the user, and the method ends.
                If noechap = 0 Then

                    ' When noechap is 0, the report is shown in Form_gozaresh. ShowDialog blocks
                    ' until the viewer closes, so the Finally below closes the report only after
                    ' the user is done with it.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp1
                    Form_gozaresh.ShowDialog()
                Else
                    ' Any other noechap value prints straight away: one copy, uncollated, pages 1
                    ' through 1000, so pages after 1000 are not printed.
                    rp1.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                ' Closing and disposing here runs after preview, after printing, and after a
                ' caught preview or print error alike.
                rp1.Close()
                rp1.Dispose()
            End Try
        ElseIf formatDarkhastKharid = 1 Then
            ' For format 1, the data loading matches the first branch. In addition, up to four
            ' budget-line notes are built and passed as p1 to p4.
            Dim rp1 As New Sanade_DarKhastKHaridTadad2
            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
            End Try
            Dim ds1 As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds1.EnforceConstraints = False
            Dim da0 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt0 As New DataTable
            Try
                da0.Fill(ds1.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Disposed here because the Finally that normally releases the report comes later
                ' in the method.
                rp1.Dispose()
                Exit Sub
            End Try

            Dim da1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt1 As New DataTable
            Try
                da1.Fill(ds1.Tables("SoratAglam1"))
            Catch
            End Try
            Try
                ' The pending edit is committed so that the tick scan below, and the choice of
                ' notes that depends on it, see the latest tick state.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim str As String = " select  * from  SoratAglam2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "
            Dim i As Integer = 0
            ' d2 records whether the scan found any tick. With 0, the notes come from the first
            ' four grid rows by position; with 1, they come from the ticked rows only.
            Dim d2 As Integer = 0
            For i = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    str = " select  * from  SoratAglam2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "
                    d2 = 1
                    Exit For
                End If

            Next

            ' When a tick was found, the report shows only SoratAglam2 rows whose stored Entekhab
            ' is '1', while the notes below are built from the grid's ticked rows.
            Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
            Dim dt2 As New DataTable
            Try
                da2.Fill(ds1.Tables("SoratAglam2"))
            Catch
            End Try
            Dim da4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt4 As New DataTable
            Try
                da4.Fill(ds1.Tables("code_hasab"))
            Catch

            End Try
            rp1.SetDataSource(ds1)
            chap_samat = True
            seting(rp1)
            ' The four note strings start empty. Each one stays empty when its grid row is missing
            ' or when no tafsili_hasab2 row matches that row's account codes.
            Dim p1 As String = ""
            Dim p2 As String = ""
            Dim p3 As String = ""
            Dim p4 As String = ""

            ' With no ticks, rows 0 to 3 are used in order, each guarded by Rows.Count. For
            ' example, a grid of two rows can fill only p1 and p2, and p3 and p4 stay empty.
            If d2 = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    Dim dtsum As New DataTable
                    ' Looks up code_h and name_t2 for the account given by row 0's cells 14 to 18
                    ' (code_g, code_k, code_m, code_t, code_t2), within the year and location.
                    ' Each cell is trimmed and has its quotes doubled. salmali is compared
                    ' unquoted here.
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(0).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(0).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(0).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(0).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(0).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then

                        ' Only the first matching row is used: name_t2 is Item 1 and code_h is
                        ' Item 0. The sentence says that buying the items above from that budget
                        ' line and row, in the budget of year salmali, is allowed.
                        p1 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                    End If
                End If
                ' The same lookup for the grid's second row, filling p2.
                If DataGridView1.Rows.Count > 1 Then
                    Dim dtsum As New DataTable
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(1).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(1).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(1).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(1).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(1).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)

                    If dtsum.Rows.Count > 0 Then

                        p2 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                    End If
                End If

                ' The same lookup for the third row, filling p3.
                If DataGridView1.Rows.Count > 2 Then
                    Dim dtsum As New DataTable
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(2).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(2).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(2).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(2).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(2).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then
                        p3 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                    End If

                End If
                ' The same lookup for the fourth row, filling p4. Rows after the fourth add no
                ' note.
                If DataGridView1.Rows.Count > 3 Then
                    Dim dtsum As New DataTable
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(3).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(3).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(3).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(3).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(3).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then
                        p4 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                    End If

                End If
            Else
                ' With rows ticked, tedad_tik counts only ticked rows. The first four ticked rows fill p1
                ' to p4 in grid order. For example, ticks on rows 2, 5 and 7 give p1 from row 2,
                ' p2 from row 5, p3 from row 7, and leave p4 empty. A fifth tick is counted but
                ' adds no note.
                Dim tedad_tik As Integer = 0
                For i = 0 To DataGridView1.Rows.Count - 1
                    ' Uses the same tick test as the scan above, so the ticked rows counted here
                    ' are the ones that set d2 to 1.
                    If DataGridView1.Rows(i).Cells(1).Value = True Then
                        If tedad_tik = 0 Then
                            Dim dtsum As New DataTable
                            ' The account codes come from the current ticked row i, not from a
                            ' fixed position.
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p1 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                            End If
                        End If
                        ' These are separate If blocks, not ElseIf. This is still correct because
                        ' tedad_tik changes only after all four checks, so each ticked row matches
                        ' exactly one slot.
                        If tedad_tik = 1 Then
                            Dim dtsum As New DataTable
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p2 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                            End If
                        End If

                        If tedad_tik = 2 Then
                            Dim dtsum As New DataTable
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p3 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                            End If
                        End If
                        If tedad_tik = 3 Then
                            Dim dtsum As New DataTable
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p4 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                            End If
                        End If
                        ' tedad_tik advances only for ticked rows, so unticked rows leave no gaps between
                        ' p1 and p4.
                        tedad_tik = tedad_tik + 1
                    End If
                Next

            End If
            ' All four parameters are set every time, with empty strings for slots that got no
            ' note, so the report always receives p1 to p4.
            rp1.SetParameterValue("p1", p1)
            rp1.SetParameterValue("p2", p2)
            rp1.SetParameterValue("p3", p3)
            rp1.SetParameterValue("p4", p4)
            ' The company name is handled as in the first branch: NoeMali 4 strips فرمانداری from
            ' name_sh.
            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")

            End If
            ' As before, NoeMali 1 moves the trimmed company name into name_sh and clears the
            ' namesh text. Every other value sends an empty name_sh.
            If set_narmafzar.NoeMali = 1 Then
                name_sh = ""
                rp1.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                rp1.SetParameterValue("name_sh", "")

            End If
            ' namesh prints the name_sh variable as it stands after the two checks above.
            rp1.SetParameterValue("namesh", name_sh)
            ' The district name is passed with بخش removed, and the village name is passed
            ' unchanged.
            rp1.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rp1.SetParameterValue("namedy", name_dy)

            ' Ch2 and Ch1 are passed with the same crossed pairing as in the first branch.
            rp1.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            rp1.SetParameterValue("nomayeshshomare", Ch1.Checked)
            ' Uses the same record filter as the first branch, so the SQL and the report agree on
            ' the sheet.
            rp1.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"
            Try
                ' noechap picks between the modal viewer and direct printing, exactly as in the
                ' first branch.
                If noechap = 0 Then

                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp1
                    Form_gozaresh.ShowDialog()
                Else
                    ' Prints one uncollated copy of pages 1 to 1000.
                    rp1.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                ' Runs after preview or printing, and also after a caught error.
                rp1.Close()
                rp1.Dispose()
            End Try
        Else
            ' Any formatDarkhastKharid other than 0 or 1 lands here. This branch loads data and
            ' builds notes as the format 1 branch does, but sets no name_sh parameter and has no
            ' NoeMali 1 case.
            Dim rp1 As New Sanade_DarKhastKHaridTadad2A5
            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
            End Try
            Dim ds1 As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds1.EnforceConstraints = False
            ' Same dehyari query as the other branches. A failure here is the only one that stops
            ' the report.
            Dim da0 As New SqlDataAdapter("select  * from  dehyari  where   code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt0 As New DataTable
            Try
                da0.Fill(ds1.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The report is disposed before leaving, because the Finally has not been reached
                ' yet.
                rp1.Dispose()
                Exit Sub
            End Try

            Dim da1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt1 As New DataTable
            Try
                ' A failed fill is ignored, so SoratAglam1 stays empty and the report still runs.
                da1.Fill(ds1.Tables("SoratAglam1"))
            Catch
            End Try
            Try
                ' Commits the pending grid edit so the tick scan reads the current checkbox
                ' values.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim str As String = " select  * from  SoratAglam2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "
            Dim i As Integer = 0
            ' d2 switches the note source from the first four rows by position (0) to the ticked
            ' rows (1).
            Dim d2 As Integer = 0
            For i = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    str = " select  * from  SoratAglam2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' "

                    d2 = 1
                    Exit For
                End If

            Next
            ' Loads either every SoratAglam2 row of the sheet, or only the rows the table marks
            ' with Entekhab '1' when a tick was found.
            Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
            Dim dt2 As New DataTable
            Try
                da2.Fill(ds1.Tables("SoratAglam2"))
            Catch
            End Try
            ' code_hasab is loaded for the whole year and location, without a sheet filter.
            Dim da4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & id_salmali & "'  and  code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", Fensaro.set_data.con)
            Dim dt4 As New DataTable
            Try
                da4.Fill(ds1.Tables("code_hasab"))
            Catch

            End Try
            ' Bound after every fill has run, whether or not it succeeded.
            rp1.SetDataSource(ds1)
            chap_samat = True
            seting(rp1)
            Dim p1 As String = ""
            Dim p2 As String = ""
            Dim p3 As String = ""
            Dim p4 As String = ""
            ' With no ticks, the notes come from grid positions 0 to 3, and each is skipped when
            ' the grid is shorter.
            If d2 = 0 Then
                If DataGridView1.Rows.Count > 0 Then
                    Dim dtsum As New DataTable
                    ' Matches row 0's account codes in cells 14 to 18 against tafsili_hasab2 for
                    ' this year and location.
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(0).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(0).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(0).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(0).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(0).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then

                        ' Builds the permission sentence from the first match's name_t2 and code_h
                        ' and the year salmali.
                        p1 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                    End If
                End If
                ' Second grid row, filling p2.
                If DataGridView1.Rows.Count > 1 Then
                    Dim dtsum As New DataTable
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(1).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(1).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(1).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(1).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(1).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then

                        p2 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                    End If
                End If

                ' Third grid row, filling p3.
                If DataGridView1.Rows.Count > 2 Then
                    Dim dtsum As New DataTable
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(2).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(2).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(2).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(2).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(2).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then
                        p3 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                    End If

                End If
                ' Fourth grid row, filling p4. Later rows add no note.
                If DataGridView1.Rows.Count > 3 Then
                    Dim dtsum As New DataTable
                    dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(3).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(3).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(3).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(3).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(3).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtsum.Rows.Count > 0 Then
                        p4 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                    End If

                End If
            Else
                ' tedad_tik counts ticked rows only, so the notes fill p1 to p4 without gaps.
                Dim tedad_tik As Integer = 0
                For i = 0 To DataGridView1.Rows.Count - 1
                    ' Only ticked rows are considered. For example, ticks on rows 0 and 4 fill p1
                    ' and p2 and leave p3 and p4 empty.
                    If DataGridView1.Rows(i).Cells(1).Value = True Then
                        If tedad_tik = 0 Then
                            Dim dtsum As New DataTable
                            ' Uses the account codes of the current ticked row i.
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p1 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                            End If
                        End If
                        ' Only one of these four checks matches each ticked row, because tedad_tik
                        ' is raised only after all of them.
                        If tedad_tik = 1 Then
                            Dim dtsum As New DataTable
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p2 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                            End If
                        End If

                        If tedad_tik = 2 Then
                            Dim dtsum As New DataTable
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p3 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                            End If
                        End If
                        If tedad_tik = 3 Then
                            Dim dtsum As New DataTable
                            dtsum = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(i).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(i).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(i).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(i).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(i).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                            If dtsum.Rows.Count > 0 Then
                                p4 = "خرید اقلام بالا از محل " & dtsum.Rows(0).Item(1).ToString.Trim & " ردیف " & dtsum.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "

                            End If
                        End If
                        ' Ticks beyond the fourth still raise the count but match no slot, so they
                        ' add no note.
                        tedad_tik = tedad_tik + 1
                    End If
                Next

            End If
            ' Empty strings are passed for unfilled slots, so the report always gets all four
            ' parameters.
            rp1.SetParameterValue("p1", p1)
            rp1.SetParameterValue("p2", p2)
            rp1.SetParameterValue("p3", p3)
            rp1.SetParameterValue("p4", p4)
            ' Only NoeMali 4 changes name_sh here. With any other value, name_sh keeps whatever it
            ' held before this click, such as the empty string left by an earlier NoeMali 1 run in
            ' another branch.
            If set_narmafzar.NoeMali = 4 Then
                name_sh = set_data.name_shercat.Replace("فرمانداری", "")

            End If
            ' Without a name_sh parameter in this branch, namesh is the only place the company
            ' name reaches this report.
            rp1.SetParameterValue("namesh", name_sh)
            ' بخش is stripped from the district name; the village name passes unchanged.
            rp1.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rp1.SetParameterValue("namedy", name_dy)

            ' Ch2 feeds nomayeshtarikh and Ch1 feeds nomayeshshomare, as in the other branches.
            rp1.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            rp1.SetParameterValue("nomayeshshomare", Ch1.Checked)
            ' Uses the same sheet, year and location filter as the SQL above, with numbers
            ' unquoted and the codes trimmed and quoted.
            rp1.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"
            Try
                ' noechap 0 opens the modal viewer; any other value prints.
                If noechap = 0 Then

                    Form_gozaresh.CrystalReportViewer1.ReportSource = rp1
                    Form_gozaresh.ShowDialog()
                Else
                    ' Prints one uncollated copy covering pages 1 to 1000.
                    rp1.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                ' Releases the report after the viewer closes, after printing, or after a reported
                ' error.
                rp1.Close()
                rp1.Dispose()
            End Try

        End If
    End Sub
End Class
