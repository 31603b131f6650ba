' Implements the login form: it opens the database connections, checks the licence, then verifies
' a user code and password before opening the main form. On Load, Lode calls setCon, which picks
' network mode (shabake) or single-user mode (takkarbar), then compares a registry value with the
' encrypted volume serial. ButtonX3 checks the code in t1 and the password in t3 against User_Sys
' and hands control to Frm_main. The routines share con, con_Sys, sting1, buffer, ServerName,
' id_shercat and DatabaseName, so connections must be open before any query runs.
Imports System.Data.SqlClient


Public Class Frm_vorod
    ''' <summary>
    ''' One instance serves both the password comparison at login and the licence comparison in
    ''' Lode.
    ''' </summary>
    Private Encryptor As New Encrypt()
    ''' <summary>
    ''' Lode sets this to 1 when the licence matches, and closes the form if it is still 0 after the
    ''' check.
    ''' </summary>
    Public code_karbar As Integer
    ' GetVolumeInformation: Fensaro's VolumeSerial (the licence's volume serial, also where kernel32 is missing).
    Public sting1 As String
    ''' <summary>
    ''' Current directory, the base path for setting.ini and the data folder.
    ''' </summary>
    Public buffer As String
    Private Const vbAPINull As Integer = 0
    Private Const ODBC_ADD_DSN As Short = 1
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" (ByVal hwndParent As Integer, ByVal ByValfRequest As Integer, ByVal lpszDriver As [String], ByVal lpszAttributes As [String]) As Integer
    Public NameFensaroSys As String

    ''' <summary>
    ''' In demo mode with an empty code the check is skipped; otherwise the user code goes through
    ''' Val, so "12a" becomes 12, and the trimmed password is encrypted before it is compared with
    ''' ramze.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If demo And t1.Text.Trim = "" Then
        Else
            Dim dt As New DataTable
            dt = objDbfunctions.FunQry_Sys("SELECT name FROM User_Sys where code='" & Val(t1.Text) & "' " & " and ramze='" & Replace(Encryptor.EncryptText(Trim(t3.Text), "<password-key>"), "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
        End If
        ' The login form is hidden while Frm_main runs modally, and it closes once Frm_main
        ' returns.
        Me.Visible = False
        Frm_main.ShowDialog()
        Me.Close()
    End Sub

    
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Network mode, which reads the server from setting.ini; for "SRV\SQLEXPRESS", ServerName
    ''' becomes "SRV" while sting1 keeps the full text for the connection strings.
    ''' </summary>
    Private Sub shabake()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        Dim s3 As String
        Dim dt As DataTable
        Dim shomareh As Integer
        Try
            buffer = Environment.CurrentDirectory
            s3 = Environ("WinDir")
            FileOpen(1, buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read)
            sting1 = LineInput(1)
            If InStr(sting1, "\") > 0 Then
                ServerName = Mid(sting1, 1, InStr(sting1, "\") - 1)
            Else
                ServerName = sting1
            End If
            FileClose(1)
        Catch ex As Exception
            ' Closing here frees file number 1 even when reading fails, so a later FileOpen(1,
            ' ...) can reuse it.
            FileClose(1)
        End Try

        Call set_user_pasword()
        Try
            If GogareshJameMostagel Then
                ' GogareshJameMostagel selects which login and database names both connections
                ' use.
                con_Sys.ConnectionString = "server=" & sting1 & "; database=CalriRoRADSys ;;user id =FensaroAll ; password=<db-password>  "
            Else
                con_Sys.ConnectionString = "server=" & sting1 & "; database=CalriRoRADSys ;user id =fensaro ; password= "
            End If
            con_Sys.Open()
        Catch ex As Exception
            ' Without the system database the form cannot log anyone in, so it closes.
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
            Exit Sub
        End Try

        dt = New DataTable
        ' The shercat row with the highest id is taken as the current company, and its name is
        ' shown on Frm_main's status bar.
        dt = objDbfunctions.FunQry_Sys(" select id,name,database_name from shercat where id in (select max(id) from shercat)", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            id_shercat = Val(dt.Rows(0).Item(0).ToString)
            Frm_main.ToolStripStatusLabel19.Text = Trim(dt.Rows(0).Item(1).ToString)
            Try
                DatabaseName = Trim(dt.Rows(0).Item(2).ToString)
                If GogareshJameMostagel Then
                    con.ConnectionString = "server=" & sting1 & "; database=CalriRoRADKol ;user id =FensaroAll ; password=<db-password> "
                Else
                    con.ConnectionString = "server=" & sting1 & "; database=CalriRoRAD ;user id =fensaro ; password= "
                End If
                con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Sub
            End Try
        Else
            ' With no company row, con is not opened here and the company fields are reset.
            id_shercat = 0
            Frm_main.ToolStripStatusLabel19.Text = ""
        End If

        shomareh = 0
        dt = objDbfunctions.FunQry("select max(code) from  sal_mali  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            shomareh = Val(dt.Rows(0).Item(0).ToString)
        End If

        ' Marks network mode; takkarbar sets this to True on its success path.
        set_data.takkarbar = False
    End Sub
    ''' <summary>
    ''' Single-user mode: it attaches the database files from the data folder to the local
    ''' SQLEXPRESS instance using Windows authentication and opens both connections on it. If
    ''' setting.ini names the online server, it defers to shabake instead.
    ''' </summary>
    Private Sub takkarbar()
        Dim dt As DataTable
        Dim cmd As SqlClient.SqlCommand
        Dim name_db_tmp As String
        buffer = Environment.CurrentDirectory
        FileOpen(1, buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read)
        sting1 = LineInput(1)
        ServerName = My.Computer.Name
        name_db_tmp = "CalriRoRAD"
        FileClose(1)

        If sting1 <> "online-server.example" Then
            Try
                con.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS ;integrated security=true "
                con.Open()
            Catch ex As Exception
                ' If the local instance cannot be reached, the routine returns without a message
                ' and leaves set_data.takkarbar and the company fields untouched.
                Exit Sub
            End Try
            
            Try
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                ' Attach errors are ignored, so a database that is already attached does not stop
                ' startup.
                cmd.CommandText = "EXEC sp_attach_db @dbname = N'FENSAROAll',  @filename1 = @file1,  @filename2 = @file2"
                cmd.Parameters.AddWithValue("@file1", buffer & "\data\FENSARO_Data.mdf")
                cmd.Parameters.AddWithValue("@file2", buffer & "\data\FENSARO_Log.ldf")
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try

            Try
                cmd = New SqlClient.SqlCommand
                cmd.Connection = con
                cmd.CommandText = "EXEC sp_attach_db @dbname = @db,  @filename1 = @file1,  @filename2 = @file2"
                cmd.Parameters.AddWithValue("@db", NameFensaroSys)
                cmd.Parameters.AddWithValue("@file1", buffer & "\data\Fensaro_Sys_Data.mdf")
                cmd.Parameters.AddWithValue("@file2", buffer & "\data\Fensaro_Sys_Log.ldf")
                cmd.ExecuteNonQuery()
            Catch ex As Exception
            End Try
            
            ' The connection must be closed before its ConnectionString can be replaced.
            Try
                con.Close()
            Catch ex As Exception
            End Try

            Try
                con.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS; database=" & name_db_tmp & " ;integrated security=true "
                con.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Sub
            End Try
            Try
                con_Sys.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS; database=" & NameFensaroSys & " ;integrated security=true "
                con_Sys.Open()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Sub
            End Try
        Else
            Call shabake()
            Exit Sub
        End If
        ' Reached only when both local connections opened.
        set_data.takkarbar = True
        dt = New DataTable
        dt = objDbfunctions.FunQry_Sys(" select id,name,database_name from shercat where id in (select max(id) from shercat)", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            id_shercat = Val(dt.Rows(0).Item(0).ToString)
            Frm_main.ToolStripStatusLabel19.Text = Trim(dt.Rows(0).Item(1).ToString)
            ' con stays on CalriRoRAD; the company's database is named for the queries that join it, as in shabake.
            DatabaseName = Trim(dt.Rows(0).Item(2).ToString)
        Else
            id_shercat = 0
            Frm_main.ToolStripStatusLabel19.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' NameFensaroSys must be set first, because takkarbar uses it both as the attach name and as
    ''' con_Sys's database. NoeShabake 1 selects network mode and any other value selects
    ''' single-user mode.
    ''' </summary>
    Public Sub setCon()
        NameFensaroSys = "CalriRoRADSys"
        mali_shardari_in_internet = GogareshJameMostagel
        If Fensaro.set_data.NoeShabake = 1 Then
            Call shabake()
        Else
            Call takkarbar()
        End If
        ' Reads the server time from ServerName, which is the host part from setting.ini in
        ' network mode or the local machine name in single-user mode.
        dRemoteDate = ClassGetDateServer.GetNetRemoteTOD(ServerName)
    End Sub
    ''' <summary>
    ''' Connections are opened before the licence check.
    ''' </summary>
    Private Sub Lode()
        Call setCon()
        Dim serialnum As Integer
        Dim s2, s3, s4 As String
        demo = False


        ' Prefills code and password with 1 so the user only has to press the button.
        If demo Then
            t1.Text = 1
            t3.Text = 1
            ButtonX3.Focus()
        End If
        If Not demo Then
            Dim filepath As String
            s2 = ""
            Try
                ' If the key or value is missing, the exception is swallowed and s2 stays empty,
                ' so the comparison below fails.
                Dim rootKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Municipality", True)
                s2 = rootKey.GetValue("Surface_4")
                rootKey.Close()
            Catch ex As Exception
            End Try
            ' The buffers are filled with 255 null characters for the API to write into, then cut
            ' at the first null it leaves.
            s4 = New String(Chr(0), 255)
            s3 = New String(Chr(0), 255)
            filepath = "c:\"
            GetVolumeInformation(filepath, s4, 255, serialnum, 0, 0, s3, 255)
            s4 = Strings.Left(s4, InStr(1, s4, Chr(0)) - 1)
            s3 = Strings.Left(s3, InStr(1, s3, Chr(0)) - 1)
            ' The C: volume serial is turned into hex (305419896 becomes "12345678"), prefixed,
            ' encrypted, and compared with the registry value; a mismatch opens Frm_test_karbar.
            If Trim(Encryptor.EncryptText("<licence-salt>" & Trim(Hex(serialnum)), "<licence-key>")) <> Trim(s2) Then
                Frm_test_karbar.ShowDialog()
            Else
                code_karbar = 1
                Try
                Catch ex As Exception
                End Try
            End If
            ' If no licence was accepted, the login form closes.
            If code_karbar = 0 Then
                Close()
            End If
        End If
    End Sub

    Private Sub Frm_vorod_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub Frm_vorod_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Switches the keyboard to Farsi so the fields take Persian input.
        InputLanguage.CurrentInputLanguage = InputLanguage.FromCulture(New System.Globalization.CultureInfo("Fa"))
        Call Lode()
    End Sub


    Private Sub Frm_vorod_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Focus is set in Shown rather than Load because the controls cannot take focus until the
        ' form is visible.
        Me.Focus()
        Me.t1.Focus()
    End Sub


   
    ''' <summary>
    ''' A form-level table that t1_TextChanged overwrites on each keystroke.
    ''' </summary>
    Dim dt As DataTable = New DataTable

    ''' <summary>
    ''' Each change looks up the user name for Val(t1.Text), so typing "7" queries code='7'; t2
    ''' shows the name or is cleared when no row matches.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        dt = objDbfunctions.FunQry_Sys("SELECT name FROM User_Sys where code='" & Val(t1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0).Item(0).ToString)

        Else
            t2.Text = ""


        End If

    End Sub

    Private Sub t1_KeyDown(sender As Object, e As KeyEventArgs) Handles t1.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If
    End Sub

    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown

        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Handled stops the Enter key from also being processed by t3.
            e.Handled = True
            ButtonX3.Focus()
        End If
    End Sub

   
End Class
