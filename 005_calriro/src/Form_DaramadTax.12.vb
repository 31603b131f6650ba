' Builds two printable certificates for the current document (its number is typed in TextBox1)
' within the selected fiscal year (id_salmali) and location codes (set_data.code_a to code_dy).
' Each menu handler fills a DataSetSoratRiz from the dehyari, DaramadTax1, DaramadTax2 and
' code_hasab tables over the shared connection con. It then gives the dataset to a Crystal report,
' sets the report parameters and a record selection formula, and either previews the report in
' Form_gozaresh or prints it, depending on noechap. Ticked grid rows narrow DaramadTax2 to rows
' with Entekhab='1'. Two toolbar buttons clear the document box and open a document dialog. Option
' Compare Text makes string comparisons with = in this file case-insensitive.
Option Compare Text
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ' The count box (تعداد) the designer makes as TextboxX_fensaro6, under its other name (New joins them).
    Friend WithEvents TextboxX_chekad6 As Global.calriro.fensaroTexbox.TextboxX_fensaro

    ''' <summary>
    ''' Builds the Govahikar report. Failing to open the connection or to load DaramadTax1 shows the
    ''' error and returns before any report is shown, while failures on the other tables are ignored
    ''' and leave those tables empty.
    ''' </summary>
    Private Sub گـواهيانجامكـارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گـواهيانجامكـارToolStripMenuItem.Click
        Dim dt As New DataTable
        Dim chek_n As Boolean = True
        ' chek_n stays True unless samat holds at least one NEShSo='0' row for this location, and
        ' it is passed on as the NEShSo report parameter.
        dt = objDbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then chek_n = False
        Dim Form_goahikar As New Govahikar
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        Dim cmb2 As SqlClient.SqlDataAdapter
        Dim data As New DataSetSoratRiz
        cmb2 = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", con)
        Dim dtab As New DataTable
        Try
            ' Fills the dataset's existing dehyari table in place, and a failure here is
            ' swallowed.
            cmb2.Fill(data.Tables("dehyari"))
        Catch ex As Exception
        End Try
        Dim cmb As SqlClient.SqlDataAdapter
        ' Val turns the box text into a number before quoting it, so an empty box queries
        ' code_s='0' and "12a" queries code_s='12'.
        cmb = New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", con)
        Dim dtab1 As New DataTable
        Try
            cmb.Fill(data, "DaramadTax1")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            Exit Sub
        End Try
        Try
            ' Commits any pending cell edit so the tick-box loop below reads the value just
            ' entered rather than the one before it.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim sql As String = " select  * from  DaramadTax2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        Dim i As Integer = 0
        ' Only the first ticked row matters here: it switches the DaramadTax2 query to
        ' Entekhab='1' and ends the loop. With no row ticked, every DaramadTax2 row of the
        ' document is loaded.
        For i = 0 To DataGridView1.RowCount - 1

            If DataGridView1.Rows(i).Cells(1).Value = True Then
                sql = " select  * from  DaramadTax2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                Exit For
            End If
        Next
        Dim cmb4 As SqlClient.SqlDataAdapter
        cmb4 = New SqlClient.SqlDataAdapter(sql, con)
        Dim dtab3 As New DataTable
        Try
            cmb4.Fill(data, "DaramadTax2")
        Catch ex As Exception
        End Try
        Dim cmb3 As SqlClient.SqlDataAdapter
        cmb3 = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", con)
        Dim dtab4 As New DataTable
        Try
            cmb3.Fill(data.Tables("code_hasab"))
        Catch ex As Exception
        End Try


        ' The data source is set before the parameters, and chap_samat is raised before seting
        ' receives the report.
        Form_goahikar.SetDataSource(data)
        chap_samat = True
        seting(Form_goahikar)

        Try
            ' NoeMali 4 stores the company name without "فرمانداری" in name_sh, NoeMali 1 empties
            ' name_sh and passes the full trimmed name as name_sh, and any other value leaves
            ' name_sh as it was. For example, with NoeMali 4 namesh gets the shortened name and
            ' name_sh gets "".
            If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            If NoeMali = 1 Then
                name_sh = ""
                Form_goahikar.SetParameterValue("name_sh", Trim(set_data.name_shercat))

            Else
                Form_goahikar.SetParameterValue("name_sh", "")

            End If

            Form_goahikar.SetParameterValue("namesh", name_sh)
            ' Removes the word "بخش" from the section name before it reaches the report.
            Form_goahikar.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            Form_goahikar.SetParameterValue("namedy", name_dy)
            Form_goahikar.SetParameterValue("nomayeshshomare", Ch1.Checked)
            Form_goahikar.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            Form_goahikar.SetParameterValue("NEShSo", chek_n)


            Dim dtvagh As New DataTable


            ' Looks vagh up by RSanad and by the document code in column 19 of grid row 0. An
            ' empty grid makes Rows(0) throw, and the Catch then blanks vagh while keeping the
            ' parameters already set.
            dtvagh = objDbfunctions.FunQry("SELECT vagh  from moshakashat_chek_k where salmali=" & id_salmali & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and r=" & RSanad & " and code_s=" & Val(Trim(DataGridView1.Rows(0).Cells(19).Value.ToString)) & "", ClsFunction.DataType.DataTable)

            If dtvagh.Rows.Count > 0 Then
                Form_goahikar.SetParameterValue("vagh", Trim(dtvagh.Rows(0)("vagh").ToString))
            Else
                Form_goahikar.SetParameterValue("vagh", "")
            End If
        Catch ex As Exception
            Form_goahikar.SetParameterValue("vagh", "")

        End Try

        ' Restricts DaramadTax1 again inside the report to this document, with salmali and code_s
        ' as numbers and the location codes as quoted, trimmed strings.
        Form_goahikar.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"
        Try
            ' When noechap is 0 the report is shown as a modal preview. Any other value prints one
            ' uncollated copy of pages 1 to 1000 straight to the printer.
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = Form_goahikar
                Form_gozaresh.ShowDialog()
            Else
                Form_goahikar.PrintToPrinter(1, False, 1, 1000)

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the Govahikarkari report along the same path, but connection and DaramadTax1 errors
    ''' are swallowed. It also counts the ticked rows, sums their amounts and looks up an account
    ''' name for the namep parameter.
    ''' </summary>
    Private Sub گواهیکارگریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles گواهیکارگریToolStripMenuItem.Click

        Dim dt As New DataTable
        Dim chek_n As Boolean = True
        dt = objDbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then chek_n = False

        Dim Form_goahikar As New Govahikarkari
        Try
            If con.State = ConnectionState.Closed Then
                con.Open()
            End If
        Catch ex As Exception
        End Try
        Dim cmb2 As SqlClient.SqlDataAdapter
        Dim data As New DataSetSoratRiz
        cmb2 = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", con)
        Dim dtab As New DataTable
        Try
            cmb2.Fill(data.Tables("dehyari"))
        Catch ex As Exception
        End Try
        Dim cmb As SqlClient.SqlDataAdapter
        cmb = New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s='" & Val(TextBox1.Text) & "'  and   salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", con)
        Dim dtab1 As New DataTable
        Try
            cmb.Fill(data, "DaramadTax1")
        Catch ex As Exception
        End Try
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim sql As String = " select  * from  DaramadTax2  where   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "

        Dim i, tedad_tik As Integer
        i = 0
        Dim jam_mablag As Double
        tedad_tik = 0
        jam_mablag = 0
        Dim chek As Integer
        chek = 0

        ' This loop does not stop at the first tick. It counts every ticked row and adds Val of
        ' column 9, so ticked rows holding 1500 and 2500 give tedad_tik 2 and jam_mablag 4000.
        For i = 0 To DataGridView1.RowCount - 1

            If DataGridView1.Rows(i).Cells(1).Value = True Then
                sql = " select  * from  DaramadTax2  where Entekhab='1' and   code_s='" & Val(TextBox1.Text) & "'  and  salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                tedad_tik = tedad_tik + 1
                jam_mablag = jam_mablag + Val(DataGridView1.Rows(i).Cells(9).Value.ToString)
                chek = 1
            End If

        Next
        Dim cmb4 As SqlClient.SqlDataAdapter
        cmb4 = New SqlClient.SqlDataAdapter(sql, con)
        Dim dtab3 As New DataTable
        Try
            cmb4.Fill(data, "DaramadTax2")
        Catch ex As Exception
        End Try
        Dim cmb3 As SqlClient.SqlDataAdapter
        cmb3 = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali='" & id_salmali & "'  and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", con)
        Dim dtab4 As New DataTable
        Try
            cmb3.Fill(data.Tables("code_hasab"))
        Catch ex As Exception
        End Try


        Form_goahikar.SetDataSource(data)
        chap_samat = True
        seting(Form_goahikar)

        Try
            Form_goahikar.SetParameterValue("NEShSo", chek_n)

            If NoeMali = 4 Then name_sh = set_data.name_shercat.Replace("فرمانداری", "")
            Form_goahikar.SetParameterValue("namesh", name_sh)
            Form_goahikar.SetParameterValue("nameb", name_b.Replace("بخش", ""))
            Form_goahikar.SetParameterValue("namedy", name_dy)
            Form_goahikar.SetParameterValue("nomayeshshomare", Ch1.Checked)
            Form_goahikar.SetParameterValue("nomayeshtarikh", Ch2.Checked)
            ' With nothing ticked, the count and amount come from the two text boxes with their
            ' thousands commas removed, so "12,500" becomes 12500.
            If chek = 0 Then
                Form_goahikar.SetParameterValue("tadad", Val(TextboxX_chekad6.Text.Replace(",", "")))
                Form_goahikar.SetParameterValue("mablag", Val(TextboxX_chekad4.Text.Replace(",", "")))
            Else
                Form_goahikar.SetParameterValue("tadad", tedad_tik)
                Form_goahikar.SetParameterValue("mablag", jam_mablag)
            End If


            ' Matches name_h in serch_hasab on the five account codes in columns 14 to 18 of grid
            ' row 0, with single quotes doubled, plus the year and location codes. The result is
            ' kept in dtab2.
            dtab2 = objDbfunctions.FunQry(" select name_h from serch_hasab where salmali=" & Trim(id_salmali) & " and code_g='" & Trim(DataGridView1.Rows(0).Cells(14).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(DataGridView1.Rows(0).Cells(15).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(DataGridView1.Rows(0).Cells(16).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(DataGridView1.Rows(0).Cells(17).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(DataGridView1.Rows(0).Cells(18).Value.ToString).Replace("'", "''") & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            If dtab2.Rows.Count > 0 Then
                Form_goahikar.SetParameterValue("namep", Trim(dtab2.Rows(0)("name_h").ToString))
            Else
                Form_goahikar.SetParameterValue("namep", "")
            End If
        Catch ex As Exception
            ' Any failure in this block, such as an empty grid, leaves namep blank, while the
            ' parameters set before the failure remain.
            Form_goahikar.SetParameterValue("namep", "")

        End Try
        Form_goahikar.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(set_data.code_a) & "' and {DaramadTax1.code_sh}='" & Trim(set_data.code_sh) & "' and {DaramadTax1.code_b}='" & Trim(set_data.code_b) & "' and {DaramadTax1.code_da}='" & Trim(set_data.code_da) & "' and {DaramadTax1.code_dy}='" & Trim(set_data.code_dy) & "'"

        Try
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = Form_goahikar
                Form_gozaresh.ShowDialog()
            Else
                Form_goahikar.PrintToPrinter(1, False, 1, 1000)

            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub TextboxX_chekad6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Commits grid edits, then sets TextBox1 to a space and clears it, so its text changes twice
    ''' and ends empty even when it was empty already. The empty-document dialog opens only when
    ''' bastab_hasab.test() returns False.
    ''' </summary>
    Private Sub ToolStripButton3_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        TextBox1.Text = " "
        TextBox1.Clear()

        If bastab_hasab.test() = False Then Form_darj_sanad_khaliSoratRiz.ShowDialog()

    End Sub

    ''' <summary>
    ''' Follows the same steps as the button above, but opens the document-numbering dialog when
    ''' bastab_hasab.test() returns False.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        TextBox1.Text = " "
        TextBox1.Clear()

        If bastab_hasab.test() = False Then Form_shomaregozari_asnadSoratRiz.ShowDialog()
    End Sub

End Class
