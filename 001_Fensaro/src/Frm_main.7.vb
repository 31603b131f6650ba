' Implements main-form actions that hand the session over to the external calriro, Bravara and
' Miritor modules and make differential database backups. ButtonX5 and ButtonX7 look up the
' selected company's database, copy user, company and display settings into calriro's shared
' members, and show a calriro form modally while this window is hidden. dehclik does the same for
' the Dehyari side: it loads the single registered dehyari record into calriro and Bravara, picks
' the current fiscal year and opens either the main Bravara form or the definition form. BakD
' proposes a file name, lets the user choose a path and marks the company as backed up, while
' BakupD builds the BACKUP statement from the path left in SaveFileDialog1.
Option Compare Text

Imports calriro.ClsFunction
Imports fensaro_secretariat.ClsFunction
Imports System.Data.SqlClient
Imports Janus.Data
Imports Janus.Data.ADODB
Imports Janus.Windows.GridEX
Imports DevComponents.DotNetBar
Imports System.IO
Imports Janus.Windows.CalendarCombo
Imports Newtonsoft.Json
Imports mivirel.ClsFunction

Partial Public Class Frm_main
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs only when calriro.exe exists in the Frm_vorod.buffer folder and set_narmafzar.NoeMali
    ''' is 2; otherwise it returns without any message.
    ''' </summary>
    Private Sub ButtonX5_Click(sender As Object, e As EventArgs) Handles BtnHesabSazman.Click


        Try
            If Not IO.File.Exists(Frm_vorod.buffer & "\calriro.exe") Then Exit Sub
            If set_narmafzar.NoeMali <> 2 Then Exit Sub
            ' id_shercat 0 means no company is selected, so the shercat lookup below would find
            ' nothing useful.
            If id_shercat = 0 Then
                ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt_sh As New DataTable

            ' Column 0 is the company's database name and column 1 its display name; both are read
            ' by position further down.
            dt_sh = objDbfunctions.FunQry_Sys(" select database_name,name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

            If dt_sh.Rows.Count < 1 Then
                ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The calriro side receives the same connection string this form uses, so both work
            ' against the same server and credentials.
            calriro.set_data.conmalistring = set_data.con.ConnectionString()

            name_shercatAsli = dt_sh.Rows(0)(1).ToString.Trim
            ' dt_show is called before cc1 and N1 are read, so the font name and size come from
            ' Frm_tanzimat after that call. Val turns a leading number into a value and anything
            ' else into 0, e.g. "12pt" gives 12 and an empty box gives 0.
            Frm_tanzimat.dt_show()
            calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
            calriro.rep_set.SizeFont = CInt(Val(Frm_tanzimat.N1.Text.Trim))
            calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
            calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
            calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad

            ' The new form also receives the connection string in its Tag. The set_data values
            ' below are all assigned before ShowDialog, so they are in place when the dialog
            ' opens.
            frm_mali_shafrdari = New calriro.Form_Main_mali_a1

            frm_mali_shafrdari.Tag = set_data.con.ConnectionString
            calriro.set_data.user_pas = user_pas
            calriro.set_data.user_name = user_name
            calriro.set_data.user_name_sys = user_name_sys
            calriro.set_data.sting1 = Frm_vorod.sting1
            calriro.set_data.id_shercat = id_shercat
            calriro.set_data.buffer = Frm_vorod.buffer
            calriro.set_data.DatabaseName = Trim(dt_sh.Rows(0)(0).ToString)
            calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
            name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.code = Val(Frm_vorod.t1.Text)
            ' The password typed on the login form is passed on only in the form returned by
            ' Encryptor.EncryptText with the fixed key shown.
            calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "alid")
            calriro.set_data.demo = demo
            calriro.set_data.takkarbar = takkarbar
            ' The main form stays hidden while the modal calriro form runs and is shown again
            ' after the form is closed and disposed.
            Me.Visible = False
            frm_mali_shafrdari.ShowDialog()
            frm_mali_shafrdari.Dispose()
            Me.Visible = True

        Catch ex As Exception
            ' Restores visibility first, because the failure may have happened after the window
            ' was hidden.
            Me.Visible = True
            ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Same hand-over as ButtonX5_Click, but it runs only when NoeMali is 4.
    ''' </summary>
    Private Sub ButtonX7_Click(sender As Object, e As EventArgs) Handles ButtonX7.Click

        Try
            If Not IO.File.Exists(Frm_vorod.buffer & "\calriro.exe") Then Exit Sub
            If set_narmafzar.NoeMali <> 4 Then Exit Sub
            If id_shercat = 0 Then
                ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Dim dt_sh As New DataTable

            dt_sh = objDbfunctions.FunQry_Sys(" select database_name,name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

            If dt_sh.Rows.Count < 1 Then
                ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            calriro.set_data.conmalistring = set_data.con.ConnectionString()

            name_shercatAsli = dt_sh.Rows(0)(1).ToString.Trim
            Frm_tanzimat.dt_show()
            calriro.rep_set.NameFont = Frm_tanzimat.cc1.Text.Trim
            calriro.rep_set.SizeFont = CInt(Val(Frm_tanzimat.N1.Text.Trim))
            calriro.set_narmafzar.NoeMali = set_narmafzar.NoeMali
            calriro.set_narmafzar.system_daryaft = set_narmafzar.system_daryaft
            calriro.set_narmafzar.system_daramad = set_narmafzar.system_daramad

            frm_mali_shafrdari = New calriro.Form_Main_mali_a1

            frm_mali_shafrdari.Tag = set_data.con.ConnectionString
            calriro.set_data.user_pas = user_pas
            calriro.set_data.user_name = user_name
            calriro.set_data.user_name_sys = user_name_sys
            calriro.set_data.sting1 = Frm_vorod.sting1
            calriro.set_data.id_shercat = id_shercat
            calriro.set_data.buffer = Frm_vorod.buffer
            calriro.set_data.DatabaseName = Trim(dt_sh.Rows(0)(0).ToString)
            calriro.set_data.name_karbar = "کاربر : " & Trim(Frm_vorod.t2.Text)
            name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.name_shercat = Trim(ToolStripStatusLabel19.Text)
            calriro.set_data.code = Val(Frm_vorod.t1.Text)
            calriro.set_data.ramz = Encryptor.EncryptText(Trim(Frm_vorod.t3.Text), "alid")
            calriro.set_data.demo = demo
            calriro.set_data.takkarbar = takkarbar
            Me.Visible = False
            frm_mali_shafrdari.ShowDialog()
            frm_mali_shafrdari.Dispose()
            Me.Visible = True

        Catch ex As Exception
            Me.Visible = True
            ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub مدیریتشرکتToolStripMenuItem_Click(sender As Object, e As EventArgs)

    End Sub

    ''' <summary>
    ''' Does nothing unless set_narmafzar.system_InfoDeh is True. calriro is switched to Dehyari
    ''' mode with NoeMali 3 before any record is read.
    ''' </summary>
    Private Sub dehclik()
        If Not set_narmafzar.system_InfoDeh Then
        Else
            ' The window is hidden here and shown again at the end; if an exception escapes, the
            ' caller restores it instead.
            Me.Hide()
            calriro.set_data.code = Frm_vorod.t1.Text.Trim
            calriro.set_data.buffer = Frm_vorod.buffer
            Miritor.set_data.buffer = Frm_vorod.buffer
            calriro.set_data.NoeBarname = "Dehyari"
            calriro.set_narmafzar.NoeMali = 3

            Dim dt_id_deh As New DataTable
            ' Only rows with sabt = '1' count as the registered dehyari.
            dt_id_deh = objDbfunctions.FunQry(" select * from show_dehyari   where sabt='1' ", ClsFunction.DataType.DataTable)
            ' Exactly one such row is required. With none or several, the Else branch opens the
            ' definition form instead.
            If dt_id_deh.Rows.Count = 1 Then
                calriro.set_data.code_a = Trim(dt_id_deh.Rows(0)("code_a"))
                calriro.set_data.code_sh = Trim(dt_id_deh.Rows(0)("code_sh"))
                calriro.set_data.code_b = Trim(dt_id_deh.Rows(0)("code_b"))
                calriro.set_data.code_da = Trim(dt_id_deh.Rows(0)("code_da"))
                calriro.set_data.code_dy = Trim(dt_id_deh.Rows(0)("code_dy"))

                Try


                    ' Each name has the Persian yeh replaced with the Arabic yeh before it is
                    ' stored. A failure in any of these five assignments, such as a null name
                    ' column, is ignored and leaves the rest unset.
                    Bravara.Classfrm.DehestanName = Replace(Trim(dt_id_deh.Rows(0)("name_da")), "ی", "ي")
                    Bravara.Classfrm.BakhshName = Replace(Trim(dt_id_deh.Rows(0)("name_b")), "ی", "ي")
                    Bravara.Classfrm.ShahrestanName = Replace(Trim(dt_id_deh.Rows(0)("name_sh")), "ی", "ي")
                    Bravara.Classfrm.OstanName = Replace(Trim(dt_id_deh.Rows(0)("name_a")), "ی", "ي")
                    Bravara.Classfrm.DehyariName = Replace(Trim(dt_id_deh.Rows(0)("name_dy")), "ی", "ي")

                Catch ex As Exception

                End Try

                ' code_dya keeps the bare dehyari code, while code_dy below holds the full path.
                Bravara.ClsFunction.code_dya = Trim(dt_id_deh.Rows(0)("code_dy"))

                Bravara.ClsFunction.code_a = Trim(dt_id_deh.Rows(0)("code_a"))
                Bravara.ClsFunction.code_sh = Trim(dt_id_deh.Rows(0)("code_sh"))
                Bravara.ClsFunction.code_b = Trim(dt_id_deh.Rows(0)("code_b"))
                Bravara.ClsFunction.code_da = Trim(dt_id_deh.Rows(0)("code_da"))
                ' Joins the five codes with slashes, e.g. codes 1, 2, 3, 4 and 5 give "1/2/3/4/5".
                Bravara.ClsFunction.code_dy = Trim(dt_id_deh.Rows(0)("code_a")) & "/" & Trim(dt_id_deh.Rows(0)("code_sh")) & "/" & Trim(dt_id_deh.Rows(0)("code_b")) & "/" & Trim(dt_id_deh.Rows(0)("code_da")) & "/" & Trim(dt_id_deh.Rows(0)("code_dy"))
                Bravara.ClsFunction.Name_dy = Trim(dt_id_deh.Rows(0)("name_dy"))

                ' The first four characters of the Shamsi form of dRemoteDate are its year, which
                ' is matched against the start of sal_mali.shoro.
                Dim sal_jari As String = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
                Dim dtsalmali As New DataTable
                ' The subquery takes the highest code among this dehyari's fiscal years whose
                ' shoro starts with the current year, and the outer query reads that row's code
                ' and name.
                dtsalmali = objDbfunctions.FunQry(" SELECT code,name  FROM sal_mali   where code_a='" & calriro.set_data.code_a & "'  and code_sh='" & calriro.set_data.code_sh & "' and code_b='" & calriro.set_data.code_b & "' and code_da='" & calriro.set_data.code_da & "' and code_dy='" & calriro.set_data.code_dy & "' and code in (SELECT max(code)  FROM sal_mali   where substring(shoro,1,4)='" & sal_jari & "' and   code_a='" & calriro.set_data.code_a & "'  and code_sh='" & calriro.set_data.code_sh & "' and code_b='" & calriro.set_data.code_b & "' and code_da='" & calriro.set_data.code_da & "' and code_dy='" & calriro.set_data.code_dy & "')", ClsFunction.DataType.DataTable)
                ' A fiscal year is used directly only when a row exists and its code is above 0.
                ' In every other case calriro's LodeSalmali is called instead of opening
                ' SForm_main1.
                If dtsalmali.Rows.Count > 0 Then
                    If Val(dtsalmali.Rows(0)(0).ToString) > 0 Then

                        Bravara.ClsFunction.IdSalmali = Val(dtsalmali.Rows(0)(0).ToString)
                        Bravara.ClsFunction.NameSalmali = "سال مالی :" & Trim(dtsalmali.Rows(0)(1).ToString)
                        calriro.set_data.NoeBarname = "Dehyari"
                        Bravara.Classfrm.SForm_main1.ShowDialog()
                    Else
                        calriro.set_data.LodeSalmali()
                    End If
                Else
                    calriro.set_data.LodeSalmali()
                End If
            Else
                ' Any earlier definition form is disposed first. The exception raised when none
                ' exists yet is ignored, so a fresh instance is always created and shown.
                calriro.set_data.NoeBarname = "Dehyari"
                Try
                    calriro.set_data.SFrm_Tarif_Deh_a.Dispose()
                Catch ex As Exception

                End Try
                calriro.set_data.SFrm_Tarif_Deh_a = New calriro.Form_Tarif_Deh
                calriro.set_data.SFrm_Tarif_Deh_a.clerfilter()
                calriro.set_data.SFrm_Tarif_Deh_a.ShowDialog()

            End If
            Me.Visible = True
        End If
    End Sub


    Private Sub ButtonX9_Click(sender As Object, e As EventArgs) Handles BtnModiriatDeh.Click
        Try
        Catch ex As Exception

        End Try
        ' Resets NoeDeh and sets IdKarbar before dehclik reads them. An exception from dehclik
        ' shows the window dehclik hid again, with the error.
        calriro.set_data.NoeDeh = 0
        IdKarbar = Trim(Frm_vorod.t1.Text)
        Try

            dehclik()
        Catch ex As Exception
            Me.Visible = True
            ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the target path from SaveFileDialog1.FileName, so it depends on BakD's dialog having
    ''' run first. Rows(0) is read without a count check, so the company row must exist, as BakD
    ''' checks before showing its dialog.
    ''' </summary>
    Sub BakupD()
        Dim dt_sh As New DataTable
        dt_sh = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

        Dim versionName As String = set_data.con.ServerVersion

        ' The major version is the text before the first dot of ServerVersion, e.g. "15.00.2000"
        ' gives 15. Integer.Parse throws if that part is not numeric.
        Select Case Integer.Parse(versionName.Split(New String() {"."}, StringSplitOptions.None)(0))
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
            Case Else
        End Select

        ' Single quotes in the chosen path are doubled so the path stays inside the T-SQL string
        ' literal. SQL Server accepts WITH DIFFERENTIAL only after a full backup of the same
        ' database exists. The server label versionName belongs in the file name BakD proposes, not in the
        ' database name.
        objDbfunctions.FunQry(" Backup Database " & Trim(dt_sh.Rows(0)(0).ToString) & " to Disk='" & Replace(SaveFileDialog1.FileName, "'", "''") & "'  WITH  DIFFERENTIAL ", ClsFunction.DataType.DataTable)


    End Sub

    ''' <summary>
    ''' Checks the selected company, proposes a file name and records the backup on the shercat row.
    ''' The BACKUP statement is not issued here; the success message appears once the splash dialog
    ''' with noe = 2 closes.
    ''' </summary>
    Private Sub BakD()

        If id_shercat = 0 Then
            ShowMessage(1, "لطفا شرکت مورد نظر را انتخاب نمایید", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt_sh As New DataTable
        dt_sh = objDbfunctions.FunQry_Sys(" select database_name from shercat where id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)

        If dt_sh.Rows.Count < 1 Then
            ShowMessage(1, "شرکت مورد نظر موجود نمی باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' The dialog opens in the backup_data folder under the application buffer path.
            SaveFileDialog1.InitialDirectory = Frm_vorod.buffer & "\backup_data"

            With SaveFileDialog1
                .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
                .FilterIndex = 1                ' default first index
                .Title = "تهیه نسخه پشتیبان"
            End With


            Dim tarikh1, namefile, current As String
            Dim ver As String = set_data.con.ServerVersion
            ' Maps the server's major version to a label for the file name, e.g. "15.00.2000"
            ' gives SQLServer2019. An unlisted major version leaves ver as the raw version string,
            ' which is then appended unchanged.
            Dim result() As String = ver.Split(New String() {"."}, StringSplitOptions.None)
            Dim MajorVersion As Integer = Integer.Parse(result(0))
            Select Case MajorVersion
                Case 8
                    ver = "SQLServer2000"
                Case 9
                    ver = "SQLServer2005"
                Case 10
                    ver = "SQLServer2008R2"
                Case 11
                    ver = "SQLServer2012"
                Case 12
                    ver = "SQLServer2014"
                Case 13
                    ver = "SQLServer2016"
                Case 14
                    ver = "SQLServer2017"
                Case 15
                    ver = "SQLServer2019"
                Case 16
                    ver = "SQLServer2022"
                Case Else
            End Select

            ' tarikh1 is read by fixed positions 1–4, 6–7 and 9–10, so it is expected as a year,
            ' month and day in a YYYY/MM/DD layout.
            tarikh1 = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            ' The name is DifferentialBakup_, the database name, the date parts joined by
            ' underscores, a dash, info.Hour, m and s separated by backticks, and the server
            ' label. It has no extension, so the dialog's first filter, *.bak, supplies one when
            ' the user accepts.
            namefile = "DifferentialBakup_" & Trim(dt_sh.Rows(0)(0).ToString) & "_" & Mid(tarikh1, 1, 4) & "_" & Mid(tarikh1, 6, 2) & "_" & Mid(tarikh1, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & ver
            current = Frm_vorod.buffer & "\backup_data\Sys\" & Frm_vorod.NameFensaroSys & "_" & Mid(tarikh1, 1, 4) & "_" & Mid(tarikh1, 6, 2) & "_" & Mid(tarikh1, 9, 2) & "-" & info.Hour & "`" & m & "`" & s & ".bak"

            SaveFileDialog1.FileName = namefile
            ' Cancelling the dialog skips the backup, the message and the shercat update.
            If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then

                Dim newFile As String
                newFile = SaveFileDialog1.FileName
                Try
                    ' Any existing file at the chosen path is deleted first, and a failed delete,
                    ' such as a missing file, is ignored. Without it, BACKUP without INIT would
                    ' append to the existing media file.
                    Kill(SaveFileDialog1.FileName)
                Catch ex As Exception

                End Try

                Dim splash As New SplashScreen111
                splash.noe = 2
                splash.ShowDialog()
                ShowMessage(1, "تهیه نسخه  پشتیبان انجام شد", "پیغام ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The shercat row for the company is flagged Bakup = '1' only after the success
                ' message has been shown.
                objDbfunctions.FunQry_Sys(" update    shercat  set Bakup='1'  where  id ='" & id_shercat & "' ", ClsFunction.DataType.DataTable)
            End If
        Catch ex As Exception
            ' Any exception from the dialog, the splash step or the update produces this same
            ' database-access message, and the method returns.
            ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try
    End Sub

    ''' <summary>
    ''' The partial-backup menu item runs BakD.
    ''' </summary>
    Private Sub تهیهنسخهپشتیبانجزئیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تهیهنسخهپشتیبانجزئیToolStripMenuItem.Click
        Me.BakD()
    End Sub

End Class
