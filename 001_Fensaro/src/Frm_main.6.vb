' Backs up the selected company's databases and launches the companion modules (accounting,
' payroll and secretariat) from the main form. bak builds a default backup file name and lets the
' user pick a path. A splash dialog then runs while Bakup writes the company database and its
' Image database to that path. bak next writes the system database, the optional Anbar database
' and the DataKh database, and records success or failure in shercat. Each launcher checks for its
' executable in Frm_vorod.buffer, its module flag and the selected id_shercat, then copies the
' session into the module's shared set_data and set_narmafzar before showing it. Option Compare
' Text makes string comparisons here, such as the sting1 test in SetDabirkane, case-insensitive.
Option Compare Text

Imports System.Data.SqlClient
Imports System.IO
Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads SaveFileDialog1.FileName, so it must run after bak has set the dialog's file name and
    ''' confirmed that the company row exists; d.Rows(0) is read without a row check.
    ''' </summary>
    Public Sub Bakup()
        Dim d As New DataTable
        d = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        Dim ver As String = con.ServerVersion
        Dim i2() As String = ver.Split(".")
        Dim ServerVer As Integer = Integer.Parse(i2(0))
        ' Single quotes in the path are doubled so the path stays one T-SQL string literal.
        objDbfunctions.FunQry("Backup Database " & Trim(d.Rows(0)(0).ToString) & " to Disk='" & SaveFileDialog1.FileName.Replace("'", "''") & "'", ClsFunction.DataType.DataTable)
        ' Derives a second target by inserting "Image" after the company database name in the
        ' path. For database X, a file named FullBakup_X_... becomes FullBakup_XImage_..., and the
        ' database XImage is written there.
        objDbfunctions.FunQry("Backup Database " & Trim(d.Rows(0)(0).ToString) & "Image to Disk='" & SaveFileDialog1.FileName.Replace(Trim(d.Rows(0)(0).ToString), Trim(d.Rows(0)(0).ToString) & "Image").Replace("'", "''") & "'", ClsFunction.DataType.DataTable)
    End Sub
    ''' <summary>
    ''' Prepares and runs a full backup for the company selected by id_shercat; the outer Try sets
    ''' shercat.Bakup to 0 on any failure, and a successful run sets it to 1.
    ''' </summary>
    Private Sub bak()
        If id_shercat = 0 Then
            ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim d As New DataTable
        ' database_name is the company database, and DataKh (column 1) names a further database
        ' that is backed up later under the same file-name pattern.
        d = objDbfunctions.FunQry_Sys(" select database_name,DataKh from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        If d.Rows.Count < 1 Then
            ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            SaveFileDialog1.InitialDirectory = Frm_vorod.buffer & "\backup_data"
            With SaveFileDialog1
                .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                .FilterIndex = 1
                .Title = "تهیه نسخه پشتیبان"
            End With
            ' dRemoteDate is converted to the Shamsi calendar so the file name carries that
            ' calendar's year, month and day.
            Dim dateShamsi = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            Dim versionName As String = con.ServerVersion
            Dim i2() As String = versionName.Split(".")
            Dim ServerVer As Integer = Integer.Parse(i2(0))
            ' Maps the major number, taken from the text before the first dot of ServerVersion, to
            ' a readable label, so a backup file shows which server release produced it.
            Select Case ServerVer
                Case 8
                    versionName = "SQLServer2000"
                Case 9
                    versionName = "SQLServer2005"
                Case 10
                    versionName = "SQLServer2008R2"
                Case 11
                    versionName = "SQLServer2012"
                Case 12
                    versionName = "SQLServer2014"
                Case 13
                    versionName = "SQLServer2016"
                Case 14
                    versionName = "SQLServer2017"
                Case 15
                    versionName = "SQLServer2019"
                Case 16
                    versionName = "SQLServer2022"
                ' For an unlisted major version, versionName keeps the full version string, so the name
                ' ends with, for example, "_17.00.1000".
                Case Else
                    ServerVer = ServerVer
            End Select
            ' Mid positions 1–4, 6–7 and 9–10 expect the date as four digits, a separator, two
            ' digits, a separator and two digits. For database X on a major version 15 server,
            ' this gives FullBakup_X_yyyy_mm_dd-H`m`s_SQLServer2019, using info.Hour, m and s.
            Dim fileName = "FullBakup_" & Trim(d.Rows(0)(0).ToString) & "_" & Mid(dateShamsi, 1, 4) & "_" & Mid(dateShamsi, 6, 2) & "_" & Mid(dateShamsi, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & "_" & versionName
            ' The system database backup always goes under backup_data\Sys in Frm_vorod.buffer,
            ' whatever folder the user picks.
            Dim sysBackupPath = Frm_vorod.buffer & "\backup_data\Sys\ّFullBakup_" & Frm_vorod.NameFensaroSys & "_" & Mid(dateShamsi, 1, 4) & "_" & Mid(dateShamsi, 6, 2) & "_" & Mid(dateShamsi, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & ".bak"
            SaveFileDialog1.FileName = fileName
            If SaveFileDialog1.ShowDialog() = DialogResult.OK Then
                Try
                    ' Deletes any existing file at the chosen path first; if there is no file, the
                    ' error is ignored.
                    Kill(SaveFileDialog1.FileName)
                Catch ex As Exception
                End Try
                ' NOE = 1 makes the splash run its backup work, and ShowDialog blocks until that
                ' work ends.
                Dim SplashScreen11 = New SplashScreen111
                SplashScreen11.NOE = 1
                SplashScreen11.ShowDialog()
                ' The splash (Bakup) has written the company database to the chosen file; the
                ' Fensaro_Sys backup goes to the prepared path sysBackupPath. The company database name in the
                ' chosen file name only serves as the marker replaced for the other backups.
                objDbfunctions.FunQry_Sys("Backup Database Fensaro_Sys to Disk='" & sysBackupPath.Replace("'", "''") & "'", ClsFunction.DataType.DataTable)
                ' The Anbar database is backed up only when SystemAV is set; its file is the
                ' chosen path with the company database name swapped for DatabaseNameAnbar.
                If SystemAV = True Then
                    Dim cmd As New SqlCommand
                    cmd.CommandTimeout = 1000000000
                    cmd = New SqlCommand(" Backup Database " & DatabaseNameAnbar & " to Disk='" & SaveFileDialog1.FileName.ToString.Replace(Trim(d.Rows(0)(0).ToString), DatabaseNameAnbar).Replace("'", "''") & "' ", con)
                    objDbfunctions.FunQry(cmd.CommandText, ClsFunction.DataType.DataTable)
                End If
                ' Errors from the DataKh backup are swallowed, so a missing or empty DataKh name
                ' does not stop the success flag from being set.
                Try
                    Dim cmd1 As New SqlCommand
                    cmd1.CommandTimeout = 1000000000
                    cmd1 = New SqlCommand(" Backup Database " & Trim(d.Rows(0)(1).ToString) & " to Disk='" & SaveFileDialog1.FileName.ToString.Replace(Trim(d.Rows(0)(0).ToString), Trim(d.Rows(0)(1).ToString)).Replace("'", "''") & "' ", con)
                    objDbfunctions.FunQry(cmd1.CommandText, ClsFunction.DataType.DataTable)
                Catch ex As Exception

                End Try

                ' Runs only when every earlier step except the DataKh backup succeeded; any other
                ' exception jumps to the handler that writes 0.
                objDbfunctions.FunQry_Sys(" update    shercat  set Bakup='1'  where  id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
                ShowMessage(1, "تهیه نسخه  پشتیبان انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        Catch ex As Exception
            ' Any exception from the dialog setup or the backups lands here, so the flag reflects
            ' the last attempt.
            objDbfunctions.FunQry_Sys(" update    shercat  set Bakup='0'  where  id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try
    End Sub
    Private Sub ToolStripMenuItem9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        bak()

    End Sub

    ''' <summary>
    ''' Frm_Restore is not disposed after closing, so its default instance is reused the next time
    ''' it opens.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click
        Frm_Restore.ShowDialog()
    End Sub

    ''' <summary>
    ''' Disposing the default instance after the dialog closes makes the next access build a fresh
    ''' form.
    ''' </summary>
    Private Sub ToolStripMenuItem4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem4.Click
        Frm_takheir_ramze_karbar.ShowDialog()
        Frm_takheir_ramze_karbar.Dispose()
    End Sub

    ''' <summary>
    ''' Opens the accounting module through VorodMali, but only when calriro.exe is present and
    ''' NoeMali is 3.
    ''' </summary>
    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHesabDeh.Click

        Try
            ' Choosing index 3 in the settings combo forces NoeMali to 3 even if it held another
            ' value.
            If Frm_tanzimatFensaro1.ComboBox1.SelectedIndex = 3 Then
                NoeMali = 3
            End If
            If Not File.Exists(Frm_vorod.buffer & "\calriro.exe") Then
                Exit Sub

            End If
            If NoeMali <> 3 Then
                Exit Sub
            End If
            If NoeMali = 3 Then
                ' In mode 3, stored dates and text fields are cleared, and calriro's NoeDeh and
                ' NoeBarname are reset before entry.
                Frm_tanzimatFensaro1.saveTDG("")
                Frm_tanzimatFensaro1.saveTِDP("")
                Frm_tanzimatFensaro1.TextboxX_fensaroAll1.Clear()
                Frm_tanzimatFensaro1.TextboxX_fensaroAll2.Clear()
                AllowUpgradesDate = ""
                DatePoshtibani = ""
                calriro.set_data.NoeDeh = Nothing
                calriro.set_data.NoeBarname = ""
            End If
            Dim d As New DataTable
            d = objDbfunctions.FunQry_Sys(" select database_name,name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If d.Rows.Count < 1 Then
                ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The trimmed company name is stored in name_shercatAsli for use after VorodMali is
            ' called.
            name_shercatAsli = d.Rows(0)(1).ToString.Trim

            VorodMali()
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Checks that a company is selected and that its row still exists before opening settings.
    ''' </summary>
    Private Sub تنظیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنظیماتToolStripMenuItem.Click
        If id_shercat = 0 Then
            ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim dt_sh As New DataTable
        dt_sh = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        If dt_sh.Rows.Count < 1 Then
            ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Disposing after close means the next ShowDialog builds a new settings form with freshly
        ' loaded values.
        Frm_tanzimatFensaro1.ShowDialog()
        Frm_tanzimatFensaro1.Dispose()

    End Sub

    ''' <summary>
    ''' Starts the payroll module. It needs Miritor.exe in the buffer folder, the payrol flag, a
    ''' selected company and a working date.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHogog.Click

        Try
            If Not File.Exists(Frm_vorod.buffer & "\Miritor.exe") Then
                Exit Sub
            End If
            If mali_shardari_in_internet Then
            End If
            If Not set_narmafzar.payrol Then
                Exit Sub
            End If
            If id_shercat = 0 Then
                ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim d1 As New DataTable
            d1 = objDbfunctions.FunQry_Sys(" select database_name,name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            If d1.Rows.Count < 1 Then
                ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            name_shercat = Trim(d1.Rows(0)(1).ToString)


            Dim t1 As New DataTable
            t1 = objDbfunctions.FunQry_Sys(" select date_system from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            ' An empty date_system opens a form where the user enters it. The value is then read
            ' again, and the launch stops if it is still empty.
            If Trim(t1.Rows(0)(0).ToString) = "" Then
                Frm_Sabt_date_system.id_shercat = id_shercat
                Frm_Sabt_date_system.ShowDialog()
                t1 = objDbfunctions.FunQry_Sys(" select date_system from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
                If Trim(t1.Rows(0)(0).ToString) = "" Then
                    Exit Sub
                End If
            End If

            ' dt_show runs before the cc1 and N1 font settings are read from Frm_tanzimat and
            ' passed to payroll reports.
            Frm_tanzimat.dt_show()
            If NoeMali = 3 Then
                Frm_tanzimatFensaro1.saveTDG("")
                Frm_tanzimatFensaro1.saveTِDP("")
                Frm_tanzimatFensaro1.TextboxX_fensaroAll1.Clear()
                Frm_tanzimatFensaro1.TextboxX_fensaroAll2.Clear()
                AllowUpgradesDate = ""
                DatePoshtibani = ""
                calriro.set_data.NoeDeh = Nothing
                calriro.set_data.NoeBarname = ""
            End If
            Miritor.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
            Miritor.rep_set.SizeFont = Val(Frm_tanzimat.N1.Text.Trim)
            frm_payrol = New Miritor.Frm_Main_payroll
            ' The module receives the live connection string through the form's Tag.
            frm_payrol.Tag = con.ConnectionString 'Tag
            Miritor.set_data.date_system = Trim(t1.Rows(0)(0).ToString)
            Miritor.set_data.id_shercat = id_shercat
            Miritor.set_data.DatabaseName = Trim(d1.Rows(0)(0).ToString)
            Miritor.set_data.buffer = Frm_vorod.buffer
            Miritor.set_data.name_karbar = Trim(Frm_vorod.t2.Text)
            Miritor.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            ' The year comes from characters 1–4 and the month from characters 6–7 of date_system,
            ' so a value like yyyy/mm/... gives a numeric year and month.
            Miritor.set_data.sal_system = Val(Mid(Trim(t1.Rows(0)(0).ToString), 1, 4))
            Miritor.set_data.mah_system = Val(Mid(Trim(t1.Rows(0)(0).ToString), 6, 2))
            Miritor.set_data.user_pas = user_pas
            Miritor.set_data.user_name = user_name
            Miritor.set_data.sting1 = Frm_vorod.sting1
            Miritor.set_data.code_karbar = Val(Frm_vorod.t1.Text)
            Miritor.set_data.demo = demo
            Miritor.set_data.takkarbar = takkarbar
            Miritor.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "ENCRYPTION_KEY_PLACEHOLDER")
            Miritor.set_data.AllowUpgradesDate = AllowUpgradesDate
            Miritor.set_data.DatePoshtibani = DatePoshtibani
            Miritor.set_narmafzar.dabirkhane = dabirkhane
            Miritor.set_narmafzar.NoeMali = NoeMali
            Miritor.set_narmafzar.payrol = set_narmafzar.payrol
            ' set_data_mali_shardari runs after all the fields above are set, so it sees the full
            ' session.
            Miritor.set_data.set_data_mali_shardari()
            ' The main form is hidden while the module runs and shown again afterwards, on both
            ' the normal and the error path.
            Visible = False
            ' In mode 3 the module is started through Lode instead of its own modal form.
            If NoeMali = 3 Then
                Miritor.set_data.Lode()
            Else
                frm_payrol.ShowDialog()
            End If
            Visible = True
        Catch ex As Exception
            Visible = True
            ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


    ''' <summary>
    ''' Copies the session into fensaro_secretariat's shared set_data and set_narmafzar and returns
    ''' early if the company row is missing. The caller must run it before creating the secretariat
    ''' form.
    ''' </summary>
    Public Sub SetDabirkane()
        Dim d As New DataTable
        d = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
        If d.Rows.Count < 1 Then
            ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        fensaro_secretariat.set_data.id_shercat = id_shercat
        fensaro_secretariat.set_data.DatabaseName = Trim(d.Rows(0)(0).ToString)
        fensaro_secretariat.set_data.buffer = Frm_vorod.buffer
        fensaro_secretariat.set_data.name_karbar = Trim(Frm_vorod.t2.Text)
        fensaro_secretariat.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
        fensaro_secretariat.set_data.user_pas = user_pas
        fensaro_secretariat.set_data.user_name = user_name
        fensaro_secretariat.set_data.sting1 = Frm_vorod.sting1
        fensaro_secretariat.set_data.in_internet = True
        fensaro_secretariat.set_data.code = Val(Frm_vorod.t1.Text)
        fensaro_secretariat.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "ENCRYPTION_KEY_PLACEHOLDER")
        fensaro_secretariat.set_data.demo = demo
        fensaro_secretariat.set_narmafzar.dabirkhane = dabirkhane
        ' ButtonX10_Click later overrides this flag. For example, NoeMali 0 gives False here, but
        ' the click sets it to True.
        fensaro_secretariat.set_narmafzar.mali_shardari = If(NoeMali = 0, False, True)
        fensaro_secretariat.set_narmafzar.payrol = set_narmafzar.payrol
        fensaro_secretariat.set_data.takkarbar = takkarbar
        ' The final in_internet value depends only on this comparison, so the True set earlier has
        ' no lasting effect.
        If Frm_vorod.sting1 = "server.example" Then
            fensaro_secretariat.set_data.in_internet = True
        Else
            fensaro_secretariat.set_data.in_internet = False
        End If
    End Sub
    ''' <summary>
    ''' Opens the secretariat module when fensaro_secretariat.exe exists, the dabirkhane flag is on
    ''' and a company is selected.
    ''' </summary>
    Private Sub ButtonX10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDabirkhane.Click
        Try
            Dim mySrt As String = Frm_vorod.buffer
            If File.Exists(Frm_vorod.buffer & "\fensaro_secretariat.exe") Then
                Try
                    If mali_shardari_in_internet Then
                    End If
                    If Not dabirkhane Then
                        Exit Sub
                    End If
                    If id_shercat = 0 Then
                        ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    ' SetDabirkane fills the shared settings before the form is created. If the
                    ' company row is missing it shows its error, but the launch continues.
                    SetDabirkane()
                    frm_dabirkhane = New fensaro_secretariat.Frm_main
                    frm_dabirkhane.Tag = con.ConnectionString 'Tag
                    fensaro_secretariat.set_data.FlagKarbar = FlagKarbar
                    fensaro_secretariat.set_data.AllowUpgradesDate = AllowUpgradesDate
                    fensaro_secretariat.set_data.DatePoshtibani = DatePoshtibani
                    ' Net result after SetDabirkane: mali_shardari is False only when NoeMali is
                    ' 3, and True for every other mode.
                    If NoeMali = 3 Then
                        fensaro_secretariat.set_narmafzar.mali_shardari = False
                    Else
                        fensaro_secretariat.set_narmafzar.mali_shardari = True
                    End If
                    ' The main form hides during the modal secretariat window. The inner Catch
                    ' shows it again but displays no message.
                    Visible = False
                    frm_dabirkhane.ShowDialog()
                    Visible = True
                Catch ex As Exception
                    Visible = True
                End Try

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the general settings form and disposes it afterwards, so each opening starts from a
    ''' new default instance.
    ''' </summary>
    Private Sub تنضیماتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تنضیماتToolStripMenuItem.Click
        Frm_tanzimat.ShowDialog()
        Frm_tanzimat.Dispose()
    End Sub
End Class
