' Prints and edits one revenue sheet. Each sheet is identified by its number in TextBox1, the year
' id_salmali, and the five area-code fields code_a, code_sh, code_b, code_da and code_dy, which
' every query here filters on. The report handler fills a DataSetSoratRiz from four queries, binds
' it to a SorratMasraf report, sets the report's parameters, and then shows or prints it. Copy and
' Paste share state: Copy records copy_code_s and copy_salmali, and Paste reads them to append the
' copied sheet's DaramadTax2 rows to the current sheet. The remaining handlers move focus between
' controls and regroup amounts in text boxes with thousands separators.
Option Compare Text
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Binds the five area codes used by every parameterised report query. If maps a Nothing field
    ''' to an empty string, so each parameter always carries a value.
    ''' </summary>
    Private Shared Sub AddAreaParameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    Private Sub صورتجلسهمصرفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles صورتجلسهمصرفToolStripMenuItem.Click
        Dim ds_rp As DataSetSoratRiz
        Dim da_rp51 As SqlClient.SqlDataAdapter
        Dim da_rp52 As SqlClient.SqlDataAdapter
        Dim da_rp61 As SqlClient.SqlDataAdapter
        Dim da_rp7 As SqlClient.SqlDataAdapter

        Dim dt51 As New DataTable, dt52 As DataTable, dt61 As DataTable, dt7 As DataTable
        Dim NEchapShode As Boolean = True

        ' Looks for any samat row in this area whose NEShSo is '0'. If one exists, NEchapShode
        ' becomes False, and that value is later passed to the report's NEShSo parameter.
        dt51 = objDbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dt51.Rows.Count > 0 Then
            NEchapShode = False
        End If

        ' The report is created before the connection is opened, so each early exit below must
        ' dispose it.
        Dim report As New SorratMasraf
        Try
            ' Opens the shared connection only when it is closed. DataAdapter.Fill leaves an
            ' already open connection open, so all four fills reuse it.
            If Fensaro.set_data.con.State = ConnectionState.Closed Then
                Fensaro.set_data.con.Open()
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            report.Dispose()
            Exit Sub
        End Try
        ds_rp = New DataSetSoratRiz
        da_rp51 = New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        AddAreaParameters(da_rp51.SelectCommand)

        dt52 = New DataTable
        Try
            ' Each Fill targets a DataSetSoratRiz table by name. These names must match the tables
            ' the report reads after SetDataSource. The dataset has no DaramadTax1 or DaramadTax2,
            ' so those two are filled by name and added to it.
            da_rp51.Fill(ds_rp.Tables("dehyari"))
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            report.Dispose()
            Exit Sub
        End Try
        da_rp52 = New SqlClient.SqlDataAdapter(" select  * from  DaramadTax1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        ' Val then CStr normalises the sheet number. For example, "12abc" becomes "12", and empty
        ' text becomes "0".
        da_rp52.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da_rp52.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddAreaParameters(da_rp52.SelectCommand)

        dt61 = New DataTable

        Try
            da_rp52.Fill(ds_rp, "DaramadTax1")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            report.Dispose()
            Exit Sub
        End Try
        Try
            ' Commits any pending checkbox edit so that the scan below reads the grid's current
            ' values.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim queryds2 As String = " select  * from  DaramadTax2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        ' If at least one grid row has column 1 ticked, the query is narrowed to rows marked
        ' Entekhab='1'. With no ticks, every DaramadTax2 row of the sheet is loaded.
        For index = 0 To Me.DataGridView1.RowCount - 1
            If DataGridView1.Rows(index).Cells(1).Value = True Then
                queryds2 = " select  * from  DaramadTax2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        da_rp61 = New SqlClient.SqlDataAdapter(queryds2, Fensaro.set_data.con)
        da_rp61.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        da_rp61.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddAreaParameters(da_rp61.SelectCommand)

        dt7 = New DataTable
        Try
            da_rp61.Fill(ds_rp, "DaramadTax2")
        Catch ex As Exception
            MessageBox.Show(ex.Message)
            report.Dispose()
            Exit Sub
        End Try
        ' Accounts are filtered by year and area only, not by sheet number.
        da_rp7 = New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", Fensaro.set_data.con)
        da_rp7.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddAreaParameters(da_rp7.SelectCommand)

        dt7 = New DataTable

        Try
            ' The stored accounts do not meet the typed table's constraints, so Fill loads them
            ' and then raises ConstraintException; that one is not reported.
            da_rp7.Fill(ds_rp.Tables("code_hasab"))

        Catch ex As Exception

        End Try

        ' Binds the dataset only after all four tables are filled, because the report reads
        ' whatever the dataset holds at this point.
        report.SetDataSource(ds_rp)

        chap_samat = True
        seting(report)
        report.SetParameterValue("NEShSo", NEchapShode)
        ' Picks the area-name parameters by NoeMali. With 4, name_sh becomes name_shercat with the
        ' fixed word removed, and "name_sh" is empty. With 1, name_sh is cleared and the trimmed
        ' name_shercat goes to "name_sh". Any other value leaves name_sh unchanged and sends an
        ' empty "name_sh".
        If NoeMali = 4 Then
            name_sh = name_shercat.Replace("فرمانداری", "")
        End If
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
        ' Repeats the sheet filter inside the report. salmali and code_s are written as bare
        ' numbers and the area codes as quoted trimmed text. For example, sheet text "7" produces
        ' {DaramadTax1.code_s}=7.
        report.RecordSelectionFormula = "{DaramadTax1.salmali}=" & Trim(id_salmali) & " and {DaramadTax1.code_s}=" & Val(TextBox1.Text) & " and {DaramadTax1.code_a}='" & Trim(code_a) & "' and {DaramadTax1.code_sh}='" & Trim(code_sh) & "' and {DaramadTax1.code_b}='" & Trim(code_b) & "' and {DaramadTax1.code_da}='" & Trim(code_da) & "' and {DaramadTax1.code_dy}='" & Trim(code_dy) & "'"
        Try
            ' With noechap equal to 0 the report opens modally in the viewer. Otherwise one
            ' uncollated copy of pages 1 to 1000 goes to the printer.
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = report
                Form_gozaresh.ShowDialog()
            Else
                report.PrintToPrinter(1, False, 1, 1000)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' Runs after both viewing and printing, including when either one fails.
            report.Close()
            report.Dispose()
        End Try

    End Sub

    Private Sub CopyToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopyToolStripButton.Click
        ' Stops unless the user has the copy-and-paste permission checked by TestDastrasi.
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then
            Exit Sub
        End If
        Try
            ' Clearing the current cell takes the grid out of edit mode before the copy.
            Me.DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        ' Resets the copy state first, so a copy that exits early leaves copy_code_s at 0. Paste
        ' rejects any value below 1.
        copy_code_s = 0
        copy_r = -1
        If Me.DataGridView1.Rows.Count < 1 Or Trim(Me.TextBox1.Text) = "" Then
            Exit Sub
        End If

        Dim i As Integer = 0
        For i = 0 To Me.DataGridView1.Rows.Count - 1
        Next
        ' Only the sheet number and year are recorded. Paste re-reads the rows from the database,
        ' so the copy picks up any later edits to the source sheet.
        copy_code_s = Val(Me.TextBox1.Text)
        copy_salmali = id_salmali
    End Sub

    Private Sub PasteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PasteToolStripButton.Click
        ' A sheet with a positive t4 value or a nonzero t4 tag is treated as already registered. A
        ' message is shown and nothing is pasted.
        If Val(Me.t4.Text) > 0 Or Val(Me.t4.Tag) <> 0 Then

            Pmsgbox.ShowMessage(1, " برگه شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not set_data.TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then
            Exit Sub
        End If
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' Pasting needs a non-empty grid, a sheet number, a prior copy (copy_code_s of 1 or more),
        ' and copy_r not above 0. Copy sets copy_r to -1.
        If Me.DataGridView1.Rows.Count < 1 Or Trim(Me.TextBox1.Text) = "" Or copy_code_s < 1 Or copy_r > 0 Then
            Exit Sub
        End If
        Dim dt As DataTable = New DataTable
        ' Reads the source sheet's rows in r order, using the copied year but the current area
        ' codes.
        dt = objDbfunctions.FunQry("SELECT * FROM  DaramadTax2 where code_s='" & copy_code_s & "' and salmali='" & copy_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by r", ClsFunction.DataType.DataTable)
        ' k is the highest r already on the target sheet. Val turns any non-numeric result into 0.
        Dim k As Integer = CInt(Val(Trim(objDbfunctions.FunQry("SELECT max (r) FROM  DaramadTax2 where code_s='" & Val(Me.TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString())))
        ' Rows are inserted only when the source has rows and the target already has a row with r
        ' above 0. When k is 0, nothing is pasted.
        If dt.Rows.Count > 0 And k > 0 Then


            For i As Integer = 0 To dt.Rows.Count - 1
                Dim ins_command As New SqlClient.SqlCommand
                ' Each insert gets its connection from ClsFunction.setcon, separate from the
                ' report's connection.
                ins_command.Connection = ClsFunction.setcon()
                ins_command.CommandText = "insert into DaramadTax2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,code_h_m,name_h_m,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,tadad,NameKala,VahedKala,code_hp,code_gP,code_kP,code_mP,code_tP,code_t2P,date_s,gv,zv,mv1,mv2,mv3,takhfif,mab_khales,mab_arzesh,mab_pardakht)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@code_h_m,@name_h_m,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@tadad,@NameKala,@VahedKala,@code_hp,@code_gP,@code_kP,@code_mP,@code_tP,@code_t2P,@date_s,@gv,@zv,@mv1,@mv2,@mv3,@takhfif,@mab_khales,@mab_arzesh,@mab_pardakht)"
                ins_command.Parameters.AddWithValue("@salmali", id_salmali)
                ins_command.Parameters.AddWithValue("@code_s", Val(Me.TextBox1.Text))
                ' Numbers the pasted rows after the existing ones. For example, k = 5 with three
                ' source rows gives r values 6, 7 and 8.
                ins_command.Parameters.AddWithValue("@r", k + i + 1)
                ' Columns 3 to 12 are read by position and the rest by name. Changing
                ' DaramadTax2's column order would shift these positional values into the wrong
                ' fields.
                ins_command.Parameters.AddWithValue("@code_h", Trim(dt.Rows(i)(3).ToString))
                ins_command.Parameters.AddWithValue("@code_g", Val(dt.Rows(i)(4).ToString))
                ins_command.Parameters.AddWithValue("@code_k", Val(dt.Rows(i)(5).ToString))
                ins_command.Parameters.AddWithValue("@code_m", Val(dt.Rows(i)(6).ToString))
                ins_command.Parameters.AddWithValue("@code_t", Val(dt.Rows(i)(7).ToString))
                ins_command.Parameters.AddWithValue("@code_mh", Val(dt.Rows(i)(8).ToString))
                ins_command.Parameters.AddWithValue("@sharh_articl", Trim(dt.Rows(i)(9).ToString))
                ' Unlike the Val conversions, CDec raises an error for text that is not a number,
                ' such as the empty text of a null value.
                ins_command.Parameters.AddWithValue("@mab_bad", CDec(dt.Rows(i)(10).ToString()))
                ins_command.Parameters.AddWithValue("@code_h_m", Trim(dt.Rows(i)(11).ToString))
                ins_command.Parameters.AddWithValue("@name_h_m", Trim(dt.Rows(i)(12).ToString))
                ins_command.Parameters.AddWithValue("@code_a", code_a)
                ins_command.Parameters.AddWithValue("@code_sh", code_sh)
                ins_command.Parameters.AddWithValue("@code_b", code_b)
                ins_command.Parameters.AddWithValue("@code_da", code_da)
                ins_command.Parameters.AddWithValue("@code_dy", code_dy)
                ins_command.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i)("code_t2").ToString))
                ins_command.Parameters.AddWithValue("@code_goroh", Val(dt.Rows(i)("code_goroh").ToString))
                ins_command.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(i)("code_zirgoroh").ToString))
                ins_command.Parameters.AddWithValue("@tadad", Val(dt.Rows(i)("tadad").ToString))
                ins_command.Parameters.AddWithValue("@NameKala", Trim(dt.Rows(i)("NameKala").ToString))
                ins_command.Parameters.AddWithValue("@VahedKala", Trim(dt.Rows(i)("VahedKala").ToString))

                ins_command.Parameters.AddWithValue("@code_hp", Trim(dt.Rows(i)("code_hp").ToString))
                ins_command.Parameters.AddWithValue("@code_gP", Val(dt.Rows(i)("code_gP").ToString))
                ins_command.Parameters.AddWithValue("@code_kP", Val(dt.Rows(i)("code_kP").ToString))
                ins_command.Parameters.AddWithValue("@code_mP", Val(dt.Rows(i)("code_mP").ToString))
                ins_command.Parameters.AddWithValue("@code_tP", Val(dt.Rows(i)("code_tP").ToString))
                ins_command.Parameters.AddWithValue("@code_t2P", Val(dt.Rows(i)("code_t2P").ToString))
                ' The date comes from the target form, not from the copied row.
                ins_command.Parameters.AddWithValue("@date_s", Trim(Me.TextBox2.Text))
                ins_command.Parameters.AddWithValue("@gv", Val(dt.Rows(i)("gv").ToString))
                ins_command.Parameters.AddWithValue("@zv", Val(dt.Rows(i)("zv").ToString))
                ins_command.Parameters.AddWithValue("@mv1", Val(dt.Rows(i)("mv1").ToString))
                ins_command.Parameters.AddWithValue("@mv2", Val(dt.Rows(i)("mv2").ToString))
                ins_command.Parameters.AddWithValue("@mv3", Val(dt.Rows(i)("mv3").ToString))
                ins_command.Parameters.AddWithValue("@takhfif", Val(dt.Rows(i)("takhfif").ToString))
                ins_command.Parameters.AddWithValue("@mab_khales", Val(dt.Rows(i)("mab_khales").ToString))
                ins_command.Parameters.AddWithValue("@mab_arzesh", Val(dt.Rows(i)("mab_arzesh").ToString))
                ins_command.Parameters.AddWithValue("@mab_pardakht", Val(dt.Rows(i)("mab_pardakht").ToString))

                ins_command.ExecuteNonQuery()

            Next

            ' Reloads and then calls sabt1, once after all inserts.
            db_show()
            sabt1()
        End If
    End Sub


    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' F1 opens the selection form modally. Up moves back to TIdBank and Enter moves on to
        ' ComboBox19.
        If (e.KeyCode = Keys.F1) Then
            Form_entakhab_moshtari.ShowDialog()
        ElseIf (e.KeyCode = Keys.Up) Then
            Me.TIdBank.Focus()
        ElseIf (e.KeyCode = Keys.Enter) Then
            Me.ComboBox19.Focus()
        End If
    End Sub


    Private Sub ComboBox19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox19.KeyDown
        ' Only Enter and Down move on to ComboBox1. Every other key is marked handled.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ComboBox1.Focus()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Same rule as ComboBox19: Enter and Down move on to TextBox3, and any other key is marked
        ' handled.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.TextBox3.Focus()
        Else
            e.Handled = True
        End If
    End Sub

    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            ' Unticking zeroes cell 12 of the current row. Any error, such as having no current
            ' row, is ignored.
            If CheckBoxX1.Checked = False Then
                Me.DataGridView1.CurrentRow.Cells(12).Value = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextboxX_fensaro4_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro4.TextChanged
        ' Strips the commas, parses the text as Decimal and regroups it. For example, "1234567"
        ' becomes "1,234,567". Setting Text raises this event again, and the second pass yields
        ' the same text. The caret is then moved to the end.
        TextboxX_fensaro4.Text = Format(CDec(Replace(TextboxX_fensaro4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro4.SelectionStart = Len(TextboxX_fensaro4.Text)
    End Sub
    Private Sub TextboxX_fensaro3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro3.TextChanged
        TextboxX_fensaro3.Text = Format(CDec(Replace(TextboxX_fensaro3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro3.SelectionStart = Len(TextboxX_fensaro3.Text)
        ' After regrouping, any non-blank text disables CheckBoxX1, and blank text enables it
        ' again.
        If TextboxX_fensaro3.Text.Trim() <> "" Then
            CheckBoxX1.Enabled = False
        Else
            CheckBoxX1.Enabled = True
        End If
    End Sub
    Private Sub TextboxX_fensaro1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro1.TextChanged
        TextboxX_fensaro1.Text = Format(CDec(Replace(TextboxX_fensaro1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro1.SelectionStart = Len(TextboxX_fensaro1.Text)
    End Sub
    Private Sub TextboxX_fensaro2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro2.TextChanged
        TextboxX_fensaro2.Text = Format(CDec(Replace(TextboxX_fensaro2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro2.SelectionStart = Len(TextboxX_fensaro2.Text)
    End Sub
    Private Sub TextboxX_fensaro5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro5.TextChanged
        TextboxX_fensaro5.Text = Format(CDec(Replace(TextboxX_fensaro5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro5.SelectionStart = Len(TextboxX_fensaro5.Text)
    End Sub
    Private Sub TextboxX_fensaro6_TextChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro6.TextChanged
        TextboxX_fensaro6.Text = Format(CDec(Replace(TextboxX_fensaro6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro6.SelectionStart = Len(TextboxX_fensaro6.Text)
    End Sub

    Private Sub CheckBoxX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxX1.Click

    End Sub

    Private Sub CheckBoxX1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyUp
        ' Escape released on the checkbox calls sabt1.
        If e.KeyCode = Keys.Escape Then
            sabt1()
        End If
    End Sub

    Private Sub CheckBoxX1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxX1.MouseUp
        ' Any mouse button released on the checkbox calls sabt1.
        sabt1()
    End Sub


End Class
