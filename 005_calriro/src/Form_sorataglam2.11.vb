' Two menu handlers print certificates from the same data. Each loads the village row (dehyari),
' the sheet header (SoratAglam1), the sheet lines (SoratAglam2) and the account codes (code_hasab)
' into a typed DataSetSoratRiz, with every query filtered by the shared location codes code_a,
' code_sh, code_b, code_da and code_dy. The set then goes to a Crystal report, its parameters are
' set, and the report is either shown in Form_gozaresh or printed, depending on noechap.
' AddGovahiLocationParameters supplies the five location parameters that every adapter query
' names. Two toolbar buttons commit grid edits, empty TextBox1 and open another form only when
' test() returns False.
Option Compare Text

Imports System.Data.SqlClient
Imports calriro.rep_set
Imports calriro.fensaroTexbox
Imports CrystalDecisions.CrystalReports.Engine
Imports Fensaro.clsFunction


Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by the labour certificate handler for the "tadad" parameter, but only when no grid row
    ''' is ticked.
    ''' </summary>
    Friend WithEvents TextboxX_fensaro6 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Adds the five location codes as parameters; concatenating with "" turns a Nothing code into
    ''' an empty string, so AddWithValue always gets a string. Every adapter query below names all
    ''' five, and a command whose text names a parameter that was not added fails when filled.
    ''' </summary>
    Private Sub AddGovahiLocationParameters(ByVal command As SqlCommand)
        command.Parameters.AddWithValue("@code_a", code_a & "")
        command.Parameters.AddWithValue("@code_sh", code_sh & "")
        command.Parameters.AddWithValue("@code_b", code_b & "")
        command.Parameters.AddWithValue("@code_da", code_da & "")
        command.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub

    Private Sub گـواهيانجامكـارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گـواهيانجامكـارToolStripMenuItem.Click

        Dim dtab3 As New DataTable

        ' NEShSo starts True and turns False as soon as any samat row for this location has
        ' NEShSo='0'; it reaches the report as a parameter.
        Dim NEShSo As Boolean = True
        dtab3 = objdbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab3.Rows.Count > 0 Then NEShSo = False

        ' The report object exists before any query runs, so each early exit below disposes it.
        Dim rpt As New Govahikar


        Try
            ' Opens the shared connection only if it is closed; a failed open is swallowed here
            ' and shows up as the error of the first Fill below.
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
        Catch ex As Exception
        End Try


        Dim DS As New DataSetSoratRiz()
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        DS.EnforceConstraints = False

        ' Each of the four fills writes into the table of the same name in DS, which is what the
        ' report reads once SetDataSource is called.
        Dim com1 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddGovahiLocationParameters(com1.SelectCommand)
        Dim dt1 As New DataTable
        Try
            com1.Fill(DS.Tables("dehyari"))

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try
        Dim com2 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        ' Val turns the sheet number into a number before it becomes text, e.g. "  25" gives "25"
        ' and an empty box gives "0".
        com2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        com2.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
        AddGovahiLocationParameters(com2.SelectCommand)
        Dim dt2 As New DataTable
        Try
            com2.Fill(DS.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        Try
            ' Commits a pending checkbox edit so that a tick just made in column 1 is seen by the
            ' loop below.
            DataGridView1.EndEdit()
        Catch ex5 As Exception
        End Try
        Dim sqlcom As String
        sqlcom = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

        Dim row As Integer = 0
        ' One ticked row in column 1 is enough to switch the query to lines stored with
        ' Entekhab='1'; with no tick, every line of the sheet is loaded. The grid only chooses
        ' between the two queries, while the lines that are kept come from the stored Entekhab
        ' column.
        For row = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(row).Cells(1).Value = True Then
                sqlcom = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim com3 As New SqlDataAdapter(sqlcom, con)
        com3.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        com3.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
        AddGovahiLocationParameters(com3.SelectCommand)
        Dim dt3 As New DataTable
        Try
            com3.Fill(DS.Tables("SoratAglam2"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        ' Account codes are filtered by fiscal year and location only, not by sheet number.
        Dim com4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        com4.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
        AddGovahiLocationParameters(com4.SelectCommand)
        Dim dt4 As New DataTable
        Try
            com4.Fill(DS.Tables("code_hasab"))

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        ' Parameters are set only after the data source, once all four fills have succeeded.
        rpt.SetDataSource(DS)
        chap_samat = True
        seting(rpt)

        Try

            ' NoeMali 4 takes the company name without "فرمانداری" as namesh. NoeMali 1 blanks
            ' namesh and sends the trimmed company name as name_sh instead. Any other value keeps
            ' name_sh as it was and sends an empty name_sh.
            If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")

            If NoeMali = 1 Then
                name_sh = ""
                rpt.SetParameterValue("name_sh", Trim(set_data.name_shercat))
            Else
                rpt.SetParameterValue("name_sh", "")
            End If

            rpt.SetParameterValue("namesh", name_sh)



            ' The word "بخش" is removed from the district name before printing.
            rpt.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rpt.SetParameterValue("namedy", name_dy)
            rpt.SetParameterValue("nomayeshshomare", Ch1.Checked)
            rpt.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            rpt.SetParameterValue("NEShSo", NEShSo)
            Dim dtabs As New DataTable
            ' vagh is looked up by year, location, RSanad and the sheet number in column 19 of the
            ' first grid row. If the grid is empty, Rows(0) throws and the catch below runs. Any
            ' exception in this block, including one from an earlier SetParameterValue, ends up in
            ' that catch, which sets only vagh to "".
            dtabs = objdbfunctions.FunQry("SELECT vagh  from moshakashat_chek_k where salmali=" & id_salmali & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and r=" & RSanad & " and code_s=" & Val(DataGridView1.Rows(0).Cells(19).Value.ToString) & "", ClsFunction.DataType.DataTable)
            If dtabs.Rows.Count > 0 Then
                rpt.SetParameterValue("vagh", Trim(dtabs.Rows(0)("vagh").ToString))
            Else
                rpt.SetParameterValue("vagh", "")
            End If

        Catch ex As Exception
            rpt.SetParameterValue("vagh", "")
        End Try


        ' Limits the report to the header of this sheet. Year and sheet number go in unquoted as
        ' numbers; the location codes are trimmed and quoted as strings.
        rpt.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"

        Try
            ' With noechap 0 the report opens in the modal viewer. Otherwise it prints one
            ' uncollated copy of pages 1 to 1000 to the report's printer.
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                Form_gozaresh.ShowDialog()
            Else

                rpt.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            ' Runs after the viewer closes or printing returns, and also after a print error, so
            ' the report is always released.
            rpt.Close()
            rpt.Dispose()
        End Try


    End Sub

    ''' <summary>
    ''' Follows the same load-and-print path as the work certificate, using the Govahikarkari
    ''' report. It also counts the ticked lines and totals their amounts for the "tadad" and
    ''' "mablag" parameters.
    ''' </summary>
    Private Sub گواهیکارگریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گواهیکارگریToolStripMenuItem.Click

        Dim dtab3 As New DataTable

        Dim NEShSo As Boolean = True
        dtab3 = objdbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dtab3.Rows.Count > 0 Then NEShSo = False

        Dim rpt As New Govahikarkari
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
        Catch ex As Exception
        End Try


        Dim DS As New DataSetSoratRiz()
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        DS.EnforceConstraints = False

        Dim com1 As New SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddGovahiLocationParameters(com1.SelectCommand)
        Dim dt1 As New DataTable
        Try
            com1.Fill(DS.Tables("dehyari"))

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try
        Dim com2 As New SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        com2.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        com2.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
        AddGovahiLocationParameters(com2.SelectCommand)
        Dim dt2 As New DataTable
        Try
            com2.Fill(DS.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        Try
            DataGridView1.EndEdit()
        Catch ex5 As Exception
        End Try
        Dim sqlcom As String
        sqlcom = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

        Dim row As Integer = 0
        ' tadad counts ticked rows, mablag sums Val of column 9 on those rows, and moshaghsari
        ' becomes 1 if any row is ticked. Example: two ticked rows holding 1500000 and 250000 give
        ' tadad 2 and mablag 1750000.
        Dim tadad As Integer = 0
        Dim mablag As Double = 0
        Dim moshaghsari As Integer = 0
        For row = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(row).Cells(1).Value = True Then
                sqlcom = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                tadad += 1
                mablag += Val(DataGridView1.Rows(row).Cells(9).Value.ToString)
                moshaghsari = 1
            End If
        Next
        Dim com3 As New SqlDataAdapter(sqlcom, con)
        com3.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        com3.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
        AddGovahiLocationParameters(com3.SelectCommand)
        Dim dt3 As New DataTable
        Try
            com3.Fill(DS.Tables("SoratAglam2"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        Dim com4 As New SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        com4.SelectCommand.Parameters.AddWithValue("@salmali", id_salmali & "")
        AddGovahiLocationParameters(com4.SelectCommand)
        Dim dt4 As New DataTable
        Try
            com4.Fill(DS.Tables("code_hasab"))

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            rpt.Dispose()
            Exit Sub
        End Try

        rpt.SetDataSource(DS)
        chap_samat = True
        seting(rpt)

        Try
            rpt.SetParameterValue("NEShSo", NEShSo)
            If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            rpt.SetParameterValue("namesh", name_sh)
            rpt.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            rpt.SetParameterValue("namedy", name_dy)
            rpt.SetParameterValue("nomayeshshomare", Ch1.Checked)
            rpt.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            ' With no ticked row, the count and amount come from the text boxes with thousands
            ' separators removed, e.g. "1,750,000" becomes 1750000.
            If moshaghsari = 0 Then
                rpt.SetParameterValue("tadad", Val(TextboxX_fensaro6.Text.Replace(",", "")))
                rpt.SetParameterValue("mablag", Val(TextboxX_fensaro4.Text.Replace(",", "")))
            Else
                rpt.SetParameterValue("tadad", tadad)
                rpt.SetParameterValue("mablag", mablag)
            End If


            ' namep is the account name found in serch_hasab from the codes in columns 14 to 18 of
            ' the first grid row, each passed through SqlText. With no matching row it is "". An
            ' exception anywhere in this block sets only namep, leaving the parameters after the
            ' failing call unset.
            dtab2 = objdbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & SqlText(Trim(DataGridView1.Rows(0).Cells(14).Value.ToString)) & "'and code_k='" & SqlText(Trim(DataGridView1.Rows(0).Cells(15).Value.ToString)) & "'and code_m='" & SqlText(Trim(DataGridView1.Rows(0).Cells(16).Value.ToString)) & "'and code_t='" & SqlText(Trim(DataGridView1.Rows(0).Cells(17).Value.ToString)) & "' and code_t2='" & SqlText(Trim(DataGridView1.Rows(0).Cells(18).Value.ToString)) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab2.Rows.Count > 0 Then
                rpt.SetParameterValue("namep", Trim(dtab2.Rows(0)("name_h").ToString))
            Else
                rpt.SetParameterValue("namep", "")

            End If


        Catch ex As Exception
            rpt.SetParameterValue("namep", "")
        End Try
        ' Uses the same header filter as the work certificate: year and sheet number as numbers,
        ' location codes as quoted strings.
        rpt.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"

        Try
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt
                Form_gozaresh.ShowDialog()
            Else

                rpt.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            rpt.Close()
            rpt.Dispose()
        End Try

    End Sub

    Private Sub TextboxX_fensaro6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Setting a space before Clear makes the text change twice, so TextChanged handlers run even
    ''' when the box was already empty. The numbering form opens modally only when test() returns
    ''' False.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        TextBox1.Text = " "
        TextBox1.Clear()
        If Not test() Then
            Form_darj_sanad_khaliSoratRiz.ShowDialog()
        End If

    End Sub

    ''' <summary>
    ''' Same sequence as ToolStripButton3: commit grid edits, change TextBox1 twice so it ends
    ''' empty, and open the other form only when test() returns False.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        TextBox1.Text = " "
        TextBox1.Clear()
        If Not test() Then
            Form_shomaregozari_asnadSoratRiz.ShowDialog()
        End If


    End Sub

End Class
