' Builds and outputs a report for one document, chosen by the number in TextBox1 together with the
' shared year and location codes. Each menu handler opens the shared connection if it is closed
' and fills tables of a new DataSetSoratRiz through SqlDataAdapters. AddSoratParameters gives
' every adapter the same seven parameters. The handler then passes the set to a Crystal report,
' sets its parameters and record selection formula, and either previews the report in
' Form_gozaresh or prints it. formatgabzanbar picks which of two report classes the first handler
' uses, and noechap picks preview or print in every handler. The second handler uses
' Sanade_ExiteAnbar and also loads code_hasab.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Runtime.InteropServices.Marshal
Imports Miritor
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read only by ToolStripMenuItem5_Click: 0 uses GabzResidAnbar, 1 uses GabzResidAnbar2, and
    ''' any other value makes that handler do nothing at all.
    ''' </summary>
    Private formatgabzanbar As Integer
    ''' <summary>
    ''' 0 opens a modal preview dialog; any other value sends the report straight to the printer
    ''' with no dialog.
    ''' </summary>
    Private noechap As Integer

    ''' <summary>
    ''' Every query in this form gets all seven parameters, even those whose text names fewer of
    ''' them: dehyari uses five and code_hasab six, and the rest are simply not referenced. TextBox1
    ''' goes through Val first, so "12a" is sent as "12" and an empty box as "0".
    ''' </summary>
    Private Sub AddSoratParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        ' Appending an empty string makes each value a String, so a code holding Nothing is sent
        ' as an empty string and not as a missing value.
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali) & "")
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub

    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' The two If blocks are separate, but formatgabzanbar does not change between them, so at
        ' most one runs. They differ only in the report class they create.
        If formatgabzanbar = 0 Then
            Dim r As New GabzResidAnbar

            Try
                ' The shared connection is opened once and left open. A Fill below that fails
                ' shows its error and stops, so no report is shown from an empty or partial
                ' table.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception
            End Try
            Dim ds As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds.EnforceConstraints = False
            ' The dehyari row is matched on the five location codes alone, without the document
            ' number or year.
            Dim ds0 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(ds0.SelectCommand)
            Dim dt0 As New DataTable
            Try

                ds0.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Dim ds1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(ds1.SelectCommand)
            Dim dt1 As New DataTable

            Try

                ds1.Fill(ds.Tables("SoratAglam1"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Try
                ' Commits any cell still in edit mode so that a checkbox the user has just ticked
                ' is seen by the loop below.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim strsql As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim id1 As Integer = 0
            ' The grid only decides whether to filter. The first row found with column 1 checked
            ' switches to the Entekhab='1' query and ends the search. Which SoratAglam2 rows then
            ' pass depends on the Entekhab values already stored in the database, not on the grid.
            ' With no checked row, or an empty grid, every SoratAglam2 row of the document loads.
            For id1 = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(id1).Cells(1).Value = True Then
                    strsql = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next
            Dim ds2 As New SqlDataAdapter(strsql, Fensaro.set_data.con)
            AddSoratParameters(ds2.SelectCommand)
            Dim dt2 As New DataTable

            Try

                ds2.Fill(ds.Tables("SoratAglam2"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ' Reached only after all three fills have succeeded, because each failed fill leaves
            ' the method early.
            r.SetDataSource(ds)
            chap_samat = True


            seting(r)
            ' name_sh is shared state and is overwritten here: NoeMali 4 removes the fixed word
            ' from name_shercat, NoeMali 1 empties it, and other values leave its earlier content.
            ' Example: with NoeMali 1 the report gets the full trimmed name_shercat as name_sh and
            ' an empty namesh. With NoeMali 4 it gets an empty name_sh and the shortened name as
            ' namesh.
            If NoeMali = 4 Then
                name_sh = name_shercat.Replace("فرمانداری", "")
            End If
            If NoeMali = 1 Then
                name_sh = ""
                r.SetParameterValue("name_sh", Trim(name_shercat))
            Else
                r.SetParameterValue("name_sh", "")
            End If

            r.SetParameterValue("namesh", name_sh)
            ' Only the fixed word is removed from name_b; any spaces around it stay in the
            ' parameter.
            r.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            r.SetParameterValue("namedy", name_dy)
            ' Each checkbox's state goes to the report as a boolean: Ch2 sets nomayeshtarikh and
            ' Ch1 sets nomayeshshomare.
            r.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            r.SetParameterValue("nomayeshshomare", Ch1.Checked)

            ' Restricts the report's SoratAglam1 records to the same document key, using trimmed
            ' values. salmali and code_s are written unquoted as numbers and the five codes as
            ' quoted strings. Example: TextBox1 "7" and code_a "12 " produce
            ' "...{SoratAglam1.code_s}=7 and {SoratAglam1.code_a}='12'...".
            r.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"
            Try

                ' After the dialog closes, ReportSource is cleared so the shared viewer no longer
                ' points at the report that the Finally block disposes.
                If noechap = 0 Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = r
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Else
                    ' Prints one copy, not collated, pages 1 through 1000.
                    r.PrintToPrinter(1, False, 1, 1000)

                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                ' Runs whether the preview or print succeeded or showed an error.
                r.Close()
                r.Dispose()
            End Try

        End If

        If formatgabzanbar = 1 Then
            ' Follows the same steps as the format 0 block and only the report class differs, so a
            ' change to the queries, parameters or selection formula has to be made in both
            ' blocks.
            Dim r As New GabzResidAnbar2

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception
            End Try
            Dim ds As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            ds.EnforceConstraints = False
            Dim ds0 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(ds0.SelectCommand)
            Dim dt0 As New DataTable
            Try

                ds0.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Dim ds1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(ds1.SelectCommand)
            Dim dt1 As New DataTable

            Try

                ds1.Fill(ds.Tables("SoratAglam1"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim strsql As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim id1 As Integer = 0
            For id1 = 0 To DataGridView1.RowCount - 1
                ' As above, a checked row only switches to the Entekhab='1' query; the stored
                ' Entekhab values decide which rows pass.
                If DataGridView1.Rows(id1).Cells(1).Value = True Then
                    strsql = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next
            Dim ds2 As New SqlDataAdapter(strsql, Fensaro.set_data.con)
            AddSoratParameters(ds2.SelectCommand)
            Dim dt2 As New DataTable

            Try

                ds2.Fill(ds.Tables("SoratAglam2"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            r.SetDataSource(ds)
            chap_samat = True


            seting(r)
            If NoeMali = 4 Then
                name_sh = name_shercat.Replace("فرمانداری", "")
            End If
            If NoeMali = 1 Then
                name_sh = ""
                r.SetParameterValue("name_sh", Trim(name_shercat))
            Else
                r.SetParameterValue("name_sh", "")
            End If

            r.SetParameterValue("namesh", name_sh)
            r.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            r.SetParameterValue("namedy", name_dy)
            r.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            r.SetParameterValue("nomayeshshomare", Ch1.Checked)

            ' Uses the same key and the same quoting rules as the format 0 block.
            r.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"
            Try


                If noechap = 0 Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = r
                    Form_gozaresh.ShowDialog()
                    Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
                Else
                    r.PrintToPrinter(1, False, 1, 1000)
                End If
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Finally
                r.Close()
                r.Dispose()
            End Try


        End If
    End Sub

    Private Sub فرمخروجكالاياجنسازانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمخروجكالاياجنسازانبارToolStripMenuItem.Click
        ' Loads the same three tables as ToolStripMenuItem5_Click, with the same queries, and adds
        ' a fourth fill for code_hasab. It ignores formatgabzanbar but still follows noechap.
        Dim r As New Sanade_ExiteAnbar

        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception
        End Try
        Dim ds As New DataSetSoratRiz
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        ds.EnforceConstraints = False
        Dim ds0 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(ds0.SelectCommand)
        Dim dt0 As New DataTable
        Try

            ds0.Fill(ds.Tables("dehyari"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Dim ds1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(ds1.SelectCommand)
        Dim dt1 As New DataTable

        Try

            ds1.Fill(ds.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim strsql As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim id1 As Integer = 0
        For id1 = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(id1).Cells(1).Value = True Then
                strsql = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim ds2 As New SqlDataAdapter(strsql, Fensaro.set_data.con)
        AddSoratParameters(ds2.SelectCommand)
        Dim dt2 As New DataTable

        Try

            ds2.Fill(ds.Tables("SoratAglam2"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' code_hasab is filtered by year and location but not by code_s, so every row for that
        ' year and place loads. The selection formula below restricts only SoratAglam1, not this
        ' table.
        Dim ds3 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(ds3.SelectCommand)
        Dim dt3 As New DataTable
        Try
            ds3.Fill(ds.Tables("code_hasab"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' The data source is set only after all four fills have succeeded.
        r.SetDataSource(ds)
        chap_samat = True


        seting(r)
        If NoeMali = 4 Then
            name_sh = name_shercat.Replace("فرمانداری", "")
        End If
        If NoeMali = 1 Then
            name_sh = ""
            r.SetParameterValue("name_sh", Trim(name_shercat))
        Else
            r.SetParameterValue("name_sh", "")
        End If

        r.SetParameterValue("namesh", name_sh)
        r.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        r.SetParameterValue("namedy", name_dy)
        ' These are the same two parameters as in the other handler, set in the opposite order.
        ' Each is set by name, so the order has no effect.
        r.SetParameterValue("nomayeshshomare", Ch1.Checked)
        r.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        ' Builds the same selection formula as in ToolStripMenuItem5_Click, so the two must be
        ' kept in step.
        r.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"

        Try

            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = r
                Form_gozaresh.ShowDialog()
                Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            Else
                ' Prints one copy, not collated, pages 1 through 1000, the same as the other
                ' handler.
                r.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            r.Close()
            r.Dispose()
        End Try


    End Sub
End Class
