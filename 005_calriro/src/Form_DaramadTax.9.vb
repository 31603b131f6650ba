' Builds and shows or prints a report for the current record, drawing on the shared connection
' `con` and the location codes in `set_data`. The click handler fills one typed dataset with three
' tables in turn: the matching `dehyari` row, the `DaramadTax1` rows for the code in `TextBox1`
' and the year `id_salmali`, and the `DaramadTax2` rows. Once the dataset is bound, it sets name
' and display parameters and a record selection formula. `noechap` then decides between a modal
' viewer and direct printing.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    Private Sub برگدرخواستازانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برگدرخواستازانبارToolStripMenuItem.Click
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then

        End If

        ' The report is created before any data is loaded, so each failing fill below can close
        ' and dispose it before leaving.
        Dim report As GabzDarkhastAnbar = New GabzDarkhastAnbar
        Try
            ' An Open failure is ignored here; a closed connection is still opened by `Fill`
            ' itself, so a real connection problem surfaces at the first fill.
            If con.State = ConnectionState.Closed Then con.Open()
        Catch ex As Exception

        End Try


        Dim ds As DataSetSoratRiz = New DataSetSoratRiz
        ' Prefixing `""` turns a Nothing code into an empty string, so a parameter value is always
        ' supplied.
        Dim da As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        da.SelectCommand.Parameters.AddWithValue("@code_a", "" & set_data.code_a)
        da.SelectCommand.Parameters.AddWithValue("@code_sh", "" & set_data.code_sh)
        da.SelectCommand.Parameters.AddWithValue("@code_b", "" & set_data.code_b)
        da.SelectCommand.Parameters.AddWithValue("@code_da", "" & set_data.code_da)
        da.SelectCommand.Parameters.AddWithValue("@code_dy", "" & set_data.code_dy)
        Dim dt As New DataTable
        Try
            ' This needs the typed dataset to already define a `dehyari` table; on failure the
            ' message is shown and nothing is displayed.
            da.Fill(ds.Tables("dehyari"))
        Catch ex As Exception
            MsgBox(ex.Message)
            report.Close()
            report.Dispose()
            Exit Sub

        End Try


        Dim da1 As SqlDataAdapter = New SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        ' `Val` keeps only the leading number, so "012x" is sent as "12" and non-numeric text as
        ' "0".
        da1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da1.SelectCommand.Parameters.AddWithValue("@salmali", "" & id_salmali)
        da1.SelectCommand.Parameters.AddWithValue("@code_a", "" & set_data.code_a)
        da1.SelectCommand.Parameters.AddWithValue("@code_sh", "" & set_data.code_sh)
        da1.SelectCommand.Parameters.AddWithValue("@code_b", "" & set_data.code_b)
        da1.SelectCommand.Parameters.AddWithValue("@code_da", "" & set_data.code_da)
        da1.SelectCommand.Parameters.AddWithValue("@code_dy", "" & set_data.code_dy)
        Dim dt1 As DataTable = New DataTable

        Try
            ' A failure here is not reported, and the report goes on with whatever `DaramadTax1`
            ' rows were loaded.
            da1.Fill(ds, "DaramadTax1")
        Catch

        End Try
        Try
            ' Committing the pending edit makes the last checkbox click visible to the loop below.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Dim sel As String
        sel = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        ' If any row has column 1 ticked, `DaramadTax2` is limited to `Entekhab='1'`; one ticked
        ' row is enough, so the loop stops there, and with none ticked all rows for the record are
        ' used.
        For i = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then

                sel = " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

                Exit For
            End If
        Next

        Dim da2 As New SqlClient.SqlDataAdapter(sel, con)
        da2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da2.SelectCommand.Parameters.AddWithValue("@salmali", "" & id_salmali)
        da2.SelectCommand.Parameters.AddWithValue("@code_a", "" & set_data.code_a)
        da2.SelectCommand.Parameters.AddWithValue("@code_sh", "" & set_data.code_sh)
        da2.SelectCommand.Parameters.AddWithValue("@code_b", "" & set_data.code_b)
        da2.SelectCommand.Parameters.AddWithValue("@code_da", "" & set_data.code_da)
        da2.SelectCommand.Parameters.AddWithValue("@code_dy", "" & set_data.code_dy)
        Dim dt2 As New DataTable
        Try
            da2.Fill(ds, "DaramadTax2")
        Catch ex As Exception
            MsgBox(ex.Message)
            report.Close()
            report.Dispose()
            Exit Sub

        End Try


        ' The data source is bound before parameters are set.
        report.SetDataSource(ds)
        chap_samat = True
        seting(report)
        ' With `NoeMali` 1 the trimmed `name_shercat` goes to `name_sh` and `namesh` is emptied.
        ' With 4, `namesh` gets `name_shercat` with that word removed and `name_sh` is empty.
        ' Other values leave `namesh` as it was.
        If NoeMali = 4 Then name_sh = name_shercat.Replace("فرمانداری", "")
        If NoeMali = 1 Then
            name_sh = ""
            report.SetParameterValue("name_sh", Trim(name_shercat))
        Else
            report.SetParameterValue("name_sh", "")
        End If
        report.SetParameterValue("namesh", name_sh)
        report.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        report.SetParameterValue("namedy", name_dy)

        report.SetParameterValue("nomayeshshomare", Ch1.Checked)
        report.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        ' `salmali` and `code_s` are compared as numbers, unquoted, while the five location codes
        ' are quoted, trimmed strings.
        report.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"

        Try
            ' When `noechap` is 0 the report opens in the modal viewer; any other value prints one
            ' uncollated copy of pages 1 to 1000 straight away.
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = report
                Form_gozaresh.ShowDialog()
            Else
                report.PrintToPrinter(1, False, 1, 1000)
            End If


        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' This runs after the viewer closes or printing ends, including when either throws.
            report.Close()
            report.Dispose()
        End Try

    End Sub


End Class
