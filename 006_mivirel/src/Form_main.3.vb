' Holds the main form's handlers for utility tasks: launching the calculator and the help program,
' clearing record-lock flags across many tables, backing up and restoring the database, deleting a
' fiscal year's data, clearing the stored background image, and opening the warehouse issue form.
' Nearly all database work runs on the shared Form_voroda.con, either through SqlCommand objects
' or objDbfunctions.FunQry. The user is identified either by Form_voroda's TextBox3 and TextBox2
' or by set_data.IdKarbar. The chosen fiscal year is read from TextBox5, and its presence is
' checked in ToolStripTextBox5 from character 11 onward. Backup and restore first check per-user
' permission columns in vorod, and restore moves the shared connection to master and back.
Imports FensaroSanad
Imports mivirel.mod_menu
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.CrystalReports.Engine.ReportDocument
Imports CrystalDecisions.ReportSource.ReportClass
Imports CrystalDecisions.Shared
Imports System.Resources

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms

Imports Fensaro
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Office.Interop
Imports System.Data.Odbc
Partial Public Class Form_main
    Inherits System.Windows.Forms.Form

    Private Sub ماشینحسابToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mashen_hasab.Click

        ' Shell starts the process without giving it focus and returns at once instead of waiting
        ' for it to exit; the process id it returns is discarded.
        Shell("calc.exe", AppWinStyle.NormalNoFocus, False)
    End Sub
    Private Sub ریستشبکهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ریستشبکهToolStripMenuItem.Click
        Try
            ' Removes this user's FrmFlag rows, matched by the numeric value of the login form's
            ' user-code box; Val gives 0 for non-numeric text.
            objDbfunctions.FunQry(" delete  from FrmFlag where  CodeKarbar =" & Val(Form_voroda.TextBox3.Text) & "  ", ClsFunction.DataType.DataTable)
            ' One command object is reused for every statement below, so each statement runs and
            ' commits on its own with no transaction. If one fails, the Catch shows the error
            ' message and the earlier updates stay applied.
            Dim cmdflag As New SqlClient.SqlCommand()
            ' ExecuteNonQuery needs this connection already open; if it is closed, the exception
            ' lands in the Catch.
            cmdflag.Connection = Form_voroda.con
            cmdflag.CommandText = " update sanad1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update factor_forosh1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update factor_kharid1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.Connection = Form_voroda.con
            cmdflag.CommandText = " update factor_b_kharid1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update factor_b_forosh1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update mojode_aval_dore set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update mojode_aval_dore_m set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update entegal_anbar set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update entegal_anbar_m set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update havala_masraf_dakhali1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update pardakht1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update daryaft1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update g_anbar set falag='0' "
            cmdflag.ExecuteNonQuery()
            ' falag_form has no falag column; instead its four chek_* columns are zeroed for every
            ' row.
            cmdflag.CommandText = " update falag_form set chek_aval_shercat=0,chek_aval_moshtary=0 ,chek_shercat=0,chek_moshtary=0 "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update g_anbar1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update havale_a1 set falag='0' "
            cmdflag.ExecuteNonQuery()

            cmdflag.CommandText = " update g_anbar_m1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update havale_a_m1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update mojode_aval_dore_amval set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update mojode_aval_dore_amval_vahedha set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update  entagal_amval1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update  DarkastAnbar1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update  Darkhastkharid1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            cmdflag.CommandText = " update  DarkastKar1 set falag='0' "
            cmdflag.ExecuteNonQuery()
            ' Deletes every FrmFlag row regardless of user, so after this line the table is empty
            ' for all users.
            objDbfunctions.FunQry(" delete from FrmFlag ", ClsFunction.DataType.DataTable)
            Pmsgbox.ShowMessage(1, "ریست قفل شبکه انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            cmdflag = Nothing
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub Form_main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' When ChekKarbar is False, the vorod update is skipped and only the login form is closed.
        If ChekKarbar = False Then
            Form_voroda.Close()
            Exit Sub
        End If
        Try
            Dim cmdf As New SqlClient.SqlCommand()
            ' Uses the form's own con rather than Form_voroda.con; if it is closed or the update
            ' fails, the empty Catch lets closing go on.
            cmdf.Connection = con
            ' Marks the login row sal='false', matching code and the Translate result of the
            ' trimmed typed password.
            ' Any error is swallowed so the login form is still closed.
            cmdf.CommandText = " update vorod set sal='false'where code=@code and ramze=@ramze"
            cmdf.Parameters.AddWithValue("@code", Trim(Form_voroda.TextBox3.Text))
            cmdf.Parameters.AddWithValue("@ramze", Form_tarif_karbar_a.Translate(Trim(Form_voroda.TextBox2.Text)))
            cmdf.CommandType = CommandType.Text
            cmdf.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Form_voroda.Close()
    End Sub

    Private Sub Form_main_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        ' Pins the five status boxes to one row 55 pixels above the form's outer bottom edge at
        ' fixed x offsets. For example, at a height of 600 each box sits at y = 545, whatever the
        ' width.
        ToolStripTextBox5.Location = New Point(0, Size.Height - 55)
        ToolStripTextBox4.Location = New Point(212, Size.Height - 55)
        ToolStripTextBox3.Location = New Point(537, Size.Height - 55)
        ToolStripTextBox2.Location = New Point(736, Size.Height - 55)
        ToolStripTextBox1.Location = New Point(840, Size.Height - 55)
    End Sub

    Private Sub ToolStripTextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.Enter, ToolStripTextBox2.Enter, ToolStripTextBox3.Enter, ToolStripTextBox5.Enter, ToolStripTextBox4.Enter
        ' Moving focus to TextBox1 whenever one of these boxes is entered stops the user from
        ' typing into them, so they act as display-only fields.
        ActiveControl = TextBox1
    End Sub


    Private Sub حذفعکسپسزمینهToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حذفعکسپسزمینهToolStripMenuItem.Click
        If Pmsgbox.ShowMessage(1, "آیا می خواهید عکس پس زمینه حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            ' Clears the picture on screen first; the stored copy in vorod.arm is overwritten
            ' below.
            PictureBox1.Image = Nothing
            Dim com As New SqlClient.SqlCommand
            com.Connection = Form_voroda.con
            ' Targets the vorod row of the logged-in user, matched by trimmed code and by the
            ' Translate result of the trimmed password, as in the closing handler.
            com.CommandText = " update vorod set arm=@arm where code=@code and ramze=@ramze"
            com.Parameters.AddWithValue("@code", Trim(Form_voroda.TextBox3.Text))
            com.Parameters.AddWithValue("@ramze", Fensaro.Form_tarif_karbar_a.Translate(Trim(Form_voroda.TextBox2.Text)))
            com.CommandType = CommandType.Text
            Dim ms As New MemoryStream()
            Try
                ' Because the image was set to Nothing above, this Save throws and the empty Catch
                ' swallows it, so the stream stays empty.
                PictureBox1.Image.Save(ms, PictureBox1.Image.RawFormat)
            Catch ex As Exception

            End Try

            ' With nothing written, the stream holds no data, so an empty byte array is bound to
            ' @arm and stored.
            Dim bt As Byte() = ms.GetBuffer()
            ms.Close()
            com.Parameters.AddWithValue("@arm", bt)
            com.ExecuteNonQuery()
            com = Nothing
        End If
    End Sub
    Private Sub bak()
        Dim dts As New DataTable
        ' Reads this user's backup-permission column from vorod; the rest of the method runs only
        ' when that value is True.
        dts = objDbfunctions.FunQry("SELECT tahia_poshtiban FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        If dts.Rows(0).Item(0) = False Then
            Exit Sub
        End If
        Try
            ' The dialog opens in the backup_data folder under the application directory held by
            ' Form_voroda.
            SaveFileDialog1.InitialDirectory = Form_voroda.directory & "\backup_data"
            With SaveFileDialog1
                .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "تهیه نسخه پشتیبان"
            End With
            Dim fn As String = data1
            ' Builds the suggested file name from data1 by keeping characters 1–4, 6–7 and 9–10
            ' and joining them with underscores. For a value shaped like YYYY/MM/DD, the
            ' separators at positions 5 and 8 are dropped. A dash, info.wHour, m and s follow,
            ' separated by backticks.
            SaveFileDialog1.FileName = Mid(fn, 1, 4) & "_" & Mid(fn, 6, 2) & "_" & Mid(fn, 9, 2) & "-" & info.wHour & "`" & m & "`" & s
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                ' Runs a T-SQL BACKUP DATABASE to the chosen path. Each single quote in the path
                ' is doubled so the path stays a valid string literal inside Disk='...'.
                objDbfunctions.FunQry("Backup Database " & Fensaro.set_data.DatabaseNameAnbar & " to Disk='" & Replace(SaveFileDialog1.FileName, "'", "''") & "'", ClsFunction.DataType.DataTable)
                Pmsgbox.ShowMessage(1, "تهیه نسخه  پشتیبان انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    Private Sub تهیهنسخهشتیبانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تهیهنسخهشتیبانToolStripMenuItem.Click
        Call bak()
    End Sub

    Private Sub بازیابینسخهپشتیبانToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles بازیابینسخهپشتیبانToolStripMenuItem.Click
        Dim dts As New DataTable
        ' Reads this user's restore-permission column from vorod; the restore runs only when that
        ' value is True.
        dts = objDbfunctions.FunQry("SELECT bazyabi_poshtiban FROM vorod where code ='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        If dts.Rows(0).Item(0) = False Then
            Exit Sub
        End If
        Try

            ' Opens the shared connection if it is closed; the empty Catch covers the case where
            ' it is already open.
            Form_voroda.con.Open()
        Catch ex As Exception
        End Try
        Try
            ' Switches the connection to master, because SQL Server will not restore a database
            ' while this session is using it.
            Form_voroda.con.ChangeDatabase("master")
            Form_voroda.con.Close()
            Form_voroda.con.Open()
            dlgFileOpenBackground.InitialDirectory = Form_voroda.directory & "\backup_data"
            With dlgFileOpenBackground
                .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "بازیابی نسخه پشتیبان"
            End With
            If dlgFileOpenBackground.ShowDialog() = DialogResult.OK Then
                If Pmsgbox.ShowMessage(1, "آیا بازیابی  نسخه پشتیبان انجام شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    ' bazyabi stays True only while the restore runs; it is reset on failure and
                    ' again at the end of the method.
                    bazyabi = True
                    Dim cmd As New SqlClient.SqlCommand()
                    cmd.Connection = Form_voroda.con
                    ' Runs as one batch. It sets the database to SINGLE_USER WITH ROLLBACK
                    ' IMMEDIATE, which drops other sessions and rolls back their open work.
                    ' RESTORE ... WITH REPLACE then overwrites the existing database from the
                    ' file, with quotes doubled as in the backup path. MULTI_USER reopens access,
                    ' and the session switches back into the restored database.
                    cmd.CommandText = "Use Master;" & "ALTER DATABASE  " & Fensaro.set_data.DatabaseNameAnbar & "  SET SINGLE_USER with ROLLBACK IMMEDIATE;" & "RESTORE DATABASE  " & Fensaro.set_data.DatabaseNameAnbar & "   FROM DISK= '" & Replace(dlgFileOpenBackground.FileName, "'", "''") & "' with REPLACE;" & "ALTER DATABASE  " & Fensaro.set_data.DatabaseNameAnbar & "  SET MULTI_USER   Use  " & Fensaro.set_data.DatabaseNameAnbar & " ;    "
                    cmd.ExecuteNonQuery()
                    Pmsgbox.ShowMessage(1, "بازیابی نسخه  پشتیبان انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Clears both fiscal-year fields, so the year checks in the other handlers ask
                    ' for a year again until one is chosen after SetDatabase.
                    ToolStripTextBox5.Text = ""
                    TextBox5.Text = ""
                    Call Form_voroda.SetDatabase()
                End If
            End If
        Catch ex As Exception
            bazyabi = False
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Try
            ' Returns the shared connection to the working database whether the restore succeeded,
            ' was cancelled or failed; any error here is ignored.
            Form_voroda.con.ChangeDatabase(Fensaro.set_data.DatabaseNameAnbar)
            Form_voroda.con.Close()
            Form_voroda.con.Open()
        Catch ex As Exception

        End Try

        ' Runs on every path past the permission check, including a cancelled dialog. It stores
        ' FlagKarbar + 1 in this user's vorod.Flag; for example, a FlagKarbar of 3 writes 4.
        objDbfunctions.FunQry(" update vorod set Flag=" & (FlagKarbar + 1).ToString & "    where code='" & Val(Fensaro.set_data.IdKarbar) & "' ", ClsFunction.DataType.DataTable)
        bazyabi = False

    End Sub

    Private Sub دفاترحسابداریToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Looks at the status text from character 11 onward, after the 10-character prefix that
        ' del_salmali writes. If nothing but spaces follows that prefix, no fiscal year is
        ' selected and the dialog is not opened.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Form_dafaterhesbdari_a.ShowDialog()
    End Sub
    Sub del_salmali()
        ' Two confirmations in a row are required before any row is deleted.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات سال مالی حاضر حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
            If Pmsgbox.ShowMessage(1, "با حذف اطلاعات سال مالی حاضر نمی توان  بازیابی کرد. موافقید؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                ' Each call deletes and commits one table's rows for the year in TextBox5, with no
                ' transaction around the sequence. An exception stops the run, leaving the earlier
                ' tables already emptied for that year.
                ExecSalmaliDelete(" delete from anbar where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from check_avaldore_moshtary_nazdebank where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from check_avaldore_moshtary_nazdesandog where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from check_avaldore_moshtary_vagozarshode where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_avaldore_sharkat where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_bargashty where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_bargashty_shercat where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_nazde_bank where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_nazde_sandog where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_vagozarshode_moshtary where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_vosolnashode_shercat where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_vosolshode_shercat where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from chek_vosoly_moshtary where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from daryaft1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from daryaft2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from entegal_anbar where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_b_forosh1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_b_forosh2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_b_kharid1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_b_kharid2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_forosh1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_forosh2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_kharid1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from factor_kharid2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from groh_kala where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from hasab_kol where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from hasab_moein where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from havala_masraf_dakhali1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from havala_masraf_dakhali2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from kala where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from mojode_aval_dore where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from pardakht1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from pardakht2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from pardakht3 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from pish_farz where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from sanad1 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from sanad2 where   salmali=@salmali", TextBox5.Text)
                ExecSalmaliDelete(" delete from vahed_kala where   salmali=@salmali", TextBox5.Text)
                ' sal_mali is matched on its own code column against the year, together with
                ' Classfrm.code_dy; this call is the only one that passes code_dy. It and the two
                ' calls after it pass the trimmed year.
                ExecSalmaliDelete(" delete from sal_mali where code_dy=@code_dy  and code=@salmali", Trim(TextBox5.Text), CStr(Classfrm.code_dy))
                ExecSalmaliDelete(" delete from bank where salmali=@salmali", Trim(TextBox5.Text))
                ExecSalmaliDelete(" delete from falag_form where salmali=@salmali", Trim(TextBox5.Text))
                ' Each assignment raises TextChanged, which copies the trimmed text to
                ' ToolStripStatusLabel5. The box ends holding only the prefix, so the year checks
                ' treat the year as unselected.
                ToolStripTextBox5.Text = ""
                ToolStripTextBox5.Text = "سال مالی :"
            End If
        End If
    End Sub

    Private Sub ExecSalmaliDelete(ByVal sql As String, ByVal salmali As String, Optional ByVal codeDy As String = Nothing)
        Using cmd As New SqlClient.SqlCommand(sql, Form_voroda.con)
            cmd.Parameters.AddWithValue("@salmali", salmali)
            If codeDy IsNot Nothing Then
                cmd.Parameters.AddWithValue("@code_dy", codeDy)
            End If
            ' Leaves the connection in the state it was found in. It opens here only if it was
            ' closed, and the Finally closes it again even when the statement throws, so a caller
            ' that keeps the connection open is not disturbed.
            Dim wasClosed As Boolean = (Form_voroda.con.State = ConnectionState.Closed)
            If wasClosed Then Form_voroda.con.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                If wasClosed Then Form_voroda.con.Close()
            End Try
        End Using
    End Sub

    Private Sub راهنماToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles راهنماToolStripMenuItem.Click
        Try
            ' Starts the help program from the help folder under the application directory; if it
            ' cannot be started, the exception is ignored and nothing is shown.
            Process.Start(Form_voroda.directory & "\help\Page266.exe")
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub ToolStripTextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox1.TextChanged
        ' Each of these TextChanged handlers mirrors its box's trimmed text into the matching
        ' status-bar label.
        ToolStripStatusLabel1.Text = Trim(ToolStripTextBox1.Text)
    End Sub

    Private Sub ToolStripTextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox2.TextChanged
        ToolStripStatusLabel2.Text = Trim(ToolStripTextBox2.Text)
    End Sub

    Private Sub ToolStripTextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox3.TextChanged
        ToolStripStatusLabel3.Text = Trim(ToolStripTextBox3.Text)
    End Sub
    Private Sub ToolStripTextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox5.TextChanged
        ToolStripStatusLabel5.Text = Trim(ToolStripTextBox5.Text)
    End Sub
    Private Sub ToolStripTextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBox4.TextChanged
        ToolStripStatusLabel4.Text = Trim(ToolStripTextBox4.Text)
    End Sub

    Private Sub حوالهانبارریالیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حوالهانبارریالیToolStripMenuItem.Click
        ' Uses the same fiscal-year check as the accounting-books handler: text after the
        ' 10-character prefix must not be blank.
        If RTrim(Mid(ToolStripTextBox5.Text, 11, Len(ToolStripTextBox5.Text))) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا سال مالی را انتخاب نمایید", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable
        ' Loads every warehouse code and name for the selected fiscal year. Fill opens and closes
        ' the connection itself if it is closed.
        Using cmdAnbar As New SqlClient.SqlCommand("SELECT code,name  FROM anbar where  salmali=@salmali", Form_voroda.con)
            cmdAnbar.Parameters.AddWithValue("@salmali", TextBox5.Text)
            Using daAnbar As New SqlClient.SqlDataAdapter(cmdAnbar)
                daAnbar.Fill(dt)
            End Using
        End Using
        ' With exactly one warehouse, its trimmed code and name are filled into the issue form,
        ' and that form opens directly.
        If dt.Rows.Count = 1 Then
            Form_Havale_Anbar_riyali.TextBox7.Text = Trim(dt.Rows(0).Item(0).ToString)
            Form_Havale_Anbar_riyali.TextBox10.Text = Trim(dt.Rows(0).Item(1).ToString)
            Form_Havale_Anbar_riyali.ShowDialog()
        Else
            ' With zero or several warehouses, the selection form opens instead; its form field is
            ' set to 2 before it is shown.
            Form_entakhab_anbar_a1.form = 2
            Form_entakhab_anbar_a1.ShowDialog()
        End If

    End Sub

End Class
