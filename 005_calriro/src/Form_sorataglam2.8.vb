' Builds a printable request sheet from three tables, filtered by the current financial year and
' location codes, and then shows it in a viewer dialog or sends it to the printer. The click
' handler opens the shared connection and fills a typed dataset one table at a time. It picks the
' query for the second table from the grid's checkboxes, then sets report parameters and a
' selection formula. The report is disposed before each early exit and after viewing or printing.
' A shared helper binds the five location parameters that every query here uses.
Option Compare Text
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.ReportSource.ReportDocument
Imports CrystalDecisions.ReportSource.ReportClass
Imports mivirel
Imports System.Data.SqlClient
Imports CrystalDecisions.Shared
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    Private Sub برگدرخواستازانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برگدرخواستازانبارToolStripMenuItem.Click
        Dim rpt As New GabzDarkhastAnbar
        Try
            ' The shared connection is opened only when closed; if opening fails, the message is
            ' shown and the report is released before returning.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        Dim ds As New DataSetSoratRiz
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        ds.EnforceConstraints = False
        Dim daDehyari As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddLocationParameters(daDehyari.SelectCommand)
        Dim dtDehyari As New DataTable
        Try
            ' A failed fill here stops the report, because the sheet has no meaning without its
            ' location row.
            daDehyari.Fill(ds.Tables("dehyari"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        Dim daSorat1 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        ' Val reads leading digits only, so text "12abc" becomes "12" and non-numeric text becomes
        ' "0".
        daSorat1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        daSorat1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        AddLocationParameters(daSorat1.SelectCommand)
        Dim dtSorat1 As New DataTable
        Try
            daSorat1.Fill(ds.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        Try
            ' Commits a pending checkbox edit so the loop below sees the current value; any error
            ' from it is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        Dim sql As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0
        ' If any row has column 1 checked, the query switches to rows marked Entekhab='1'. For
        ' example, with five rows and only the third checked, the loop switches at index 2 and
        ' stops; with none checked, every row of the sheet loads.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                sql = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next

        Dim daSorat2 As New SqlDataAdapter(sql, Fensaro.set_data.con)
        daSorat2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        daSorat2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        AddLocationParameters(daSorat2.SelectCommand)
        Dim dtSorat2 As New DataTable
        Try
            ' Unlike the earlier fills, a failure here is swallowed, so the report still opens
            ' with an empty second table.
            daSorat2.Fill(ds.Tables("SoratAglam2"))
        Catch
        End Try

        rpt.SetDataSource(ds)
        modPublic.chap_samat = True
        rep_set.seting(rpt)
        ' NoeMali 4 drops "فرمانداری" from the name shown as namesh. NoeMali 1 clears namesh and
        ' passes the full name as name_sh instead. Any other value leaves name_sh blank.
        If set_narmafzar.NoeMali = 4 Then modPublic.name_sh = set_data.name_shercat.Replace("فرمانداری", "")
        If set_narmafzar.NoeMali = 1 Then
            modPublic.name_sh = ""
            rpt.SetParameterValue("name_sh", Trim(set_data.name_shercat))
        Else
            rpt.SetParameterValue("name_sh", "")
        End If
        rpt.SetParameterValue("namesh", modPublic.name_sh)
        rpt.SetParameterValue("nameb", modPublic.name_b.Replace("بخش", ""))
        rpt.SetParameterValue("namedy", modPublic.name_dy)
        rpt.SetParameterValue("nomayeshshomare", Ch1.Checked)
        rpt.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        With rpt
            ' Repeats the SQL filters inside the report. Year and sheet number go in unquoted as
            ' numbers, while the location codes are quoted strings.
            .RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(CStr(set_data.id_salmali)) & " and {SoratAglam1.code_s}=" & CStr(Val(TextBox1.Text)) & " and {SoratAglam1.code_a}='" & Trim(set_data.code_a) & "' and {SoratAglam1.code_sh}='" & Trim(set_data.code_sh) & "' and {SoratAglam1.code_b}='" & Trim(set_data.code_b) & "' and {SoratAglam1.code_da}='" & Trim(set_data.code_da) & "' and {SoratAglam1.code_dy}='" & Trim(set_data.code_dy) & "'"
        End With
        Try
            ' When noechap is 0 the report opens in a modal viewer; any other value prints one
            ' uncollated copy of pages 1 to 1000.
            If noechap = 0 Then
                My.Forms.Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                My.Forms.Form_gozaresh.ShowDialog()
            Else
                rpt.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            ' Runs after viewing, printing or a display error, so the report is released on these
            ' paths.
            rpt.Close()
            rpt.Dispose()
        End Try
    End Sub

    Private Shared Sub AddLocationParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
    End Sub
End Class
