' Builds a report from several tables for the current area codes and shows or prints it, copies
' the line rows of one sheet (SoratAglam2) into the sheet on screen, keeps the number boxes
' formatted with thousands separators, and moves focus on key presses. Copy and paste share state:
' Copy stores the sheet number and year in copy_code_s and copy_salmali, and Paste reads them
' back, so Copy must run before Paste. Every query is scoped by the form-level area codes code_a,
' code_sh, code_b, code_da and code_dy. The report method fills one typed DataSet and then hands
' it to the report.
Option Compare Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math
Imports Janus.Windows.GridEX
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports mivirel
Partial Public Class Form_sorataglam2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sheet number taken by Copy. Until a Copy succeeds it stays 0, and Paste refuses any value
    ''' below 1.
    ''' </summary>
    Private copy_code_s As Integer
    ''' <summary>
    ''' Copy sets this to -1. Paste exits when it is above zero.
    ''' </summary>
    Private copy_r As String

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    ''' <summary>
    ''' Declared WithEvents so the TextChanged and Enter handlers below can attach to this box, as
    ''' they do to the other numbered boxes.
    ''' </summary>
    Friend WithEvents TextboxX_fensaro5 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro1 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Adds the five area codes as string parameters. Appending "" turns a Nothing code into an
    ''' empty string, so each parameter always holds a string value.
    ''' </summary>
    Private Sub AddAreaParameters(cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_a", code_a & "")
        cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
        cmd.Parameters.AddWithValue("@code_b", code_b & "")
        cmd.Parameters.AddWithValue("@code_da", code_da & "")
        cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
    End Sub

    ''' <summary>
    ''' Loads four tables into one typed DataSet (dehyari, SoratAglam1, SoratAglam2 and code_hasab),
    ''' each filtered by the area codes. It then sets the report parameters and a selection formula,
    ''' and either shows the report in Form_gozaresh or prints it. Any failed open or fill shows the
    ''' error and stops before the report is built.
    ''' </summary>
    Private Sub صورتجلسهمصرفToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles صورتجلسهمصرفToolStripMenuItem.Click

        Dim dtm As New DataTable()
        Dim nemayesh_salamij As Boolean = True
        ' If any samat row for this area has NEShSo='0', nemayesh_salamij becomes False. That
        ' value is passed to the report as the NEShSo parameter.
        dtm = objDbfunctions.FunQry("select NEShSo  from samat where NEShSo='0' and  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If dtm.Rows.Count > 0 Then nemayesh_salamij = False
        Dim rpt_sorat_riz As New SorratMasraf
        Try
            ' An open error, or a Fill error below, is shown to the user and the report is not
            ' built.
            If con.State = ConnectionState.Closed Then con.Open()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Dim dth5 As New DataSetSoratRiz
        ' A row may break the typed set's limits (a new sheet leaves chek empty, an account's code_h
        ' may be longer); it loads as it did, and only a failed query stops the report.
        dth5.EnforceConstraints = False
        Dim dt4 As New SqlClient.SqlDataAdapter("select  * from  dehyari  where   code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        AddAreaParameters(dt4.SelectCommand)
        Dim dak_masraf As New DataTable()
        Try
            dt4.Fill(dth5.Tables("dehyari"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try
        Dim dt As New SqlClient.SqlDataAdapter(" select  * from  SoratAglam1  where     code_s=@code_s  and   salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        dt.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        dt.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddAreaParameters(dt.SelectCommand)
        Dim dah1 As New DataTable()
        Try
            dt.Fill(dth5.Tables("SoratAglam1"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try
        Try
            ' Commits a pending checkbox edit first, so the scan below sees what the user just
            ' ticked. A failure to commit is ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Dim sql1 As String = " select  * from  SoratAglam2  where   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

        ' If any grid row has column 1 ticked, the query is swapped for one that loads only rows
        ' with Entekhab='1'. The loop stops at the first ticked row. With no ticked row, every row
        ' of the sheet is loaded.
        For i As Integer = 0 To DataGridView1.RowCount - 1
            If DataGridView1.Rows(i).Cells(1).Value = True Then
                sql1 = " select  * from  SoratAglam2  where Entekhab='1' and   code_s=@code_s  and  salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                Exit For
            End If
        Next
        Dim dt1 As New SqlClient.SqlDataAdapter(sql1, con)
        dt1.SelectCommand.Parameters.AddWithValue("@code_s", CStr(Val(TextBox1.Text)))
        dt1.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddAreaParameters(dt1.SelectCommand)
        Dim dt2 As New DataTable()
        Try
            dt1.Fill(dth5.Tables("SoratAglam2"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

        Dim dth3 As New SqlClient.SqlDataAdapter(" select  * from  code_hasab  where     salmali=@salmali  and  code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ", con)
        dth3.SelectCommand.Parameters.AddWithValue("@salmali", CStr(id_salmali))
        AddAreaParameters(dth3.SelectCommand)
        Dim dtkol_ras As New DataTable()
        Try
            dth3.Fill(dth5.Tables("code_hasab"))
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

        ' The report reads the DataSet filled above. All four fills must have succeeded to reach
        ' this line.
        rpt_sorat_riz.SetDataSource(dth5)
        chap_samat = True
        seting(rpt_sorat_riz)
        rpt_sorat_riz.SetParameterValue("NEShSo", nemayesh_salamij)
        ' For NoeMali 4, name_sh becomes name_shercat with a fixed word removed. For NoeMali 1,
        ' name_sh is cleared and the trimmed name_shercat goes to the name_sh parameter instead.
        ' For any other NoeMali, that parameter is empty and name_sh keeps whatever it already
        ' held.
        If NoeMali = 4 Then name_sh = name_shercat.Replace("فرمانداری", "")
        If NoeMali = 1 Then
            name_sh = ""
            rpt_sorat_riz.SetParameterValue("name_sh", Trim(name_shercat))

        Else
            rpt_sorat_riz.SetParameterValue("name_sh", "")

        End If

        rpt_sorat_riz.SetParameterValue("namesh", name_sh)
        rpt_sorat_riz.SetParameterValue("nameb", name_b.Replace("بخش", ""))
        rpt_sorat_riz.SetParameterValue("namedy", name_dy)
        rpt_sorat_riz.SetParameterValue("nomayeshshomare", Ch1.Checked)
        rpt_sorat_riz.SetParameterValue("nomayeshtarikh", Ch2.Checked)
        ' Limits the report to the current sheet. salmali and code_s are written unquoted, as
        ' numbers, and the area codes are quoted strings. For example, id_salmali 3 and TextBox1
        ' "7" give "{SoratAglam1.salmali}=3 and {SoratAglam1.code_s}=7 and
        ' {SoratAglam1.code_a}='…'".
        rpt_sorat_riz.RecordSelectionFormula = "{SoratAglam1.salmali}=" & Trim(id_salmali) & " and {SoratAglam1.code_s}=" & Val(TextBox1.Text) & " and {SoratAglam1.code_a}='" & Trim(code_a) & "' and {SoratAglam1.code_sh}='" & Trim(code_sh) & "' and {SoratAglam1.code_b}='" & Trim(code_b) & "' and {SoratAglam1.code_da}='" & Trim(code_da) & "' and {SoratAglam1.code_dy}='" & Trim(code_dy) & "'"
        Try

            ' When noechap is 0 the report opens in a modal viewer. Otherwise one uncollated copy
            ' of pages 1 to 1000 is sent to the printer.
            If noechap = 0 Then
                Form_gozaresh.CrystalReportViewer1.ReportSource = rpt_sorat_riz
                Form_gozaresh.ShowDialog()
            Else
                rpt_sorat_riz.PrintToPrinter(1, False, 1, 1000)
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            ' Runs whether showing or printing succeeded or failed, so the report object is
            ' released in every case.
            rpt_sorat_riz.Close()
            rpt_sorat_riz.Dispose()
        End Try
    End Sub
    ''' <summary>
    ''' Records which sheet Paste should take rows from. It needs the same access check as Paste, a
    ''' non-empty grid and a sheet number in TextBox1.
    ''' </summary>
    Private Sub CopyToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles CopyToolStripButton.Click
        If Not TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then Exit Sub
        Try
            ' Setting CurrentCell to Nothing ends any edit in progress. An exception from that is
            ' ignored.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        ' Clears the old copy first. If the check below exits, copy_code_s stays 0 and Paste does
        ' nothing.
        copy_code_s = Nothing
        copy_r = -1
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Then Exit Sub
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
        Next

        ' Val takes the leading number of the text, so "12" gives 12 and a non-numeric text gives
        ' 0. A 0 here also blocks Paste.
        copy_code_s = Val(TextBox1.Text)
        copy_salmali = id_salmali


    End Sub

    ''' <summary>
    ''' Appends the copied sheet's SoratAglam2 rows to the sheet on screen. Rows keep their order by
    ''' r and are renumbered after the current sheet's last row. The area codes come from the form,
    ''' and date_s comes from TextBox2.
    ''' </summary>
    Private Sub PasteToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles PasteToolStripButton.Click
        If Not TestDastrasi("ثبت اسناد", "سند حسابداری", "کپی و جایگذاری") Then Exit Sub
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        ' Paste needs rows in the grid, a sheet number on screen, a Copy that stored a sheet
        ' number of 1 or more, and copy_r not above zero.
        If DataGridView1.Rows.Count < 1 Or Trim(TextBox1.Text) = "" Or copy_code_s < 1 Or copy_r > 0 Then Exit Sub
        Dim dt As New DataTable()

        ' Source rows are matched by the copied sheet and year but by the current area codes. They
        ' are ordered by r so the new numbering keeps their sequence.
        dt = objDbfunctions.FunQry("SELECT * FROM  SoratAglam2 where code_s='" & copy_code_s & "' and salmali='" & copy_salmali & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by r", ClsFunction.DataType.DataTable)
        ' The highest r already on the target sheet. New rows continue from it.
        Dim max_r As Int32 = Val(Trim(objDbfunctions.FunQry("SELECT max (r) FROM  SoratAglam2 where code_s='" & Val(TextBox1.Text) & "' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int64).ToString))
        ' Nothing is pasted unless there are source rows and the target already has a positive r.
        ' An empty target sheet therefore receives nothing.
        If dt.Rows.Count > 0 And max_r > 0 Then
            For i As Int32 = 0 To dt.Rows.Count - 1
                Dim con1 As New SqlClient.SqlCommand
                ' Each insert gets its own command with the connection returned by
                ' ClsFunction.setcon().
                con1.Connection = ClsFunction.setcon()
                con1.CommandText = "insert into SoratAglam2(salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_mh,sharh_articl,mab_bad,code_h_m,name_h_m,code_a,code_sh,code_b,code_da,code_dy,code_t2,code_goroh,code_zirgoroh,tadad,NameKala,VahedKala,code_hp,code_gP,code_kP,code_mP,code_tP,code_t2P,date_s,gv,zv,mv1,mv2,mv3)values(@salmali,@code_s,@r,@code_h,@code_g,@code_k,@code_m,@code_t,@code_mh,@sharh_articl,@mab_bad,@code_h_m,@name_h_m,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_t2,@code_goroh,@code_zirgoroh,@tadad,@NameKala,@VahedKala,@code_hp,@code_gP,@code_kP,@code_mP,@code_tP,@code_t2P,@date_s,@gv,@zv,@mv1,@mv2,@mv3)"
                con1.Parameters.AddWithValue("@salmali", id_salmali)
                con1.Parameters.AddWithValue("@code_s", Val(TextBox1.Text))
                ' For example, with max_r 5 and three source rows, the new rows get r values 6, 7
                ' and 8.
                con1.Parameters.AddWithValue("@r", max_r + i + 1)
                ' Columns 3 to 12 are read by position, so this relies on the column order of
                ' SoratAglam2. The later columns are read by name.
                con1.Parameters.AddWithValue("@code_h", Trim(dt.Rows(i).Item(3).ToString))
                ' Val turns an empty or null value into 0, so numeric codes never go in as null.
                con1.Parameters.AddWithValue("@code_g", (Val(dt.Rows(i).Item(4).ToString)))
                con1.Parameters.AddWithValue("@code_k", Val(dt.Rows(i).Item(5).ToString))
                con1.Parameters.AddWithValue("@code_m", (Val(dt.Rows(i).Item(6).ToString)))
                con1.Parameters.AddWithValue("@code_t", Val(dt.Rows(i).Item(7).ToString))
                con1.Parameters.AddWithValue("@code_mh", Val(dt.Rows(i).Item(8).ToString))
                con1.Parameters.AddWithValue("@sharh_articl", Trim(dt.Rows(i).Item(9).ToString))
                ' An empty or null mab_bad is pasted as 0.
                con1.Parameters.AddWithValue("@mab_bad", If(Trim(dt.Rows(i).Item(10).ToString) = "", 0D, CDec(dt.Rows(i).Item(10).ToString)))
                con1.Parameters.AddWithValue("@code_h_m", Trim(dt.Rows(i).Item(11).ToString))
                con1.Parameters.AddWithValue("@name_h_m", Trim(dt.Rows(i).Item(12).ToString))
                con1.Parameters.AddWithValue("@code_a", code_a)
                con1.Parameters.AddWithValue("@code_sh", code_sh)
                con1.Parameters.AddWithValue("@code_b", code_b)
                con1.Parameters.AddWithValue("@code_da", code_da)
                con1.Parameters.AddWithValue("@code_dy", code_dy)

                con1.Parameters.AddWithValue("@code_t2", Val(dt.Rows(i).Item("code_t2").ToString))
                con1.Parameters.AddWithValue("@code_goroh", (Val(dt.Rows(i).Item("code_goroh").ToString)))
                con1.Parameters.AddWithValue("@code_zirgoroh", Val(dt.Rows(i).Item("code_zirgoroh").ToString))
                con1.Parameters.AddWithValue("@tadad", Val(dt.Rows(i).Item("tadad").ToString))
                con1.Parameters.AddWithValue("@NameKala", (Trim(dt.Rows(i).Item("NameKala").ToString)))
                con1.Parameters.AddWithValue("@VahedKala", Trim(dt.Rows(i).Item("VahedKala").ToString))
                con1.Parameters.AddWithValue("@code_hp", Trim(dt.Rows(i).Item("code_hp").ToString))
                con1.Parameters.AddWithValue("@code_gP", (Val(dt.Rows(i).Item("code_gP").ToString)))
                con1.Parameters.AddWithValue("@code_kP", Val(dt.Rows(i).Item("code_kP").ToString))
                con1.Parameters.AddWithValue("@code_mP", (Val(dt.Rows(i).Item("code_mP").ToString)))
                con1.Parameters.AddWithValue("@code_tP", Val(dt.Rows(i).Item("code_tP").ToString))
                con1.Parameters.AddWithValue("@code_t2P", Val(dt.Rows(i).Item("code_t2P").ToString))
                con1.Parameters.AddWithValue("@date_s", Trim(TextBox2.Text))
                con1.Parameters.AddWithValue("@gv", Val(dt.Rows(i).Item("gv").ToString))
                con1.Parameters.AddWithValue("@zv", Val(dt.Rows(i).Item("zv").ToString))
                con1.Parameters.AddWithValue("@mv1", Val(dt.Rows(i).Item("mv1").ToString))
                con1.Parameters.AddWithValue("@mv2", Val(dt.Rows(i).Item("mv2").ToString))

                con1.Parameters.AddWithValue("@mv3", Val(dt.Rows(i).Item("mv3").ToString))

                con1.ExecuteNonQuery()
            Next
            ' After all inserts, db_show and then sabt1 are called, in that order.
            db_show()
            sabt1()
        End If

    End Sub

    ''' <summary>
    ''' F1 opens Form_entakhab_moshtari as a dialog. Up moves focus to TIdBank, and Enter moves it
    ''' to ComboBox19.
    ''' </summary>
    Private Sub TextBoxX4_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.F1 Then Form_entakhab_moshtari.ShowDialog()
        If e.KeyCode = Keys.Up Then TIdBank.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox19.Focus()
    End Sub

    Private Sub ComboBox19_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox19.KeyDown
        ' Enter or Down moves focus to ComboBox1. Every other key is marked handled.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then ComboBox1.Focus() Else e.Handled = True
    End Sub

    Private Sub ComboBox1_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter or Down moves focus to TextBox3. Every other key is marked handled.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox3.Focus() Else e.Handled = True
    End Sub

    Private Sub CheckBoxX1_CheckedChanged(sender As Object, e As System.EventArgs) Handles CheckBoxX1.CheckedChanged
        Try
            ' Unticking the box zeroes column 12 of the current row. If there is no current row,
            ' the exception is swallowed.
            If CheckBoxX1.Checked = False Then DataGridView1.CurrentRow.Cells(12).Value = 0
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TextboxX_fensaro4_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro4.TextChanged

        ' Strips the commas and reformats with thousands separators, for example "1234567" becomes
        ' "1,234,567". The "#" placeholders drop a zero value to an empty string and round away
        ' the fraction, so 1234.6 shows as 1,235. Reformatting the same text gives the same
        ' string, so the TextChanged raised by this assignment settles.
        TextboxX_fensaro4.Text = Microsoft.VisualBasic.Format(CDec(Microsoft.VisualBasic.Replace(TextboxX_fensaro4.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Moves the caret to the end, because assigning Text moves it to the start.
        TextboxX_fensaro4.SelectionStart = Len(TextboxX_fensaro4.Text)
    End Sub

    Private Sub TextboxX_fensaro3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro3.TextChanged

        TextboxX_fensaro3.Text = Microsoft.VisualBasic.Format(CDec(Microsoft.VisualBasic.Replace(TextboxX_fensaro3.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro3.SelectionStart = Len(TextboxX_fensaro3.Text)
        ' A non-empty value, after formatting, disables CheckBoxX1. A zero formats to "" and
        ' enables it again.
        If TextboxX_fensaro3.Text.Trim <> "" Then
            CheckBoxX1.Enabled = False
        Else
            CheckBoxX1.Enabled = True
        End If
    End Sub

    Private Sub TextboxX_fensaro1_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro1.TextChanged


        ' Same comma reformatting as the other numbered boxes, with the caret moved back to the
        ' end.
        TextboxX_fensaro1.Text = Microsoft.VisualBasic.Format(CDec(Microsoft.VisualBasic.Replace(TextboxX_fensaro1.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro1.SelectionStart = Len(TextboxX_fensaro1.Text)


    End Sub

    Private Sub TextboxX_fensaro2_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro2.TextChanged

        TextboxX_fensaro2.Text = Microsoft.VisualBasic.Format(CDec(Microsoft.VisualBasic.Replace(TextboxX_fensaro2.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro2.SelectionStart = Len(TextboxX_fensaro2.Text)
    End Sub

    Private Sub TextboxX_fensaro5_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro5.TextChanged

        TextboxX_fensaro5.Text = Microsoft.VisualBasic.Format(CDec(Microsoft.VisualBasic.Replace(TextboxX_fensaro5.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro5.SelectionStart = Len(TextboxX_fensaro5.Text)
    End Sub

    Private Sub TextboxX_fensaro6_TextChanged_1(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro6.TextChanged
        TextboxX_fensaro6.Text = Microsoft.VisualBasic.Format(CDec(Microsoft.VisualBasic.Replace(TextboxX_fensaro6.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextboxX_fensaro6.SelectionStart = Len(TextboxX_fensaro6.Text)
    End Sub

    Private Sub CheckBoxX1_Click(sender As Object, e As System.EventArgs) Handles CheckBoxX1.Click

    End Sub

    Private Sub CheckBoxX1_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyUp
        ' Escape released on the checkbox runs sabt1, just as a mouse release does below.
        If e.KeyCode = Keys.Escape Then sabt1()

    End Sub

    Private Sub CheckBoxX1_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles CheckBoxX1.MouseUp
        ' Any mouse release on the checkbox runs sabt1, whatever its state.
        sabt1()
    End Sub

    ''' <summary>
    ''' Entering any of the six numbered boxes passes focus straight to BindingNavigator1. The boxes
    ''' therefore cannot be typed into and only get their text from code.
    ''' </summary>
    Private Sub TextboxX_fensaro6_Enter(sender As System.Object, e As System.EventArgs) Handles TextboxX_fensaro1.Enter, TextboxX_fensaro2.Enter, TextboxX_fensaro3.Enter, TextboxX_fensaro5.Enter, TextboxX_fensaro6.Enter, TextboxX_fensaro4.Enter
        Me.ActiveControl = BindingNavigator1


    End Sub

    Private Sub DataGridView1_Invalidated(sender As System.Object, e As System.Windows.Forms.InvalidateEventArgs) Handles DataGridView1.Invalidated


    End Sub

End Class
