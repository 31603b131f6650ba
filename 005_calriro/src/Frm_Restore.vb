' Lets the user pick one or two SQL Server backup files and restore them into a separate
' FENSAROAllBak database. The two pick buttons fill t1 and t2 and store the chosen file's folder
' in patch, which later serves as the output folder for new backup and database files. The confirm
' button moves the shared Fensaro.set_data.con to master, shows SplashScreen1, then points the
' connection back at the application database. Restor stops when FrmFlagShow has FormMali rows for
' another CodeKarbar with matching salmali and code values. Otherwise it backs up the current
' database, creates FENSAROAllBak, restores into it and hands the connection to Form_TaviezDeh.
Option Compare Text
Public Class Frm_Restore
    ''' <summary>
    ''' Folder of the last picked backup, ending in a backslash, and shared by both pick buttons and
    ''' Restor; whichever button ran last wins.
    ''' </summary>
    Dim patch As String
    Dim dt As New DataTable
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        OpenFileDialog1.FileName = ""
        With OpenFileDialog1
            .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "بازيابي نسخه پشتيبان"
        End With
        Dim a1 As String
        Dim b1 As String
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            a1 = OpenFileDialog1.FileName
            b1 = OpenFileDialog1.SafeFileName
            ' Removing the bare file name leaves the folder, e.g. "D:\Bak\db.bak" minus "db.bak"
            ' gives "D:\Bak\".
            patch = a1.Replace(b1, "")
            t1.Text = Trim(OpenFileDialog1.FileName)
        End If
        ' Focus moves to the restore button even when the dialog was cancelled.
        Me.ActiveControl = ButtonX2
    End Sub
    Private Sub Frm_backup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        t1.Clear()
        t2.Clear()
    End Sub
    ''' <summary>
    ''' Order matters here: the safety backup uses set_data.con before FENSAROAllBak exists, and the
    ''' restore runs on a separate connection from ClsFunction.setcon.
    ''' </summary>
    Sub Restor()
        Dim dtkar As New DataTable
        dtkar = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='FormMali'  and" & _
                                             "   CodeKarbar <>" & set_data.code & " and  salmali='" & set_data.id_salmali & _
                                             "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                             "'  and  code_b='" & set_data.code_b & "'  and code_da='" & set_data.code_da & _
                                             "' and  code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtkar.Rows.Count > 0 Then
            Dim nk As String = ""
            Dim ic As Integer
            ' Names are joined with " / ", so rows A and B give "A / B" in the error text.
            For ic = 0 To dtkar.Rows.Count - 1
                If ic = 0 Then
                    nk = Trim(dtkar.Rows(ic).Item("NameKarbar").ToString)
                Else
                    nk = nk + " / " + Trim(dtkar.Rows(ic).Item("NameKarbar").ToString)
                End If

            Next
            ShowMessage(1, "نرم افزار فوق توسط کاربر " & nk & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            Dim sql_backup As String
            Dim sc, cc As SqlClient.SqlCommand
            ' Writes to patch plus RestorBakup_<db>_ followed by characters 1-4, 6-7 and 9-10 of
            ' date_roze and the hour, m and s values joined by backticks. A date_roze shaped
            ' yyyy/mm/dd gives yyyy_mm_dd; quotes in the folder are doubled for the T-SQL literal.
            sql_backup = "Backup Database " & set_data.DatabaseName & " to Disk='" & Replace(patch, "'", "''") & "RestorBakup_" & set_data.DatabaseName & "_" & _
            Mid(set_data.date_roze, 1, 4) & "_" & Mid(set_data.date_roze, 6, 2) & "_" & Mid(set_data.date_roze, 9, 2) & "-" & _
            Form_Main_mali_a1.info.Hour & "`" & Form_Main_mali_a1.m & "`" & Form_Main_mali_a1.s & ".bak'"
            cc = New SqlClient.SqlCommand(sql_backup, Fensaro.set_data.con)
            cc.ExecuteNonQuery()
            ' Data and log files are placed in the same folder as the picked backup.
            objDbfunctions.FunQry_sys("CREATE DATABASE [FENSAROAllBak]  CONTAINMENT = NONE  ON  PRIMARY" & _
                         " ( NAME = N'FENSAROAllBak', FILENAME = N'" & Replace(patch, "'", "''") & "FENSAROAllBak.mdf" & "' , SIZE = 5120KB , FILEGROWTH = 1024KB ) LOG ON ( NAME = N'FENSAROAllBak_log', FILENAME = N'" & Replace(patch, "'", "''") & "FENSAROAllBak_log.ldf" & "' , SIZE = 1024KB , FILEGROWTH = 10%)", ClsFunction.DataType.DataTable)
            sc = New SqlClient.SqlCommand
            sc.Connection = ClsFunction.setcon()
            ' An empty t2 means a single backup restored over the database with REPLACE.
            If Trim(t2.Text) = "" Then
                sc.CommandText = "Use Master;ALTER DATABASE FENSAROAllBak SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE FENSAROAllBak  FROM DISK= '" & Replace(t1.Text.Trim, "'", "''") & "' with REPLACE;    ALTER DATABASE FENSAROAllBak SET MULTI_USER"
            Else
                ' The first file is restored WITH NORECOVERY so the database stays in the
                ' restoring state and can accept the second file. The second RESTORE has no
                ' NORECOVERY, so it uses the default recovery and brings the database online.
                sc.CommandText = "Use Master;ALTER DATABASE FENSAROAllBak SET SINGLE_USER with ROLLBACK IMMEDIATE;RESTORE DATABASE FENSAROAllBak  FROM DISK= '" & Replace(t1.Text.Trim, "'", "''") & "' with NORECOVERY ;  RESTORE DATABASE FENSAROAllBak  FROM DISK= '" & Replace(t2.Text.Trim, "'", "''") & "' with NOUNLOAD ;  ALTER DATABASE FENSAROAllBak SET MULTI_USER"
            End If
            ' A very large timeout lets a long restore run without the command timing out.
            sc.CommandTimeout = 1000000000
            sc.ExecuteNonQuery()
            ' Conbak refers to the same connection object, so switching its database also moves
            ' Fensaro.set_data.con. A failed switch is ignored.
            Form_TaviezDeh.Conbak = Fensaro.set_data.con
            Try
                Form_TaviezDeh.Conbak.ChangeDatabase("FENSAROAllBak")
            Catch ex As Exception

            End Try

            ' Import runs only when Form_TaviezDeh already has a code_dy value.
            If Not Form_TaviezDeh.code_dy = "" Then
                Form_TaviezDeh.ImportData()
            End If
        End If

    End Sub


    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Falls back to the folder of the t1 path when no file was picked through the dialog.
        If patch Is Nothing Then
            ' For "D:\Bak\db.bak" LastIndexOf gives 6 and Substring(0, 7) gives "D:\Bak\". With no
            ' backslash, or an empty t1, patch becomes an empty string.
            patch = Trim(t1.Text).Substring(0, Trim(t1.Text).LastIndexOf("\") + 1)
        End If
        ' This check follows the patch derivation, so an empty t1 still leaves patch set to an
        ' empty string.
        If Trim(t1.Text) = "" Then
            ShowMessage(1, "لطفا نام فایل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If ShowMessage(1, "آيا مي خواهيد نسخه پشتيبان بازيابي شود ؟", "پيغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, _
              MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

            Try

            Catch ex As Exception

            End Try
            Try
                Fensaro.set_data.con.Open()
            Catch ex As Exception

            End Try
            Try
                ' Any failure from here on jumps to the outer Catch, which points the connection
                ' back at the application database and reports that the database cannot be
                ' reached.
                Fensaro.set_data.con.ChangeDatabase("master")
                Try
                    Fensaro.set_data.con.Close()
                Catch ex As Exception

                End Try
                Try
                    Fensaro.set_data.con.Open()
                Catch ex As Exception

                End Try
                ' noe is set before the modal dialog opens, and the form is disposed once it
                ' closes.
                SplashScreen1.noe = 18
                SplashScreen1.ShowDialog()
                SplashScreen1.Dispose()
                ' Success is reported whenever ShowDialog returns without throwing.
                ShowMessage(1, "بازیابی نسخه  پشتیبان انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, _
                  MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Points the connection back at the application database and reopens it, ignoring
                ' errors, before the form closes.
                Try
                    Fensaro.set_data.con.ChangeDatabase(Fensaro.set_data.databaseName)
                    Fensaro.set_data.con.Close()
                    Fensaro.set_data.con.Open()
                Catch ex As Exception

                End Try
                Me.Close()
            Catch ex As Exception
                Try
                    Fensaro.set_data.con.ChangeDatabase(Fensaro.set_data.databaseName)
                    Fensaro.set_data.con.Close()
                    Fensaro.set_data.con.Open()
                Catch ex1 As Exception

                End Try
                ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                  MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Mirrors ButtonX7 but fills t2, the second backup applied after t1, and also overwrites
        ' patch with this file's folder.
        OpenFileDialog1.FileName = ""
        With OpenFileDialog1
            .Filter = "Backup files (*.bak)|*.bak|All files (*.*)|*.*"
            .FilterIndex = 1
            .Title = "بازيابي نسخه پشتيبان"
        End With
        Dim a1 As String
        Dim b1 As String
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            a1 = OpenFileDialog1.FileName
            b1 = OpenFileDialog1.SafeFileName
            patch = a1.Replace(b1, "")
            t2.Text = Trim(OpenFileDialog1.FileName)
        End If
        Me.ActiveControl = ButtonX2
    End Sub

    Private Sub LabelX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX1.Click

    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged

    End Sub
End Class
