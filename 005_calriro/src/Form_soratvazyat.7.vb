' Prints forms for the record whose number is typed in TextBox1. Each menu handler opens the
' shared connection if it is closed and fills named tables of a DataSetSoratRiz with the
' soratVazyat1 and soratVazyat2 rows that match that number, set_data.id_salmali and the five
' set_data codes. The soratVazyat2 query is narrowed to Entekhab='1' only when a row of
' DataGridView1 has its column-1 cell equal to True. Two handlers bind the dataset to a Crystal
' report, set its parameters and a selection formula that repeats the SQL filter, and show it
' modally in Form_gozaresh. The exit handler also loads dehyari and code_hasab. Option Compare
' Text makes string comparisons in this file ignore case.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the report class from formatgabzanbar: 0 uses GabzResidAnbar and 1 uses
    ''' GabzResidAnbar2. The two branches are otherwise identical, so a change to one must be copied
    ''' to the other. Any other value of formatgabzanbar prints nothing.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If Val(t4.Text) = 0 Then
        End If
        If formatgabzanbar = 0 Then
            Dim G As New GabzResidAnbar()
            Try
                ' The shared connection is opened only when Closed and left open, so the fills
                ' below reuse it. If opening fails here, the error is shown and nothing is printed.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Dim ds As New DataSetSoratRiz
            ' Parameters are bound by name, so the SQL text is never built from user input. All
            ' seven filters must match for a row to load.
            Dim da As New SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            With da.SelectCommand.Parameters
                ' Val reads the leading number of the text and CStr turns it back into a string.
                ' For example, "0015" becomes "15", "15abc" becomes "15", and an empty box becomes
                ' "0", which usually matches no row.
                .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                .AddWithValue("@salmali", CStr(set_data.id_salmali))
                .AddWithValue("@code_a", set_data.code_a)
                .AddWithValue("@code_sh", set_data.code_sh)
                .AddWithValue("@code_b", set_data.code_b)
                .AddWithValue("@code_da", set_data.code_da)
                .AddWithValue("@code_dy", set_data.code_dy)
            End With
            Dim dt As New DataTable
            Try
                ' The fill fills the typed table that the report reads. Any fill error is
                ' swallowed, so the report still opens, with an empty or partial table.
                da.Fill(ds.Tables("soratVazyat1"))
            Catch
            End Try
            Try
                ' Commits a pending cell edit so that a checkbox the user has just ticked is
                ' counted by the loop below. Without this, the last click could be missed.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim str As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            ' Stops at the first checked row. A single ticked row is enough to switch the query to
            ' selected rows only. With no rows, or with no ticked rows, every matching
            ' soratVazyat2 row is loaded.
            For i As Integer = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    str = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next

            ' str is chosen before da2 is built. The two query texts differ only in the
            ' Entekhab='1' condition, so the same seven parameters fit either one.
            Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
            With da2.SelectCommand.Parameters
                .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                .AddWithValue("@salmali", CStr(set_data.id_salmali))
                .AddWithValue("@code_a", set_data.code_a)
                .AddWithValue("@code_sh", set_data.code_sh)
                .AddWithValue("@code_b", set_data.code_b)
                .AddWithValue("@code_da", set_data.code_da)
                .AddWithValue("@code_dy", set_data.code_dy)
            End With
            Dim dt2 As New DataTable
            Try
                da2.Fill(ds.Tables("soratVazyat2"))
            Catch
            End Try

            ' Binds the data before the parameters and the formula are set. rep_set.seting then
            ' receives the report object after its data source is in place.
            G.SetDataSource(ds)
            chap_samat = True
            rep_set.seting(G)
            G.SetParameterValue("namesh", name_sh)
            ' Removes the text "بخش" wherever it appears in name_b before the value is passed to
            ' the report's nameb parameter.
            G.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            G.SetParameterValue("namedy", name_dy)
            ' Repeats the SQL filter in the report. salmali and code_s are compared unquoted,
            ' while the five codes are quoted and trimmed. For example, with id_salmali 3,
            ' TextBox1 "15" and code_a "02", the formula begins {soratVazyat1.salmali}=3 and
            ' {soratVazyat1.code_s}=15 and {soratVazyat1.code_a}='02'.
            G.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(set_data.id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(set_data.code_a) & "' and {soratVazyat1.code_sh}='" & Trim(set_data.code_sh) & "' and {soratVazyat1.code_b}='" & Trim(set_data.code_b) & "' and {soratVazyat1.code_da}='" & Trim(set_data.code_da) & "' and {soratVazyat1.code_dy}='" & Trim(set_data.code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = G
            ' ShowDialog blocks until the viewer is closed. The report is released only after
            ' that.
            Form_gozaresh.ShowDialog()
            ' Detaches the report from the viewer before it is closed and disposed, so the default
            ' Form_gozaresh instance keeps no reference to a disposed document.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            G.Close()
            G.Dispose()
        End If
        If formatgabzanbar = 1 Then
            Dim G As New GabzResidAnbar2
            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            Dim ds As New DataSetSoratRiz
            ' Same query and parameters as the format-0 branch. Only the report class bound at the
            ' end differs.
            Dim da As New SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            With da.SelectCommand.Parameters
                .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                .AddWithValue("@salmali", CStr(set_data.id_salmali))
                .AddWithValue("@code_a", set_data.code_a)
                .AddWithValue("@code_sh", set_data.code_sh)
                .AddWithValue("@code_b", set_data.code_b)
                .AddWithValue("@code_da", set_data.code_da)
                .AddWithValue("@code_dy", set_data.code_dy)
            End With
            Dim dt As New DataTable
            Try
                da.Fill(ds.Tables("soratVazyat1"))
            Catch
            End Try
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim str As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            For i As Integer = 0 To DataGridView1.RowCount - 1
                ' Same selection rule as above: the first row whose column-1 cell is True switches
                ' the query to Entekhab='1'.
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    str = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next

            Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
            With da2.SelectCommand.Parameters
                .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
                .AddWithValue("@salmali", CStr(set_data.id_salmali))
                .AddWithValue("@code_a", set_data.code_a)
                .AddWithValue("@code_sh", set_data.code_sh)
                .AddWithValue("@code_b", set_data.code_b)
                .AddWithValue("@code_da", set_data.code_da)
                .AddWithValue("@code_dy", set_data.code_dy)
            End With
            Dim dt2 As New DataTable
            Try
                da2.Fill(ds.Tables("soratVazyat2"))
            Catch
            End Try

            G.SetDataSource(ds)
            chap_samat = True
            rep_set.seting(G)
            G.SetParameterValue("namesh", name_sh)
            G.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            G.SetParameterValue("namedy", name_dy)
            ' Same formula as the format-0 branch, applied to GabzResidAnbar2.
            G.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(set_data.id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(set_data.code_a) & "' and {soratVazyat1.code_sh}='" & Trim(set_data.code_sh) & "' and {soratVazyat1.code_b}='" & Trim(set_data.code_b) & "' and {soratVazyat1.code_da}='" & Trim(set_data.code_da) & "' and {soratVazyat1.code_dy}='" & Trim(set_data.code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = G
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            G.Close()
            G.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Loads four tables into a DataSetSoratRiz: dehyari, soratVazyat1, soratVazyat2 and
    ''' code_hasab. The soratVazyat tables use the same filters and the same grid-based Entekhab
    ''' rule as the other handlers.
    ''' </summary>
    Private Sub فرمخروجكالاياجنسازانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمخروجكالاياجنسازانبارToolStripMenuItem.Click
        If Val(t4.Text) = 0 Then
        End If
        Dim g As New Sanade_ExiteAnbar
        Try
            ' Unlike the other handlers, a failure to open the connection is ignored here. Each
            ' fill below then fails inside its own empty Catch, which leaves its table empty.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
        Catch ex As Exception
        End Try
        Dim ds As New DataSetSoratRiz
        ' dehyari is filtered only by the five set_data codes. It ignores the number in TextBox1
        ' and id_salmali.
        Dim dada As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        With dada.SelectCommand.Parameters
            .AddWithValue("@code_a", set_data.code_a)
            .AddWithValue("@code_sh", set_data.code_sh)
            .AddWithValue("@code_b", set_data.code_b)
            .AddWithValue("@code_da", set_data.code_da)
            .AddWithValue("@code_dy", set_data.code_dy)
        End With
        Dim dada11 As New DataTable
        Try
            dada.Fill(ds.Tables("dehyari"))
        Catch
        End Try
        Dim da1 As New SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        With da1.SelectCommand.Parameters
            ' The same Val/CStr conversion as elsewhere, so "0015" and "15" select the same rows.
            .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            .AddWithValue("@salmali", CStr(set_data.id_salmali))
            .AddWithValue("@code_a", set_data.code_a)
            .AddWithValue("@code_sh", set_data.code_sh)
            .AddWithValue("@code_b", set_data.code_b)
            .AddWithValue("@code_da", set_data.code_da)
            .AddWithValue("@code_dy", set_data.code_dy)
        End With
        Dim dt1 As New DataTable
        Try
            da1.Fill(ds.Tables("soratVazyat1"))
        Catch
        End Try
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Defaults to every matching soratVazyat2 row. The loop below narrows it to Entekhab='1'
        ' once any grid row is ticked.
        Dim str As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                str = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
        With da2.SelectCommand.Parameters
            .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            .AddWithValue("@salmali", CStr(set_data.id_salmali))
            .AddWithValue("@code_a", set_data.code_a)
            .AddWithValue("@code_sh", set_data.code_sh)
            .AddWithValue("@code_b", set_data.code_b)
            .AddWithValue("@code_da", set_data.code_da)
            .AddWithValue("@code_dy", set_data.code_dy)
        End With
        Dim dt2 As New DataTable
        Try
            da2.Fill(ds.Tables("soratVazyat2"))
        Catch
        End Try

        ' code_hasab is filtered by id_salmali and the five codes, but not by the number in
        ' TextBox1.
        Dim da3 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        With da3.SelectCommand.Parameters
            .AddWithValue("@salmali", CStr(set_data.id_salmali))
            .AddWithValue("@code_a", set_data.code_a)
            .AddWithValue("@code_sh", set_data.code_sh)
            .AddWithValue("@code_b", set_data.code_b)
            .AddWithValue("@code_da", set_data.code_da)
            .AddWithValue("@code_dy", set_data.code_dy)
        End With
        Dim dt3 As New DataTable
        Try
            da3.Fill(ds.Tables("code_hasab"))
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Same flow as the ToolStripMenuItem5 handler, but always uses GabzDarkhastAnbar and ignores
    ''' formatgabzanbar. A failed open shows the error and exits before any query runs.
    ''' </summary>
    Private Sub برگدرخواستازانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles برگدرخواستازانبارToolStripMenuItem.Click
        If Val(t4.Text) = 0 Then
        End If
        Dim g As New GabzDarkhastAnbar
        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Dim ds As New DataSetSoratRiz
        Dim da1 As New SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        With da1.SelectCommand.Parameters
            .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            .AddWithValue("@salmali", CStr(set_data.id_salmali))
            .AddWithValue("@code_a", set_data.code_a)
            .AddWithValue("@code_sh", set_data.code_sh)
            .AddWithValue("@code_b", set_data.code_b)
            .AddWithValue("@code_da", set_data.code_da)
            .AddWithValue("@code_dy", set_data.code_dy)
        End With
        Dim dt1 As New DataTable
        Try
            da1.Fill(ds.Tables("soratVazyat1"))
        Catch
        End Try
        Try
            ' Commits any in-progress edit so the Entekhab decision below sees the grid's current
            ' checkbox values.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim str As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                str = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        ' The adapter runs on the shared connection opened above. The connection stays open after
        ' the handler ends.
        Dim da2 As New SqlDataAdapter(str, Fensaro.set_data.con)
        With da2.SelectCommand.Parameters
            .AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            .AddWithValue("@salmali", CStr(set_data.id_salmali))
            .AddWithValue("@code_a", set_data.code_a)
            .AddWithValue("@code_sh", set_data.code_sh)
            .AddWithValue("@code_b", set_data.code_b)
            .AddWithValue("@code_da", set_data.code_da)
            .AddWithValue("@code_dy", set_data.code_dy)
        End With
        Dim dt2 As New DataTable
        Try
            da2.Fill(ds.Tables("soratVazyat2"))
        Catch
        End Try

        ' The dataset holds only soratVazyat1 and soratVazyat2 here. Any other table the report
        ' reads stays empty.
        g.SetDataSource(ds)
        chap_samat = True
        rep_set.seting(g)
        g.SetParameterValue("namesh", name_sh)
        g.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        g.SetParameterValue("namedy", name_dy)

        ' Filters the report to the same record as the SQL queries. Val and Trim give the same
        ' values that the parameters received.
        g.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(set_data.id_salmali) & " and {soratVazyat1.code_s}=" & Val(TextBox1.Text) & " and {soratVazyat1.code_a}='" & Trim(set_data.code_a) & "' and {soratVazyat1.code_sh}='" & Trim(set_data.code_sh) & "' and {soratVazyat1.code_b}='" & Trim(set_data.code_b) & "' and {soratVazyat1.code_da}='" & Trim(set_data.code_da) & "' and {soratVazyat1.code_dy}='" & Trim(set_data.code_dy) & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = g
        Form_gozaresh.ShowDialog()
        ' Detaching the report before disposal lets the default Form_gozaresh instance be reused
        ' by the next print.
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        g.Close()
        ' Close and Dispose release the report's resources after each print. A new
        ' GabzDarkhastAnbar is created on every click.
        g.Dispose()
    End Sub
End Class
