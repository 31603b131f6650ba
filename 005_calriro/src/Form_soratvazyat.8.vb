' Builds and shows Crystal Reports printouts for one sheet, chosen by the number in TextBox1
' together with the module-level year and place codes. Each menu handler follows the same
' sequence. It opens the shared connection, then fills a DataSetSoratRiz with four queries whose
' parameters all come from AddSoratParameters. It then binds that set to a report document, passes
' the place names as parameters and restricts the records with a selection formula. Last, it shows
' the document modally in Form_gozaresh and releases it. The grid's tick column only decides
' whether soratVazyat2 is read whole or limited to its selected rows.
Option Compare Text
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro.Class_Dehyar
Imports CrystalDecisions.Shared
Imports System.Data.SqlClient
Imports Fensaro.set_data

Partial Public Class Form_soratvazyat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' formatsoratmajles picks the layout. With 0 the handler prints SorratMajles3 and reads ticks
    ''' from grid column 1; with 1 it prints SorratMajles3_2 and reads column 20. Any other value
    ''' prints nothing. Both branches load the same four tables in the same order.
    ''' </summary>
    Private Sub صورتمجلسToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles صورتمجلسToolStripMenuItem.Click
        If formatsoratmajles = 0 Then

            Dim rptdoc As New SorratMajles3

            Try
                ' The connection is shared and opened only when closed. An open failure is
                ' swallowed here, and the first fill below opens it again and reports the error.
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception
            End Try
            ' A fresh typed set is built for each print, so rows from an earlier sheet never carry
            ' over; each fill targets the set's table of the same name, which is the table the
            ' report reads.
            Dim crs As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            crs.EnforceConstraints = False

            ' dehyari is matched on the five place codes only, not on sheet or year, so every
            ' sheet of the same place gets the same rows.
            Dim SDAdeh As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            ' All seven parameters are attached even though this query names five of them; the
            ' extra @code_s and @salmali go unreferenced.
            AddSoratParameters(SDAdeh.SelectCommand)
            Dim dtdeh As New DataTable
            Try
                ' A failed dehyari query is reported and printing stops. The other fills swallow
                ' their own errors, leaving their table empty, and the report still opens.
                SDAdeh.Fill(crs.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ' soratVazyat1 holds the sheet's header rows, matched on sheet number, year and all
            ' five place codes.
            Dim SDAsoratVazyat1 As New SqlClient.SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(SDAsoratVazyat1.SelectCommand)

            Dim dtsoratVazyat1 As New DataTable
            Try
                SDAsoratVazyat1.Fill(crs.Tables("soratVazyat1"))
            Catch ex As Exception
            End Try
            Try
                ' Commits a pending edit in the grid, so a tick the user just clicked counts in
                ' the loop below.
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            ' The unfiltered query is the default. It stays in use when the grid is empty or no
            ' row is ticked.
            Dim sDAstr2 As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim i As Integer = 0
            ' The loop stops at the first ticked row, so ticks in rows 3 and 7 give the same query
            ' as a tick in row 3 alone.
            For i = 0 To DataGridView1.RowCount - 1
                If DataGridView1.Rows(i).Cells(1).Value = True Then
                    ' The grid only switches the filter on. Which rows pass depends on the
                    ' Entekhab value stored in soratVazyat2, so ticks appear in the printout only
                    ' once they are saved there.
                    sDAstr2 = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next i


            Dim SDAsoratVazyat2 As New SqlClient.SqlDataAdapter(sDAstr2, Fensaro.set_data.con)
            AddSoratParameters(SDAsoratVazyat2.SelectCommand)
            Dim dtsoratVazyat2 As New DataTable
            Try
                SDAsoratVazyat2.Fill(crs.Tables("soratVazyat2"))
            Catch ex As Exception
            End Try

            ' code_hasab is matched on year and place but not on sheet number, so it carries the
            ' accounts for all sheets of that place and year.
            Dim sdacodhasab As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(sdacodhasab.SelectCommand)
            Dim dtcodehasab As New DataTable
            Try
                sdacodhasab.Fill(crs.Tables("code_hasab"))
            Catch ex As Exception

            End Try


            ' The data source is bound only after every fill has run, so tables whose fill failed
            ' reach the report empty.
            rptdoc.SetDataSource(crs)
            chap_samat = True
            ' chap_samat is set before the document goes to rep_set.seting, and the name
            ' parameters are set afterwards.
            rep_set.seting(rptdoc)
            rptdoc.SetParameterValue("namesh", name_sh)
            ' Every occurrence of the word is removed, and the spaces around it stay, so a name
            ' made of that word plus a place name is passed with a leading space.
            rptdoc.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rptdoc.SetParameterValue("namedy", name_dy)
            ' salmali and code_s are compared as bare numbers, and the place codes as quoted text.
            ' code_s goes through Val just as AddSoratParameters does, so "12a" selects sheet 12
            ' and an empty box selects 0.
            rptdoc.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(id_salmali & "") & " and {soratVazyat1.code_s}=" & Val(Me.TextBox1.Text & "") & " and {soratVazyat1.code_a}='" & Trim(code_a) & "' and {soratVazyat1.code_sh}='" & Trim(code_sh) & "' and {soratVazyat1.code_b}='" & Trim(code_b) & "' and {soratVazyat1.code_da}='" & Trim(code_da) & "' and {soratVazyat1.code_dy}='" & Trim(code_dy) & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = rptdoc
            ' ShowDialog blocks until the viewer closes, so the document stays alive while it is
            ' displayed.
            Form_gozaresh.ShowDialog()
            ' The viewer form is reused by later prints, so its source is cleared before the
            ' document is closed and disposed.
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rptdoc.Close()
            rptdoc.Dispose()
        End If
        If formatsoratmajles = 1 Then


            ' This layout reads its ticks from grid column 20 instead of column 1; the loading
            ' steps below match the format 0 branch.
            Dim rptdoc As New SorratMajles3_2

            Try
                If Fensaro.set_data.con.State = ConnectionState.Closed Then
                    Fensaro.set_data.con.Open()
                End If
            Catch ex As Exception

            End Try
            Dim crs As New DataSetSoratRiz
            ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
            ' may be longer); it loads as it did, and only a failed query stops the report.
            crs.EnforceConstraints = False

            Dim SDAdeh As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(SDAdeh.SelectCommand)
            Dim dtdeh As New DataTable
            Try
                SDAdeh.Fill(crs.Tables("dehyari"))
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Dim sdaSorasVazyat1 As New SqlClient.SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(sdaSorasVazyat1.SelectCommand)
            Dim dtsoratVazyat1 As New DataTable
            Try
                sdaSorasVazyat1.Fill(crs.Tables("soratVazyat1"))
            Catch ex As Exception

            End Try
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception

            End Try
            Dim sdastr2 As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim i As Integer = 0
            For i = 0 To DataGridView1.RowCount - 1
                ' Column 20 is the tick column for this layout and for the price inquiry.
                If DataGridView1.Rows(i).Cells(20).Value = True Then
                    sdastr2 = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                    Exit For
                End If
            Next i

            Dim sdaSorasVazyat2 As New SqlClient.SqlDataAdapter(sdastr2, Fensaro.set_data.con)
            AddSoratParameters(sdaSorasVazyat2.SelectCommand)

            Dim dtsoratVazyat2 As New DataTable
            Try
                sdaSorasVazyat2.Fill(crs.Tables("soratVazyat2"))
            Catch ex As Exception

            End Try
            Dim sdaCodeHasab As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
            AddSoratParameters(sdaCodeHasab.SelectCommand)
            Dim dtCodeHasab As New DataTable
            Try
                sdaCodeHasab.Fill(crs.Tables("code_hasab"))
            Catch ex As Exception

            End Try

            rptdoc.SetDataSource(crs)
            chap_samat = True
            rep_set.seting(rptdoc)
            rptdoc.SetParameterValue("namesh", name_sh)
            rptdoc.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rptdoc.SetParameterValue("namedy", name_dy)


            ' Appending "" to each code turns a Nothing code into an empty string before Trim, so
            ' the quoted comparison becomes ''.
            rptdoc.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(id_salmali & "") & " and {soratVazyat1.code_s}=" & Val(Me.TextBox1.Text & "") & " and {soratVazyat1.code_a}='" & Trim(code_a & "") & "' and {soratVazyat1.code_sh}='" & Trim(code_sh & "") & "' and {soratVazyat1.code_b}='" & Trim(code_b & "") & "' and {soratVazyat1.code_da}='" & Trim(code_da & "") & "' and {soratVazyat1.code_dy}='" & Trim(code_dy & "") & "'"
            Form_gozaresh.CrystalReportViewer1.ReportSource = rptdoc
            Form_gozaresh.ShowDialog()
            Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
            rptdoc.Close()
            rptdoc.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' Prints the price inquiry letter. It loads the same four tables as the minutes, and also
    ''' passes the amount from TextboxX_fensaro4 as words in the "mab" parameter.
    ''' </summary>
    Private Sub استعلامبهاءToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles استعلامبهاءToolStripMenuItem.Click
        ' The price inquiry has no layout switch; it always uses Estelambaha and grid column 20.
        Dim rptdoc As New Estelambaha

        Try
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception

        End Try
        Dim crs As New DataSetSoratRiz
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        crs.EnforceConstraints = False

        Dim SDAdeh As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(SDAdeh.SelectCommand)
        Dim dtdeh As New DataTable
        Try
            SDAdeh.Fill(crs.Tables("dehyari"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        Dim sdaSorasVazyat1 As New SqlClient.SqlDataAdapter(" select  * from  soratVazyat1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(sdaSorasVazyat1.SelectCommand)
        Dim dtsoratVazyat1 As New DataTable
        Try
            sdaSorasVazyat1.Fill(crs.Tables("soratVazyat1"))
        Catch ex As Exception

        End Try
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Dim sdastr2 As String = " select  * from  soratVazyat2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim i As Integer = 0
        For i = 0 To DataGridView1.RowCount - 1
            ' Column 20 is read here whatever formatsoratmajles holds.
            If DataGridView1.Rows(i).Cells(20).Value = True Then
                sdastr2 = " select  * from  soratVazyat2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next i
        Dim sdaSorasVazyat2 As New SqlClient.SqlDataAdapter(sdastr2, Fensaro.set_data.con)
        AddSoratParameters(sdaSorasVazyat2.SelectCommand)

        Dim dtsoratVazyat2 As New DataTable
        Try
            sdaSorasVazyat2.Fill(crs.Tables("soratVazyat2"))
        Catch ex As Exception

        End Try
        Dim sdaCodeHasab As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddSoratParameters(sdaCodeHasab.SelectCommand)
        Dim dtCodeHasab As New DataTable
        Try
            sdaCodeHasab.Fill(crs.Tables("code_hasab"))
        Catch ex As Exception

        End Try

        rptdoc.SetDataSource(crs)
        chap_samat = True
        rep_set.seting(rptdoc)
        rptdoc.SetParameterValue("namesh", name_sh)
        rptdoc.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        rptdoc.SetParameterValue("namedy", name_dy)




        ' str receives the amount in words plus the currency word, and it is passed as "mab" only
        ' if the conversion below succeeds.
        Dim str As String = ""
        ' Amounts longer than three digits are split in two. The leading digits get "000" appended
        ' and go to Adad, and the last three digits go to Three. For "1250300", Adad gets 1250000
        ' and Three gets 300. The text must be digits only, because CType throws on anything else;
        ' the error is then shown and nothing is printed.
        Try
            ' The length is taken from the trimmed text. "  250 " has length 3 and takes the short
            ' branch, while "1250300" has length 7 and is split.
            If Len(Trim(TextboxX_fensaro4.Text)) > 3 Then
                ' Only the last three digits go to Three. For "1250000" the value passed is 0, and
                ' when Three returns blank for it the " و " joiner and second part are left out.
                If (Trim(Three(CType(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3), Integer)))) = "" Then

                    ' Adad receives a Double, since the leading part with "000" appended can pass
                    ' the Integer range. For "5000000000" it gets 5000000000.
                    str = (Adad(CType(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000", Double))) & " ریال"

                Else


                    ' The thousands part and the remainder are joined with " و ". For "1250300"
                    ' that gives Adad(1250000), the joiner and Three(300).
                    str = (Adad(CType(Mid(Trim(TextboxX_fensaro4.Text), 1, Len(Trim(TextboxX_fensaro4.Text)) - 3) & "000", Double))) & " و " & (Three(CType(Mid(Trim(TextboxX_fensaro4.Text), Len(Trim(TextboxX_fensaro4.Text)) - 2, 3), Integer))) & " ریال"

                End If


            Else


                ' In the short branch the text goes through Val first, so "12a" becomes 12 and an
                ' empty box becomes 0. Three then receives an Integer, and no exception is raised
                ' for these inputs.
                str = (Three(CType(Trim((Val(Me.TextboxX_fensaro4.Text) & "")), Integer))) & " ریال"
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' "mab" is set only in this handler; the minutes reports receive just the three name
        ' parameters.
        rptdoc.SetParameterValue("mab", str)
        ' The formula uses the same keys as the soratVazyat1 query, so the report shows only that
        ' sheet's header row even if the set holds more.
        rptdoc.RecordSelectionFormula = "{soratVazyat1.salmali}=" & Trim(id_salmali & "") & " and {soratVazyat1.code_s}=" & Val(Me.TextBox1.Text & "") & " and {soratVazyat1.code_a}='" & Trim(code_a & "") & "' and {soratVazyat1.code_sh}='" & Trim(code_sh & "") & "' and {soratVazyat1.code_b}='" & Trim(code_b & "") & "' and {soratVazyat1.code_da}='" & Trim(code_da & "") & "' and {soratVazyat1.code_dy}='" & Trim(code_dy & "") & "'"
        Form_gozaresh.CrystalReportViewer1.ReportSource = rptdoc
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rptdoc.Close()
        rptdoc.Dispose()
    End Sub

    ''' <summary>
    ''' Values are read from TextBox1 and the module fields at call time, so every query in one
    ''' print uses the same sheet and place. Each value is sent as a string: Val turns " 12 " into
    ''' "12" and an empty box into "0", and a Nothing code becomes "".
    ''' </summary>
    Private Sub AddSoratParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        cmd.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub

End Class
