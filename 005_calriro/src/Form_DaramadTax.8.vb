' Builds three Crystal reports for one DaramadTax record from the form's menu items. Each handler
' makes sure the shared connection in set_data is open and fills a DataSetSoratRiz. It loads the
' matching dehyari row, the DaramadTax1 header and the DaramadTax2 line items, and the third
' handler also loads code_hasab rows. Every query is keyed by the five region codes in set_data,
' and all but dehyari also use the fiscal year or the number typed in TextBox1. The filled set is
' bound to the report, parameters and a record selection formula are set, and noechap then picks a
' modal preview in Form_gozaresh or direct printing. The report is closed and disposed afterwards.
Option Compare Text

Imports DevComponents.DotNetBar
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient

Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Chooses the layout in ToolStripMenuItem5_Click: 0 uses GabzResidAnbar and 1 uses
    ''' GabzResidAnbar2. Any other value makes that handler build nothing. As an Integer field it
    ''' starts at 0, so the first layout is the default until something assigns it.
    ''' </summary>
    Private formatgabzanbar As Integer
    ''' <summary>
    ''' Chooses the output in all three handlers. 0 shows the report in Form_gozaresh's viewer, and
    ''' any other value sends it straight to the printer.
    ''' </summary>
    Private noechap As Integer

    ''' <summary>
    ''' Shows or prints one record in the layout chosen by formatgabzanbar. Both branches run the
    ''' same steps. They differ in the report class and in how a failed DaramadTax1 load is handled:
    ''' the first branch stops with a message, and the second ignores the failure.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripMenuItem5.Click
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then
        End If
        If formatgabzanbar = 0 Then

            ' The report object is created before any query so that the early exit after a failed
            ' DaramadTax1 fill can dispose it.
            Dim subrep As New calriro.GabzResidAnbar
            Try
                ' SqlDataAdapter.Fill closes a connection afterwards only if Fill opened it
                ' itself. Opening it here keeps the shared connection open across all the fills.
                ' An open failure is ignored, and each Fill then tries to open the connection on
                ' its own.
                If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
            Catch ex As Exception
            End Try
            Dim ds As New DataSetSoratRiz

            ' The dehyari row is matched only by the five region codes. It ignores the fiscal year
            ' and the record number, so it is the same for every record printed from this region.
            Dim da_dehyari As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Dim Dth As New DataTable
            Try
                ' A Fill error here or on the line items is swallowed, so a failed query still
                ' prints the report, just with that table empty.
                da_dehyari.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
            End Try
            Dim da_daramadTax1 As New SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            ' The typed number goes through Val and back to text. "0045" becomes "45", "12b"
            ' becomes "12", and an empty box becomes "0", so a blank TextBox1 queries record 0.
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Dim dtt1 As New DataTable
            Try
                ' Here a failure stops the whole command. The message is shown and the unused
                ' report is disposed before returning.
                da_daramadTax1.Fill(ds, "DaramadTax1")
            Catch ex As Exception
                MsgBox(ex.Message)
                subrep.Dispose()
                Exit Sub
            End Try
            Try
                ' Commits a cell the user is still editing, so the checkbox scan below sees its
                ' new value. Errors from EndEdit are ignored.
                Me.DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            ' The default query takes every line item of the record. It is replaced below when any
            ' grid row is checked.
            Dim S As String =
                " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim i As Integer = 0

            ' With an empty grid count1 is -1, so the loop body never runs and the unfiltered
            ' query stays in place.
            Dim count1 As Integer = DataGridView1.RowCount - 1

            For i = 0 To count1

                ' One checked cell in column 1 is enough to switch queries. The new query filters
                ' on the Entekhab column stored in DaramadTax2, not on which grid rows are
                ' checked. A cell holding Nothing compares as False.
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    S =
                        " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If

            Next
            ' Uses the same seven values as the DaramadTax1 query, so the header and the line
            ' items always describe the same record, year and region.
            Dim da_daramad2 As New SqlDataAdapter(S, Fensaro.set_data.con)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            da_daramad2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Dim dtt2 As New DataTable
            Try
                da_daramad2.Fill(ds, "DaramadTax2")
            Catch ex As Exception

            End Try

            ' Binds every table of the dataset at once, so all the fills must be finished before
            ' this call.
            subrep.SetDataSource(ds)
            chap_samat = True
            seting(subrep)
            ' For NoeMali 4, name_sh becomes the company name with the shown word removed. For
            ' NoeMali 1, name_sh is cleared and the full trimmed name goes to the name_sh
            ' parameter instead. Any other NoeMali leaves name_sh as it already was, and the
            ' name_sh parameter gets an empty string.
            If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            If NoeMali = 1 Then
                name_sh = ""
                subrep.SetParameterValue("name_sh", Trim(set_data.name_shercat))

            Else
                subrep.SetParameterValue("name_sh", "")

            End If
            subrep.SetParameterValue("namesh", name_sh)
            ' nameb gets name_b with the shown word removed, and namedy is passed unchanged.
            subrep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            subrep.SetParameterValue("namedy", name_dy)
            ' The two checkbox states are passed as Booleans: Ch2 drives nomayeshtarikh and Ch1
            ' drives nomayeshshomare.
            subrep.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            subrep.SetParameterValue("nomayeshshomare", Ch1.Checked)


            ' Repeats the SQL filter inside the report. salmali and code_s are written as bare
            ' numbers, and the region codes as quoted, trimmed strings. Example: id_salmali 7,
            ' TextBox1 "0045" and code_a "01" give {DaramadTax1.salmali}=7 and
            ' {DaramadTax1.code_s}=45 and {DaramadTax1.code_a}='01', and so on for the other
            ' codes.
            subrep.RecordSelectionFormula =
                "{DaramadTax1.salmali}=" & Trim(set_data.id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & _
                " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & _
                "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & _
                "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & _
                "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & _
                "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & _
                "'"

            Try
                If noechap = 0 Then
                    ' ShowDialog blocks until the viewer closes. That is why the report can be
                    ' closed and disposed right after this block.
                    Form_gozaresh.CrystalReportViewer1.ReportSource = subrep
                    Form_gozaresh.ShowDialog()
                Else
                    ' One copy, not collated, pages 1 to 1000, so a longer report is cut off after
                    ' page 1000. Print or viewer errors are shown to the user in a message.
                    subrep.PrintToPrinter(1, 0, 1, 1000)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Runs after success and after a caught view or print error alike, so the report
            ' engine's resources are released either way.
            subrep.Close()
            subrep.Dispose()
        End If
        ' Second layout: the same steps as above, using GabzResidAnbar2.
        If formatgabzanbar = 1 Then
            Dim subrep As New calriro.GabzResidAnbar2
            Try
                If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
            Catch ex As Exception
            End Try
            Dim ds As New DataSetSoratRiz

            Dim da_dehyari As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            da_dehyari.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Dim Dtb1 As New DataTable
            Try
                da_dehyari.Fill(ds.Tables("dehyari"))
            Catch ex As Exception
            End Try
            Dim da_daramadTax1 As New SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Dim dttt1 As New DataTable
            Try
                ' Unlike the first branch, a failure here is swallowed. The report may then print
                ' with no header rows.
                da_daramadTax1.Fill(ds, "DaramadTax1")
            Catch ex As Exception

            End Try
            Try
                Me.DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            Dim S As String =
                " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim i As Integer = 0

            Dim count1 As Integer = DataGridView1.RowCount - 1

            For i = 0 To count1

                ' Same switch as above: any checked row restricts the line items to stored
                ' Entekhab='1' rows.
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    S =
                        " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If

            Next
            Dim da_daramad2 As New SqlDataAdapter(S, Fensaro.set_data.con)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
            da_daramad2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
            da_daramad2.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Dim dtt2 As New DataTable
            Try
                da_daramad2.Fill(ds, "DaramadTax2")
            Catch ex As Exception

            End Try

            subrep.SetDataSource(ds)
            chap_samat = True
            ' As in the first layout, chap_samat is set to True before seting receives the report.
            seting(subrep)
            If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            If NoeMali = 1 Then
                name_sh = ""
                subrep.SetParameterValue("name_sh", Trim(set_data.name_shercat))

            Else
                subrep.SetParameterValue("name_sh", "")

            End If
            subrep.SetParameterValue("namesh", name_sh)
            subrep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            subrep.SetParameterValue("namedy", name_dy)
            subrep.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            subrep.SetParameterValue("nomayeshshomare", Ch1.Checked)


            ' The same selection formula as the first layout, built from the same trimmed codes
            ' and Val of TextBox1.
            subrep.RecordSelectionFormula =
                "{DaramadTax1.salmali}=" & Trim(set_data.id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & _
                " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & _
                "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & _
                "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & _
                "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & _
                "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & _
                "'"

            Try
                If noechap = 0 Then
                    Form_gozaresh.CrystalReportViewer1.ReportSource = subrep
                    Form_gozaresh.ShowDialog()
                Else
                    subrep.PrintToPrinter(1, 0, 1, 1000)
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Closed and disposed only after the modal viewer returns or printing ends.
            subrep.Close()
            subrep.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Builds the Sanade_ExiteAnbar report for the same record. It loads the same three tables plus
    ''' code_hasab. It always uses this one layout regardless of formatgabzanbar, but it still
    ''' honours noechap.
    ''' </summary>
    Private Sub فرمخروجكالاياجنسازانبارToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) _
        Handles فرمخروجكالاياجنسازانبارToolStripMenuItem.Click
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then
        End If

        Dim subrep As New calriro.Sanade_ExiteAnbar
        Try
            If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
        Catch ex As Exception
        End Try
        Dim ds As New DataSetSoratRiz

        Dim da_dehyari As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        da_dehyari.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        da_dehyari.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        da_dehyari.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        da_dehyari.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        da_dehyari.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim Dtb1 As New DataTable
        Try
            da_dehyari.Fill(ds.Tables("dehyari"))
        Catch ex As Exception
        End Try
        Dim da_daramadTax1 As New SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        da_daramadTax1.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dttt1 As New DataTable
        Try
            ' In this handler a header failure is ignored, while a line-item failure below aborts.
            da_daramadTax1.Fill(ds, "DaramadTax1")
        Catch ex As Exception

        End Try
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim S As String = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0

        Dim count1 As Integer = DataGridView1.RowCount - 1

        For i = 0 To count1

            ' The first checked row switches to the Entekhab='1' query and ends the scan.
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                S =
                    " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If

        Next
        Dim da_daramad2 As New SqlDataAdapter(S, Fensaro.set_data.con)
        da_daramad2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da_daramad2.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        da_daramad2.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        da_daramad2.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        da_daramad2.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        da_daramad2.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        da_daramad2.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dtt2 As New DataTable
        Try
            da_daramad2.Fill(ds, "DaramadTax2")
        Catch ex As Exception
            ' A failure here shows the message, disposes the report and returns, so code_hasab is
            ' never queried in that case.
            MsgBox(ex.Message)
            subrep.Dispose()
            Exit Sub
        End Try

        ' code_hasab is filtered by fiscal year and region only, not by record number. Every row
        ' for that year and region is loaded.
        Dim da_hesab As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        da_hesab.SelectCommand.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        da_hesab.SelectCommand.Parameters.AddWithValue("@code_a", set_data.code_a)
        da_hesab.SelectCommand.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        da_hesab.SelectCommand.Parameters.AddWithValue("@code_b", set_data.code_b)
        da_hesab.SelectCommand.Parameters.AddWithValue("@code_da", set_data.code_da)
        da_hesab.SelectCommand.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt4 As New DataTable
        Try
            ' Filled into the typed table by name. A failure leaves that table empty and the
            ' report still prints.
            da_hesab.Fill(ds.Tables("code_hasab"))
        Catch ex As Exception
        End Try
        subrep.SetDataSource(ds)
        chap_samat = True
        seting(subrep)
        If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
        If NoeMali = 1 Then
            name_sh = ""
            subrep.SetParameterValue("name_sh", Trim(set_data.name_shercat))

        Else
            subrep.SetParameterValue("name_sh", "")

        End If
        subrep.SetParameterValue("namesh", name_sh)
        subrep.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        subrep.SetParameterValue("namedy", name_dy)
        ' These two parameters are set in the opposite order from the other layouts. That has no
        ' effect, because each one is set by name.
        subrep.SetParameterValue("nomayeshshomare", Ch1.Checked)
        subrep.SetParameterValue("nomayeshtarikh", Ch2.Checked)

        ' The same record selection formula as the other two reports, so only the chosen record's
        ' header is shown.
        subrep.RecordSelectionFormula =
            "{DaramadTax1.salmali}=" & Trim(set_data.id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & _
            " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & _
            "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & _
            "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & _
            "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & _
            "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & _
            "'"

        Try
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = subrep
                Form_gozaresh.ShowDialog()
            Else
                ' Uses the same page range as the first layout: one copy, not collated, pages 1 to
                ' 1000.
                subrep.PrintToPrinter(1, 0, 1, 1000)
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Released after the viewer closes or the print finishes, matching the other handlers.
        subrep.Close()
        subrep.Dispose()

    End Sub

End Class
