' Builds and shows a Crystal report for the voucher number typed in TextBox1, limited to the
' shared id_salmali and code_a, code_sh, code_b, code_da and code_dy values. NoeMali picks the
' path: 3 fills a DataSetSanad from sanad_kol and picks one of three layouts by
' formatDarkhastKharid, while 5 prints another layout with no dataset attached. Every path sets
' chap_samat to True, calls seting on the report, sets the name parameters and a record selection
' formula, then shows it modally in Form_gozaresh's viewer. The two later layouts of the first
' path also turn up to four DataGridView1 rows into text lines through tafsili_hasab2 lookups.
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine


Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' With no Handles clause, this method runs only when attached to an event with AddHandler. A
    ''' NoeMali value other than 3 or 5 fails both checks and nothing is shown.
    ''' </summary>
    Private Sub سندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The NoeMali = 3 block and the NoeMali = 5 block below test the same variable for
        ' different values, so one click opens at most one report.
        If NoeMali = 3 Then

            ' formatDarkhastKharid selects the layout. 0 gives Sanade_DarKhastKHarid and 1 gives
            ' Sanade_DarKhastKHarid2. Any other value, for example 2 or -1, gives
            ' Sanade_DarKhastKHarid2A5. Only the last two fill the p1 to p4 text parameters.
            If formatDarkhastKharid = 0 Then

                Dim rpt As New Sanade_DarKhastKHarid
                Try
                    ' Fill opens a closed connection by itself, so a failure swallowed here
                    ' surfaces as the Fill error message below rather than being lost.
                    If con.State = ConnectionState.Closed Then con.Open()
                Catch ex As Exception

                End Try

                ' The typed DataSetSanad receives the rows, and its sanad_kol table is what the
                ' report gets bound to.
                Dim reportDocument As DataSetSanad = New DataSetSanad
                Dim sql As String = " select  * from  sanad_kol  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Dim sqlda As New SqlClient.SqlDataAdapter(sql, con)
                ' Val keeps only the leading number of the text and CStr turns it back into a
                ' string. For example, '0012' is sent as '12', '12abc' as '12' and 'abc' as '0'.
                sqlda.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                ' If(x, "") replaces Nothing with an empty string, so no filter parameter is bound
                ' to a null value. The code_* parameters below use the same guard.
                sqlda.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                Dim dt As New DataTable
                Try
                    ' Rows go into the dataset's existing sanad_kol table, whose typed columns
                    ' receive the result columns by name.
                    sqlda.Fill(reportDocument.Tables("sanad_kol"))

                Catch exFill As Exception
                    ' On any fill error the message is shown right-aligned. The handler then
                    ' returns before a report is bound or shown.
                    Pmsgbox.ShowMessage(1, exFill.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub


                End Try

                ' Binds the filled dataset to the report. The selection formula set below filters
                ' these rows further inside the report.
                rpt.SetDataSource(reportDocument)

                ' chap_samat is set to True just before seting receives the report object. Every
                ' path repeats this pair in the same order.
                chap_samat = True
                seting(rpt)


                ' The report parameters namesh, nameb and namedy take the shared name_sh, name_b
                ' and name_shercat values.
                rpt.SetParameterValue("namesh", name_sh)
                rpt.SetParameterValue("nameb", name_b)
                rpt.SetParameterValue("namedy", name_shercat)
                If NoeMali = 3 Then
                    ' Rows print only when mab_bad is above 0 and code_g is 7, on top of the SQL
                    ' filters. Numbers are spliced in unquoted and codes in single quotes. With
                    ' id_salmali 3, TextBox1 '15' and code_a 'A1', the text reads
                    ' {sanad_kol.salmali}=3 … {sanad_kol.code_s}=15 and {sanad_kol.code_a}='A1'.
                    ' Trim turns a Nothing code into ''.
                    rpt.RecordSelectionFormula = "{sanad_kol.mab_bad}>0 and {sanad_kol.salmali}=" & Trim(id_salmali) & " and ( {sanad_kol.code_g}=7  )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "' "
                Else
                    ' This alternative filters on code_g = 8 and has no salmali term.
                    rpt.RecordSelectionFormula = "{sanad_kol.mab_bad}>0  and ({sanad_kol.code_g}=8    )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
                End If

                Try
                    ' These two flags are set inside a Try that ignores errors, so a layout that
                    ' rejects either parameter still reaches the viewer.
                    rpt.SetParameterValue("nomayeshtarikh", True)
                    rpt.SetParameterValue("nomayeshshomare", True)
                Catch ex As Exception
                End Try
                ' ShowDialog blocks until the viewer is closed, so the handler finishes only after
                ' the user dismisses the report.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                Form_gozaresh.ShowDialog()

            ElseIf formatDarkhastKharid = 1 Then

                ' Runs the same fill, binding and formula steps as layout 0, using
                ' Sanade_DarKhastKHarid2. This layout then adds the p1 to p4 lines built from the
                ' grid.
                Dim rpt As New Sanade_DarKhastKHarid2
                Try
                    If con.State = ConnectionState.Closed Then con.Open()
                Catch ex As Exception

                End Try

                Dim reportDocument As DataSetSanad = New DataSetSanad
                Dim sql As String = " select  * from  sanad_kol  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Dim sqlda As New SqlClient.SqlDataAdapter(sql, con)
                sqlda.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                sqlda.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                Dim dt As New DataTable
                Try
                    ' A fill failure here also ends the handler after showing the error, so the
                    ' grid lookups below never run without data.
                    sqlda.Fill(reportDocument.Tables("sanad_kol"))

                Catch exFill As Exception
                    Pmsgbox.ShowMessage(1, exFill.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub


                End Try

                rpt.SetDataSource(reportDocument)

                chap_samat = True
                seting(rpt)


                rpt.SetParameterValue("namesh", name_sh)
                rpt.SetParameterValue("nameb", name_b)
                rpt.SetParameterValue("namedy", name_shercat)
                If NoeMali = 3 Then
                    ' The record filter matches layout 0's, so both layouts print the same
                    ' sanad_kol rows.
                    rpt.RecordSelectionFormula = "{sanad_kol.mab_bad}>0 and {sanad_kol.salmali}=" & Trim(id_salmali) & " and ( {sanad_kol.code_g}=7  )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "' "
                Else
                    rpt.RecordSelectionFormula = "{sanad_kol.mab_bad}>0  and ({sanad_kol.code_g}=8    )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
                End If

                Try
                    rpt.SetParameterValue("nomayeshtarikh", True)
                    rpt.SetParameterValue("nomayeshshomare", True)
                Catch ex As Exception
                End Try
                ' t1 to t4 start empty and stay empty when their grid row is missing or its lookup
                ' finds nothing. The report therefore always receives four string values.
                Dim t1, t2, t3, t4 As String
                t1 = ""
                t2 = ""
                t3 = ""
                t4 = ""
                ' j counts rows in step with i, so j = 0 to 3 picks the first four grid rows.
                ' Later rows are visited but produce no text. With two grid rows, only t1 and t2
                ' can be filled.
                Dim j As Integer = 0
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    If j = 0 Then
                        Dim dd1 As New DataTable
                        ' Looks up tafsili_hasab2 using grid cells 7, 8, 9, 10 and 15, each
                        ' trimmed and passed through SqlText, plus the shared codes. The filter
                        ' requires code_g to be '7' and also to equal cell 7, so a row yields text
                        ' only when cell 7 trims to '7'. The shared code_* values are concatenated
                        ' without SqlText.
                        dd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='7'  and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd1.Rows.Count > 0 Then
                            ' Only the first matching row is used. Its column 1 (name_t2) and
                            ' column 0 (code_h) go into a fixed sentence along with salmali, a
                            ' different variable from the id_salmali used in the query.
                            t1 = "خرید اقلام بالا از محل " & dd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If

                    End If

                    ' The j = 1, 2 and 3 blocks repeat the same lookup for the second, third and
                    ' fourth rows, writing t2, t3 and t4.
                    If j = 1 Then
                        Dim dd2 As New DataTable
                        dd2 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "  and code_g='7' and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd2.Rows.Count > 0 Then
                            t2 = "خرید اقلام بالا از محل " & dd2.Rows(0).Item(1).ToString.Trim & " ردیف " & dd2.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If


                    End If

                    If j = 2 Then
                        Dim dd3 As New DataTable
                        dd3 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "  and code_g='7' and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd3.Rows.Count > 0 Then
                            t3 = "خرید اقلام بالا از محل " & dd3.Rows(0).Item(1).ToString.Trim & " ردیف " & dd3.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    If j = 3 Then
                        Dim dd4 As New DataTable
                        dd4 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "  and code_g='7' and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd4.Rows.Count > 0 Then
                            t4 = "خرید اقلام بالا از محل " & dd4.Rows(0).Item(1).ToString.Trim & " ردیف " & dd4.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If
                    ' j rises only after all four checks, so each row is matched by exactly one of
                    ' the four blocks.
                    j = j + 1
                Next

                ' Unlike the two flags above, these calls are not wrapped in a Try, so an error
                ' here ends the handler before the viewer opens.
                rpt.SetParameterValue("p1", t1)
                rpt.SetParameterValue("p2", t2)
                rpt.SetParameterValue("p3", t3)
                rpt.SetParameterValue("p4", t4)

                ' The viewer is shown only after all four text parameters are set, and the shared
                ' Form_gozaresh instance is reused for it.
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                Form_gozaresh.ShowDialog()
            Else

                ' Any formatDarkhastKharid other than 0 or 1 lands here. The steps match layout 1
                ' but bind Sanade_DarKhastKHarid2A5.
                Dim rpt As New Sanade_DarKhastKHarid2A5
                Try
                    If con.State = ConnectionState.Closed Then con.Open()
                Catch ex As Exception

                End Try

                Dim reportDocument As DataSetSanad = New DataSetSanad
                Dim sql As String = " select  * from  sanad_kol  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Dim sqlda As New SqlClient.SqlDataAdapter(sql, con)
                sqlda.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                sqlda.SelectCommand.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_a", If(code_a, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_b", If(code_b, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_da", If(code_da, ""))
                sqlda.SelectCommand.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
                Dim dt As New DataTable
                Try
                    ' As in the other layouts, a failed fill shows the error and leaves without
                    ' opening the viewer.
                    sqlda.Fill(reportDocument.Tables("sanad_kol"))

                Catch exFill As Exception
                    Pmsgbox.ShowMessage(1, exFill.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub


                End Try

                rpt.SetDataSource(reportDocument)

                chap_samat = True
                seting(rpt)


                rpt.SetParameterValue("namesh", name_sh)
                rpt.SetParameterValue("nameb", name_b)
                rpt.SetParameterValue("namedy", name_shercat)
                If NoeMali = 3 Then
                    ' The record filter is the same as in the other two layouts, so only the page
                    ' layout differs.
                    rpt.RecordSelectionFormula = "{sanad_kol.mab_bad}>0 and {sanad_kol.salmali}=" & Trim(id_salmali) & " and ( {sanad_kol.code_g}=7  )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "' "
                Else
                    rpt.RecordSelectionFormula = "{sanad_kol.mab_bad}>0  and ({sanad_kol.code_g}=8    )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
                End If

                Try
                    rpt.SetParameterValue("nomayeshtarikh", True)
                    rpt.SetParameterValue("nomayeshshomare", True)
                Catch ex As Exception
                End Try
                Dim t1, t2, t3, t4 As String
                t1 = ""
                t2 = ""
                t3 = ""
                t4 = ""
                Dim j As Integer = 0
                ' Runs the same four-row scan as layout 1. Rows past the fourth add nothing, and
                ' an empty grid leaves all four lines blank.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    If j = 0 Then
                        Dim dd1 As New DataTable
                        dd1 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & " and code_g='7'  and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd1.Rows.Count > 0 Then
                            t1 = "خرید اقلام بالا از محل " & dd1.Rows(0).Item(1).ToString.Trim & " ردیف " & dd1.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If

                    End If

                    If j = 1 Then
                        Dim dd2 As New DataTable
                        dd2 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "  and code_g='7' and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd2.Rows.Count > 0 Then
                            t2 = "خرید اقلام بالا از محل " & dd2.Rows(0).Item(1).ToString.Trim & " ردیف " & dd2.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If


                    End If

                    If j = 2 Then
                        Dim dd3 As New DataTable
                        dd3 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "  and code_g='7' and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd3.Rows.Count > 0 Then
                            t3 = "خرید اقلام بالا از محل " & dd3.Rows(0).Item(1).ToString.Trim & " ردیف " & dd3.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If

                    If j = 3 Then
                        Dim dd4 As New DataTable
                        dd4 = objDbfunctions.FunQry(" select code_h,name_t2 from tafsili_hasab2 where salmali=" & Trim(id_salmali) & "  and code_g='7' and code_g='" & SqlText(Trim(DataGridView1.Rows(i).Cells(7).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(i).Cells(8).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(i).Cells(9).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(i).Cells(10).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(i).Cells(15).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
                        If dd4.Rows.Count > 0 Then
                            t4 = "خرید اقلام بالا از محل " & dd4.Rows(0).Item(1).ToString.Trim & " ردیف " & dd4.Rows(0).Item(0).ToString.Trim & " بودجه سال " & salmali & " بلامانع است "
                        End If
                    End If
                    j = j + 1
                Next

                ' The four lines reach the A5 layout the same way, empty strings included.
                rpt.SetParameterValue("p1", t1)
                rpt.SetParameterValue("p2", t2)
                rpt.SetParameterValue("p3", t3)
                rpt.SetParameterValue("p4", t4)

                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                Form_gozaresh.ShowDialog()
            End If
        End If
        ' This path opens no connection and fills no dataset. The report runs against whatever
        ' data source it already carries.
        If NoeMali = 5 Then
            Dim rpt As New Sanade_DarKhastKHaridShora
            chap_samat = True
            seting(rpt)
            rpt.SetParameterValue("namesh", name_sh)
            rpt.SetParameterValue("nameb", name_b)
            rpt.SetParameterValue("namedy", name_shercat)
            ' This formula puts salmali first and selects code_g = 8 with mab_bad above 0. It
            ' matches the voucher number and shared codes the same way as the NoeMali = 3
            ' formulas. The nomayeshtarikh, nomayeshshomare and p1 to p4 parameters are not set on
            ' this path.
            rpt.RecordSelectionFormula = " {sanad_kol.salmali}=" & Trim(id_salmali) & " and  {sanad_kol.mab_bad}>0  and ({sanad_kol.code_g}=8    )and {sanad_kol.code_s}=" & Val(TextBox1.Text) & " and {sanad_kol.code_a}='" & Trim(code_a) & "' and {sanad_kol.code_sh}='" & Trim(code_sh) & "' and {sanad_kol.code_b}='" & Trim(code_b) & "' and {sanad_kol.code_da}='" & Trim(code_da) & "' and {sanad_kol.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
            ' Modal like the other paths, so the click completes only after this viewer is closed.
            Form_gozaresh.ShowDialog()

        End If
    End Sub

End Class
