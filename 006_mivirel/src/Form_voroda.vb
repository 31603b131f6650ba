' Runs the login window for the stock and asset system. On load it connects to SQL Server using
' the server name in setting.ini. It then checks a per-machine registry value against a value
' derived from the C: volume serial, and brings the database schema up to the current version
' through SetDatabase. Typing a numeric user code looks the user up in vorod and shows the row's
' first column. The login button checks the code and the translated password, disables each
' Form_main menu item that a permission column denies, fills the fiscal-year and user labels,
' increments the user's Flag and shows Form_main. The shared connection con must be opened by
' shabake before the lookup and login handlers run, and only selectedSystem 3 enables the input
' boxes.
Imports mivirel.modPublic
Imports Fensaro.set_data
Imports System.Data.SqlClient
Imports Microsoft.Win32

Public Class Form_voroda
    Dim falag As Integer = 0
    ''' <summary>
    ''' Set to the current working directory each time the login button is pressed; public so other
    ''' forms can read it.
    ''' </summary>
    Public directory As String
    ''' <summary>
    ''' Working directory captured by shabake and tak_karbar; setting.ini and the data files are
    ''' looked for under it.
    ''' </summary>
    Dim Buffer As String
    ''' <summary>
    ''' Server name, read from the first line of setting.ini by shabake.
    ''' </summary>
    Dim sting1 As String = ""
    ''' <summary>
    ''' Shared encryptor that derives the value compared with the registry entry Surface_2.
    ''' </summary>
    Dim Encryptor As New Encrypt()
    ''' <summary>
    ''' Becomes 1 when the registry value matches the volume-derived value. If it is still 0 after
    ''' the Form_test_karbara dialog returns, the login form closes.
    ''' </summary>
    Public code_karbar As Integer
    Private Const vbAPINull As Integer = 0          ' NULL Pointer.
    Private Const ODBC_ADD_DSN As Short = 1         ' Add data source
    Declare Auto Function SkinStartW Lib "appface.dll" Alias "SkinStartW" (ByVal SkinFile As String, ByVal nDefWinType As Integer, ByVal CheckSum As String, ByVal nType As Integer, ByVal hInstance As Integer, ByVal nLen As Integer) As Boolean
    Declare Function SkinStart Lib "appface.dll" (ByVal SkinFile As String, ByVal nDefWinType As Integer, ByVal CheckSum As String, ByVal nType As Integer, ByVal hInstance As Integer, ByVal nLen As Integer) As Boolean
    Declare Auto Sub SkinRemove Lib "appface.dll" ()
    Private Declare Function GetComputerName Lib "kernel32" Alias "GetComputerNameA" (ByVal lpBuffer As String, ByRef nSize As Integer) As Integer
    ' kernel32's GetVolumeInformationA, through Fensaro's VolumeSerial, which also answers where
    ' kernel32 is missing (Mono on Linux: this machine's id).
    Private Function GetVolumeInformation(ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Integer, ByRef lpVolumeSerialNumber As Integer, ByRef lpMaximumComponentLength As Integer, ByRef lpFileSystemFlags As Integer, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Integer) As Integer
        Return Fensaro.VolumeSerial.GetVolumeInformation(lpRootPathName, lpVolumeNameBuffer, nVolumeNameSize, lpVolumeSerialNumber, lpMaximumComponentLength, lpFileSystemFlags, lpFileSystemNameBuffer, nFileSystemNameSize)
    End Function
    Private Declare Function SQLConfigDataSource Lib "ODBCCP32.DLL" Alias "SQLConfigDataSource" (ByVal hwndParent As Int32, ByVal ByValfRequest As Int32, ByVal lpszDriver As String, ByVal lpszAttributes As String) As Int32

    Public demo As Boolean = False

   ''' <summary>
   ''' Single connection shared by the code lookup, the login query and the version insert in
   ''' SetDatabase; shabake opens it, and none of those handlers reopens it.
   ''' </summary>
   Public con As New SqlClient.SqlConnection

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()
    End Sub
    ''' <summary>
    ''' Handles keys in the user code box TextBox3: Down or Enter moves to the password box with its
    ''' text selected.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Up returns to the code box and Enter or Down moves to the login button, so the keyboard path
    ''' runs code, password, login.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = ButtonX1
        End If

    End Sub
    Private Sub Button1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox2
            TextBox2.SelectAll()
        End If
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = Button2
        End If
    End Sub
    ''' <summary>
    ''' Up targets TextBox1, but TextBox1_Enter passes focus straight on to ButtonX1, so the net
    ''' move is to the login button.
    ''' </summary>
    Private Sub Button2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox1
            TextBox1.SelectAll()
        End If
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = ButtonX1
        End If
    End Sub
    ''' <summary>
    ''' Opens con against the server named in setting.ini, then runs the machine check. A failure
    ''' reading the file or opening the connection shows an error and closes the form.
    ''' </summary>
    Private Sub shabake()
        Dim h As String

        Try
            demo = False
            Buffer = CurDir()
            Dim strWorkDir = Environ("WinDir")

            ' Only the first line of setting.ini is read, and it becomes the server part of the
            ' connection string. For example, a line MYSERVER\SQLEXPRESS gives
            ' server=MYSERVER\SQLEXPRESS.
            FileOpen(1, Buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read, OpenShare.Default)
            sting1 = LineInput(1)
            FileClose(1)

            Me.ActiveControl = TextBox3
            ' Uses SQL Server authentication, with the database name taken from Fensaro.set_data.
            con.ConnectionString = "server=" & sting1 & "; database=" & Fensaro.set_data.DatabaseNameAnbar & " ;user id = fensaro ; password= DB_PASSWORD_PLACEHOLDER"
            con.Open()
        Catch ex As System.Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
            Exit Sub

        End Try

        h = ""
        Try
            Dim regkey As RegistryKey

            ' If Software\acc is missing, OpenSubKey returns Nothing and the GetValue call throws.
            ' The empty Catch then leaves h as an empty string, which fails the comparison below.
            regkey = Registry.CurrentUser.OpenSubKey("Software\acc", True)
            h = regkey.GetValue("Surface_2")
            regkey.Close()
        Catch ex As System.Exception
        End Try
        Dim nam As String
        ' Pre-filled with 255 null characters so the call has a buffer to write into; the size
        ' argument matches this length.
        nam = New String(Chr(0), 255)
        Dim nam2 As String
        nam2 = New String(Chr(0), 255)
        Dim pos, mac, name2 As Integer
        ' The check below reads only the volume serial, returned in pos; the other outputs are
        ' collected but not compared.
        GetVolumeInformation("c:" & "\", nam, 255, pos, mac, name2, nam2, 255)
        ' Cuts each buffer at its first null. InStr gives the 1-based position, so subtracting 1
        ' keeps just the characters before it.
        nam = Microsoft.VisualBasic.Left(nam, InStr(1, nam, Chr(0), CompareMethod.Binary) - 1)
        nam2 = Microsoft.VisualBasic.Left(nam2, InStr(1, nam2, Chr(0), CompareMethod.Binary) - 1)
        ' The serial is turned into hex, prefixed and encrypted, then compared trimmed with the
        ' registry value. For example, serial 305419896 gives Hex 12345678, so the text encrypted
        ' is ali12345678. A mismatch opens Form_test_karbara modally.
        If Trim(Encryptor.EncryptText("ali" + Trim(Hex(pos)), "ali")) <> Trim(h) Then
            Form_test_karbara.ShowDialog()
        Else
            code_karbar = 1
        End If
        ' A value of 0 here means neither the match above nor the dialog set the flag, so the
        ' login form closes.
        If code_karbar = 0 Then
            Close()
        End If
    End Sub
    ''' <summary>
    ''' Local-instance counterpart of shabake. It connects to SQLEXPRESS on this computer with
    ''' Windows authentication, attaches the database files from the data folder, reconnects to that
    ''' database and runs the same machine check.
    ''' </summary>
    Private Sub tak_karbar()
        Buffer = CurDir()
        Try
            con.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS ;integrated security=true "
            con.Open()
        Catch ex As System.Exception
            ' Without a reachable local instance the method returns quietly, with con still closed
            ' and no message shown.
            Exit Sub
        End Try
        Try
            Dim cmd As New SqlCommand
            cmd.Connection = con
            ' Attaches mivirel.mdf and its log from the data folder under the working directory.
            ' The empty Catch absorbs any error, such as the database already being attached, so
            ' the reconnect below still runs.
            cmd.CommandText = "EXEC sp_attach_db @dbname = @dbname,  @filename1 = @filename1,  @filename2 = @filename2"
            cmd.Parameters.AddWithValue("@dbname", DatabaseNameAnbar)
            cmd.Parameters.AddWithValue("@filename1", Buffer & "\data\mivirel.mdf")
            cmd.Parameters.AddWithValue("@filename2", Buffer & "\data\mivirel_Log.ldf")
            cmd.ExecuteNonQuery()
        Catch ex As System.Exception

        End Try
        Try
            ' Closed so that the connection string can be replaced, since ADO.NET does not allow
            ' changing ConnectionString on an open connection.
            con.Close()
        Catch ex As System.Exception

        End Try
        Try
            ' Reopens with the database named, so later queries run against the attached database.
            con.ConnectionString = "server=" & My.Computer.Name & "\SQLEXPRESS" & "; database=" & Fensaro.set_data.DatabaseNameAnbar & " ;integrated security=true "
            con.Open()
        Catch ex As System.Exception
            Pmsgbox.ShowMessage(1, "شبکه به پایگاه داده دسترسی ندارد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.Close()
            Exit Sub

        End Try
        ' With demo True nothing is checked; otherwise the same registry and volume-serial check
        ' as in shabake runs.
        If demo = True Then
        Else
            Dim h As String
            h = ""

            Try
                Dim regkey As RegistryKey

                regkey = Registry.CurrentUser.OpenSubKey("Software\acc", True)
                h = regkey.GetValue("Surface_2")
                regkey.Close()
            Catch ex As System.Exception
            End Try
            Dim nam As String
            nam = New String(Chr(0), 255)
            Dim nam2 As String
            nam2 = New String(Chr(0), 255)
            Dim pos, mac, name2 As Integer
            GetVolumeInformation("c:" & "\", nam, 255, pos, mac, name2, nam2, 255)
            nam = Microsoft.VisualBasic.Left(nam, InStr(1, nam, Chr(0), CompareMethod.Binary) - 1)
            nam2 = Microsoft.VisualBasic.Left(nam2, InStr(1, nam2, Chr(0), CompareMethod.Binary) - 1)
            If Trim(Encryptor.EncryptText("ali" + Trim(Hex(pos)), "ali")) <> Trim(h) Then
                Form_test_karbara.ShowDialog()
            Else
                code_karbar = 1
            End If
            If code_karbar = 0 Then
                Close()
            End If
        End If
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        demo = False
        ' Trial limit: if g_anbar_m1 or havale_a1 holds more than 20 non-null values in the
        ' counted column, the expiry message is shown and the form closes.
        If demo = True Then
            Dim dt1, dt2 As New DataTable
            dt1 = objDbfunctions.FunQry("select count(sabt)  from g_anbar_m1", ClsFunction.DataType.DataTable)
            dt2 = objDbfunctions.FunQry("select count(date)  from havale_a1", ClsFunction.DataType.DataTable)
            If Val(dt1.Rows(0).Item(0).ToString) > 20 Or Val(dt2.Rows(0).Item(0).ToString) > 20 Then
                Pmsgbox.ShowMessage(1, "مهلت نسخه آزمایشی نرم افزار تمام شده لطفا جهت خرید نسخه اصلی با شرکت آرتا سیستم تماس بگیرید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.Close()
                Exit Sub
            End If
        End If
        ' shabake runs before SetDatabase because SetDatabase's version insert goes through con,
        ' which shabake opens.
        shabake()


        SetDatabase()
    End Sub
    ''' <summary>
    ''' Versioned schema upgrade keyed on the row in Soft_Version. If the stored version already
    ''' equals the current version string it returns at once. Otherwise it records that version and
    ''' applies each schema change inside its own Try.
    ''' </summary>
    Public Sub SetDatabase()
        Dim dt1 As New DataTable
        Try

            dt1 = objDbfunctions.FunQry(" select version from Soft_Version   ", ClsFunction.DataType.DataTable)

        Catch ex As Exception
            ' A failing select is taken to mean Soft_Version does not exist yet, so the table is
            ' created with an empty-string default and queried again.
            objDbfunctions.FunQry(" CREATE TABLE [dbo].[Soft_Version](" & _
                                          "[version] [nvarchar](50) NOT NULL" & _
                                      ") ON [PRIMARY] " & _
                                      "ALTER TABLE [dbo].[Soft_Version] ADD  DEFAULT ('') FOR [version]  ", ClsFunction.DataType.DataTable)

            dt1 = objDbfunctions.FunQry(" select version from Soft_Version   ", ClsFunction.DataType.DataTable)


        End Try

        ' For an empty table, the current version is inserted through con and the method carries
        ' on to the changes below, just as for an older version.
        If dt1.Rows.Count < 1 Then
            Dim cmd As New SqlCommand
            cmd.Connection = con
            cmd.CommandText = " insert into Soft_Version  (version) values(@version)  "

            cmd.Parameters.AddWithValue("@version", "1395/6")
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception

            End Try

        Else
            ' Compared after Trim; only an exact match skips the upgrade.
            If Trim(dt1.Rows(0).Item(0).ToString) = "1395/6" Then

                Exit Sub

            End If
        End If


        ' Marks every row with the current version before the changes run, so the next start skips
        ' them even if some of them failed.
        objDbfunctions.FunQry(" update Soft_Version set version ='1395/6'    ", ClsFunction.DataType.DataTable)

        dt1 = objDbfunctions.FunQry(" select version from Soft_Version   ", ClsFunction.DataType.DataTable)

        Try
            ' Each ALTER or CREATE below has its own empty Catch, so a failing statement, for
            ' example one adding a column that already exists, does not stop the rest.
            objDbfunctions.FunQry(" ALTER TABLE vorod  ADD Flag  int  NOT NULL DEFAULT(0) ", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try
        Try
            ' The table and its view share one Try: if CREATE TABLE fails, the view statement is
            ' not attempted.
            objDbfunctions.FunQry(" CREATE TABLE [dbo].[FrmFlag](" & _
                                "[CodeKarbar] [int] NOT NULL," & _
                                "[FrmName] [nvarchar](50) NOT NULL," & _
                                "[code] [nvarchar](50) NOT NULL," & _
                                "[salmali] [int] NOT NULL," & _
                                "CONSTRAINT [PK_FrmFlag] PRIMARY KEY CLUSTERED " & _
                                "(" & _
                                "[CodeKarbar] ASC," & _
                                "[FrmName] ASC," & _
                                "[code] ASC," & _
                                "[salmali] ASC" & _
                                ")WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY]" & _
                                ") ON [PRIMARY]", ClsFunction.DataType.DataTable)
            ' The view adds the user's name from vorod to each FrmFlag row by joining on the user
            ' code.
            objDbfunctions.FunQry(" CREATE VIEW [dbo].[FrmFlagShow] AS " & _
                                    "SELECT        dbo.FrmFlag.CodeKarbar, dbo.vorod.name AS NameKarbar, dbo.FrmFlag.FrmName, dbo.FrmFlag.code, dbo.FrmFlag.salmali " & _
                                    " FROM            dbo.FrmFlag INNER JOIN  " & _
                                    " dbo.vorod ON dbo.FrmFlag.CodeKarbar = dbo.vorod.code ", ClsFunction.DataType.DataTable)

        Catch ex As Exception

        End Try

        Try
            objDbfunctions.FunQry("ALTER TABLE [dbo].[sabt_asnad] ADD [Bazsazikardex] [bit] NOT NULL CONSTRAINT [DF_sabt_asnad_Bazsazikardex] DEFAULT ((1))", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try
        Try
            objDbfunctions.FunQry("ALTER TABLE [dbo].[sabt_asnad] ADD [CopyMabHavale] [bit] NOT NULL CONSTRAINT [DF_sabt_asnad_CopyMabHavale] DEFAULT ((1))", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try
        Try


            ' Redefines g_anbar so each line also carries its amount, mab_v times tadad, and the
            ' first code_h from havale_a2 with the same year, store, receipt and item codes. Rows
            ' whose store has no name are filtered out.
            objDbfunctions.FunQry("ALTER VIEW [dbo].[g_anbar] AS " & _
            "SELECT        dbo.g_anbar1.salmali, dbo.g_anbar1.code_a, dbo.anbar.name, dbo.g_anbar1.code_g, dbo.g_anbar1.date, dbo.g_anbar2.r, dbo.g_anbar2.code_k, dbo.g_anbar2.code_g_k, dbo.g_anbar2.code_m_k, " & _
            " dbo.kala.name2, dbo.g_anbar2.tadad, dbo.g_anbar2.mab_v, dbo.g_anbar1.sabt, dbo.kala.vahad, dbo.g_anbar1.falag, dbo.g_anbar2.mab_v * dbo.g_anbar2.tadad AS mab_k," & _
            " dbo.g_anbar1.sum_k,  " & _
            " dbo.g_anbar1.sharh, dbo.g_anbar2.sh_darkhast, dbo.g_anbar2.sh_amval, dbo.g_anbar2.havale_moshatgim, dbo.g_anbar1.noe,  (SELECT        TOP (1) code_h     FROM            dbo.havale_a2   " & _
            "WHERE        (salmali = dbo.g_anbar2.salmali) AND (code_a = dbo.g_anbar2.code_a) AND (sh_gabz = dbo.g_anbar2.code_g) AND (code_k_k = dbo.g_anbar2.code_g_k) AND" & _
            "      (code_m_k = dbo.g_anbar2.code_m_k)) AS code_h" & _
            " FROM            dbo.anbar RIGHT OUTER JOIN " & _
            " dbo.g_anbar1 LEFT OUTER JOIN " & _
            " dbo.g_anbar2 ON dbo.g_anbar1.noe = dbo.g_anbar2.noe AND dbo.g_anbar1.salmali = dbo.g_anbar2.salmali AND dbo.g_anbar1.code_a = dbo.g_anbar2.code_a AND  " & _
            " dbo.g_anbar1.code_g = dbo.g_anbar2.code_g LEFT OUTER JOIN  " & _
            " dbo.kala ON dbo.g_anbar2.code_g_k = dbo.kala.code1 AND dbo.g_anbar2.code_m_k = dbo.kala.code2 AND dbo.g_anbar2.salmali = dbo.kala.salmali ON dbo.anbar.code = dbo.g_anbar2.code_a AND    " & _
            " dbo.anbar.salmali = dbo.g_anbar2.salmali" & _
            " WHERE        (dbo.anbar.name IS NOT NULL)", ClsFunction.DataType.DataTable)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Fires on every change of the code box. A non-empty code is looked up in vorod and the first
    ''' column of the matching row goes into TextBox1; no match or an empty box clears it. TextBox1
    ''' later decides where focus goes after a failed login and names the user in Form_main.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox3.Text <> "" Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = con
            da.SelectCommand.CommandText = "SELECT * FROM vorod where code=@code "
            da.SelectCommand.Parameters.AddWithValue("@code", TextBox3.Text)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "vorod")

            If ds.Tables("vorod").Rows.Count > 0 Then
                TextBox1.Text = Trim(ds.Tables("vorod").Rows(0).Item(0).ToString)
            Else
                TextBox1.Text = ""
            End If

            ds = Nothing
            da = Nothing
        Else
            TextBox1.Text = ""
        End If

    End Sub

    Private Sub Form1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Closing the login form also closes Form_antazar_a.
        Form_antazar_a.Close()

    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        ' TextBox1 is display only: entering it moves focus on to the login button.
        Me.ActiveControl = ButtonX1
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress

        ' Keeps the code box numeric. Any key that is not a digit or Backspace is replaced with
        ' character 0, which suppresses it.
        If Not IsNumeric(e.KeyChar) Then
            If e.KeyChar <> ChrW(Keys.Back) Then
                e.KeyChar = ChrW(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates code and password, then sets up Form_main for this user: permission-based menu
    ''' disabling, fiscal-year and user labels, FrmFlag cleanup, the Flag counter, and finally
    ''' Form_main.Show.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim da As SqlDataAdapter
        Dim ds As DataSet
            directory = CurDir()
            da = New SqlDataAdapter
            ds = New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = con
            da.SelectCommand.CommandText = "SELECT * FROM vorod where code=@code and ramze=@ramze"
            da.SelectCommand.Parameters.AddWithValue("@code", TextBox3.Text)
            ' The typed password is trimmed and passed through Form_tarif_karbar_a.Translate, so
            ' it is matched against vorod.ramze in translated form.
            da.SelectCommand.Parameters.AddWithValue("@ramze", Fensaro.Form_tarif_karbar_a.Translate(Trim(TextBox2.Text)))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "vorod")
            Dim dv1 As New DataView(ds.Tables("vorod"))
            dv1.Sort = "code"
            falag = 0
            ' The query already filters on both code and password, so Find returns -1 exactly when
            ' no row matched. The Sort set above is what Find searches on.
            Dim x2 As Integer = dv1.Find(TextBox3.Text)
            If x2 < 0 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' An empty name box means the code itself was not found, so focus returns to the
                ' code box; otherwise focus goes to the password box.
                If Trim(TextBox1.Text) = "" Then
                    Me.ActiveControl = TextBox3
                Else
                    Me.ActiveControl = TextBox2

                End If
                Exit Sub
            End If
            Dim dt As New DataTable
            ' The first 24 permission columns are read by position below, so their order in this
            ' select list must match the Item indexes. Each False disables one Form_main menu
            ' entry, and nothing here re-enables an entry.
            dt = objDbfunctions.FunQry(" SELECT  shercat,sal_mali,anbar,vahed, kala, hasab, tarif_karbar, takhir_ramz, tahia_poshtiban, bazyabi_poshtiban, bazkardan_gofl, gabz_riali, havale_riali, entagal_anbar, gabz_amval,havale_amval,forosh_amval, mojode_aval, kardaks, gozaresh_anbardari, daftar_anbar, daftar_amval ,mojode_a_d_a,mojode_a_d_a_v,entagalamval,DarkhastKar, DarKastKharid,DarkhastKala FROM vorod where code=" & Val(TextBox3.Text) & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                If dt.Rows(0).Item(0) = False Then
                    Form_main.moshakhasat_shercat.Enabled = False
                End If
                If dt.Rows(0).Item(1) = False Then
                    Form_main.sal_mali.Enabled = False

                End If
                If dt.Rows(0).Item(2) = False Then
                    Form_main.anbar.Enabled = False

                End If
                If dt.Rows(0).Item(3) = False Then
                    Form_main.vahad_kala.Enabled = False
                End If
                If dt.Rows(0).Item(4) = False Then
                    Form_main.tarif_kala.Enabled = False
                End If
                If dt.Rows(0).Item(5) = False Then

                    Form_main.tarif_sarfasl.Enabled = False
                End If
                If dt.Rows(0).Item(6) = False Then

                    Form_main.tarif_karbar.Enabled = False
                End If
                If dt.Rows(0).Item(7) = False Then
                    Form_main.tagiir_ramze_karbar.Enabled = False
                End If
                If dt.Rows(0).Item(8) = False Then

                    Form_main.تهیهنسخهشتیبانToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(9) = False Then
                    Form_main.بازیابینسخهپشتیبانToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(10) = False Then
                    Form_main.ریستشبکهToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(11) = False Then
                    Form_main.حوالهانبارمقداریToolStripMenuItem1.Enabled = False

                End If
                If dt.Rows(0).Item(12) = False Then
                    Form_main.حوالهانبارریالیToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(13) = False Then
                    Form_main.انتقالبینانبارهاToolStripMenuItem1.Enabled = False
                End If
                If dt.Rows(0).Item(14) = False Then
                    Form_main.قبضاموالToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(15) = False Then
                    Form_main.حوالهاموالToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(16) = False Then
                    Form_main.فروشاموالToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(17) = False Then
                    Form_main.موجودیاولدورهریالیToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(18) = False Then
                    Form_main.کاردکسکالاToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(19) = False Then
                    Form_main.گزارشانبارداریToolStripMenuItem1.Enabled = False
                End If
                If dt.Rows(0).Item(20) = False Then
                    Form_main.دفترانبارToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(21) = False Then
                    Form_main.گزارشاموالToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item(22) = False Then
                    Form_main.موجودیاولدورهمقداریToolStripMenuItem1.Enabled = False
                End If
                If dt.Rows(0).Item(23) = False Then
                    Form_main.موجودیاولدورهاموالواحدهاToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item("entagalamval") = False Then
                    Form_main.نقلوانتقالاموالبینواحدهاToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item("DarkhastKar") = False Then
                    Form_main.درخواستکارToolStripMenuItem.Enabled = False
                End If
                ' DarKastKharid and DarkhastKala each control two menu items.
                If dt.Rows(0).Item("DarKastKharid") = False Then
                    Form_main.درخواستخریدToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item("DarKastKharid") = False Then
                    Form_main.درخواستخریدToolStripMenuItem1.Enabled = False
                End If
                If dt.Rows(0).Item("DarkhastKala") = False Then
                    Form_main.درخواستکالاازانبارToolStripMenuItem.Enabled = False
                End If
                If dt.Rows(0).Item("DarkhastKala") = False Then
                    Form_main.درخواستکالاازانبارToolStripMenuItem1.Enabled = False
                End If
            End If
        ' Returns a row only if the same row holds both the latest payan and the highest code. For
        ' example, if code 2 has an earlier payan than code 1, no row comes back and the
        ' fiscal-year labels keep their existing text.
        da.SelectCommand.CommandText = " SELECT code,name  FROM sal_mali where payan=( SELECT max(payan)  FROM sal_mali ) and code=( SELECT max(code)  FROM sal_mali )"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "salmali")
        If ds.Tables("salmali").Rows.Count > 0 Then

            Form_main.ToolStripTextBox5.Text = "سال مالی :" + Trim(ds.Tables("salmali").Rows(0).Item(1).ToString)
            Form_main.TextBox5.Text = Trim(ds.Tables("salmali").Rows(0).Item(0).ToString)
            Form_main.ToolStripStatusLabel5.Text = "سال مالی :" + Trim(ds.Tables("salmali").Rows(0).Item(1).ToString)

        End If
        Form_main.ToolStripTextBox3.Text = "کاربر :" + RTrim(TextBox1.Text)
        Form_main.ToolStripStatusLabel3.Text = "کاربر :" + RTrim(TextBox1.Text)
        ' Form_main receives the connection string of the already-open con.
        Form_main.TextBox1.Text = con.ConnectionString
        ' Removes this user's FrmFlag rows at login.
        objDbfunctions.FunQry(" delete  from FrmFlag where  CodeKarbar =" & Val(Me.TextBox3.Text) & "  ", ClsFunction.DataType.DataTable)
        ' Increments the user's Flag counter in vorod.
        objDbfunctions.FunQry(" update vorod set Flag=Flag+1   where code='" & Val(TextBox3.Text) & "' ", ClsFunction.DataType.DataTable)
        ' Read from the row fetched before the update, so FlagKarbar holds the value before the
        ' increment: a stored 4 yields 4 while the table now holds 5.
        FlagKarbar = ds.Tables("vorod").Rows(0).Item("Flag").ToString.Trim()


        Form_main.Show()

        ds = Nothing
        da = Nothing
    End Sub


    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Number of the chosen system button; the code and password boxes are enabled only when it is
    ''' 3.
    ''' </summary>
    Dim selectedSystem As Integer = 0
    Private Sub Form_voroda_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Always starts in system 3, the one this login serves, before the fields are cleared.
        selectedSystem = 3
        If selectedSystem = 3 Then
            GroupPanel2.Text = "سیستم انبارداری و اموال "
        End If
        reset()
    End Sub
    ''' <summary>
    ''' Enables or disables the inputs according to selectedSystem, clears the code, name and
    ''' password, and puts the cursor in the code box.
    ''' </summary>
    Public Sub reset()
        If selectedSystem = 3 Then
            TextBox3.Enabled = True
            TextBox2.Enabled = True
        Else
            TextBox3.Enabled = False
            TextBox2.Enabled = False
        End If
        TextBox3.Clear()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Focus()
    End Sub
    Private Sub ButtonX12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX12.Click
        ' Each system button sets its own number and title and calls reset, which disables login
        ' for any number except 3.
        selectedSystem = 1
        GroupPanel2.Text = "سیستم حسابداری مالی"
        reset()
    End Sub

    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        selectedSystem = 2
        GroupPanel2.Text = "سیستم بازرگانی"
        reset()
    End Sub

    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        ' Returns to system 3, the only choice that re-enables the code and password boxes.
        selectedSystem = 3
        GroupPanel2.Text = "سیستم انبارداری و اموال"
        reset()
    End Sub

    Private Sub ButtonX55_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX55.Click
        selectedSystem = 4
        GroupPanel2.Text = "سیستم خزانه داری "
        reset()
    End Sub

    Private Sub ButtonX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX11.Click
        selectedSystem = 5
        GroupPanel2.Text = "سیستم صنعتی"
        reset()
    End Sub

    Private Sub ButtonX14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX14.Click
        selectedSystem = 6
        GroupPanel2.Text = "سیستم حقوق ودستمزد"
        reset()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        selectedSystem = 7
        GroupPanel2.Text = "سیستم شهرداری"
        reset()
    End Sub

    Private Sub ButtonX17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX17.Click
        selectedSystem = 8
        GroupPanel2.Text = "سیستم چاپ چک"
        reset()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        selectedSystem = 9
        GroupPanel2.Text = "سیستم فروشگاهی"
        reset()
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        selectedSystem = 10
        GroupPanel2.Text = "سیستم دو سطحی"
        reset()
    End Sub

    Private Sub ButtonX18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX18.Click
        selectedSystem = 11
        GroupPanel2.Text = "سیستم دبیرخانه"
        reset()
    End Sub

    Private Sub ButtonX13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX13.Click
        selectedSystem = 12
        GroupPanel2.Text = "سیستم حسابداری مالی"
        reset()
    End Sub

    Private Sub ButtonX16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX16.Click
        selectedSystem = 13
        GroupPanel2.Text = "سیستم حسابداری مالی"
        reset()
    End Sub

    Private Sub ButtonX8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX8.Click
        selectedSystem = 14
        GroupPanel2.Text = "سیستم حسابداری مالی"
        reset()
    End Sub

    Private Sub ButtonX95_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX95.Click
        selectedSystem = 15
        GroupPanel2.Text = "سیستم حسابداری مالی"
        reset()
    End Sub

    Private Sub ButtonX15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX15.Click
        selectedSystem = 16
        GroupPanel2.Text = "سیستم حسابداری مالی"
        reset()
    End Sub

End Class
