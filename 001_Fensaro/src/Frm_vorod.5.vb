' Reads three lines from setting.ini and uses the third to choose between Takkarbar and ShabakeA,
' then starts TestUpdate on its own thread. It compares a value stored under
' HKCU\Software\Municipality with an encrypted form of the C: volume serial number. On a mismatch
' with a nonzero third line, it checks the first row of the sys column in shercat against two
' encrypted values, and otherwise shows Frm_test_karbar. If code_karbar is still 0, the form
' closes. Finally it adds columns to shercat and User_Sys and queries sanad1 with a date built
' from the connection string.
Option Compare Text

Imports Microsoft.Win32

Partial Public Class Frm_vorod
    Inherits System.Windows.Forms.Form

    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents ButtonX3 As DevComponents.DotNetBar.ButtonX

    Dim Encryptor As Encrypt
    Public code_karbar As Integer
    Public buffer As String
    Public NameFensaroSys As String
    Public sysn As Boolean

    Dim s1, s2, s3 As String
    ''' <summary>
    ''' Uses late-bound FileSystemObject on the drive holding Application.StartupPath. A drive that
    ''' is not ready gives -1, which "X2" formats as FFFFFFFF.
    ''' </summary>
    Public Function GetDriveSerialNumber() As String
        Dim InstOfFSO As Integer
        Dim objDrive, ScriptFSO As Object
        ScriptFSO = CreateObject("Scripting.FileSystemObject")
        objDrive = ScriptFSO.GetDrive(ScriptFSO.GetDriveName(Application.StartupPath))
        If objDrive.IsReady Then
            InstOfFSO = objDrive.SerialNumber
        Else
            InstOfFSO = -1
        End If
        Return InstOfFSO.ToString("X2")
    End Function

    Private Sub Lode()

        ' These are cleared first so that a missing or short file leaves them empty. LineInput
        ' past the end throws, and the Catch still releases file number 1.
        s1 = ""
        s2 = ""
        s3 = ""

        Try
            buffer = Environment.CurrentDirectory
            Dim MyPath As String = Environ("WinDir")
            FileOpen(1, buffer & "\setting.ini", OpenMode.Input, OpenAccess.Read)
            s1 = LineInput(1)
            s2 = LineInput(1)
            s3 = LineInput(1)
            FileClose(1)
        Catch ex As Exception
            FileClose(1)
        End Try

        NameFensaroSys = s2
        modPublic.mali_shardari_in_internet = False
        ' Option Compare Text makes this match case-insensitive.
        If NameFensaroSys = "Fensaro_SysDabirkhane" Then modPublic.mali_shardari_in_internet = True

        ' Val reads leading digits, so "1" selects 1, while an empty or missing third line gives
        ' 0.
        If Val(s3) = 0 Then
            NoeShabake = 0
            Takkarbar()
        Else
            NoeShabake = 1
            ShabakeA()
        End If
        Frm_tanzimatFensaro1.dt_show()
        ' TestUpdate runs in parallel, so Lode carries on without waiting for it.
        Dim updateThread As New System.Threading.Thread(AddressOf TestUpdate)
        updateThread.Start()

        set_data.demo = False
        If set_data.demo = True Then
            t1.Text = 1
            t3.Text = 1
            ButtonX3.Focus()
        End If
        sysn = False
        If set_data.demo = False Then
            Dim myBuffer As String = ""

            Try
                Dim objRegKey_Set As RegistryKey
                objRegKey_Set = Registry.CurrentUser.OpenSubKey("Software\Municipality", True)
                ' If the key or value is missing, the exception is swallowed and myBuffer stays
                ' empty or Nothing, so the comparison below fails.
                myBuffer = objRegKey_Set.GetValue("Surface_4")
                objRegKey_Set.Close()
            Catch ex As Exception
            End Try
            ' These are 255-character null-filled buffers for GetVolumeInformation; the text is
            ' then cut at the first null.
            Dim VolumeName As String = New String(Chr(0), 255)
            Dim FileSystemName As String = New String(Chr(0), 255)
            Dim VolSerialNumber As Integer
            Call GetVolumeInformation("c:\", VolumeName, 255, VolSerialNumber, 0, 0, FileSystemName, 255)

            VolumeName = Strings.Left(VolumeName, InStr(1, VolumeName, Chr(0), vbTextCompare) - 1)
            FileSystemName = Strings.Left(FileSystemName, InStr(1, FileSystemName, Chr(0), vbTextCompare) - 1)

            ' Hex gives uppercase digits without leading zeros, for example serial 6699 becomes
            ' "1A2B". Both sides are trimmed before comparing.
            If Trim(Encryptor.EncryptText("KEY_PLACEHOLDER" + Trim(Hex(VolSerialNumber)), "KEY_PLACEHOLDER")) <> Trim(myBuffer) Then
                If Val(s3) <> 0 Then
                    sysn = True
                    Dim dt As New DataTable
                    ' This ensures the sys column exists before it is read. Only the first row of
                    ' shercat is examined.
                    objDbfunctions.FunQry_Sys(" ALTER TABLE shercat  ADD   sys  [nvarchar](200) NOT NULL DEFAULT('')", ClsFunction.DataType.DataTable)
                    dt = objDbfunctions.FunQry_Sys("select  sys from shercat ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        If Trim(Encryptor.EncryptText("MASTER_CODE_PLACEHOLDER", "KEY_PLACEHOLDER")) = Trim(dt.Rows(0)(0).ToString) Then
                            code_karbar = 1
                        ElseIf Trim(Encryptor.EncryptText("KEY_PLACEHOLDER" + GetDriveSerialNumber, "KEY_PLACEHOLDER")) = Trim(dt.Rows(0)(0).ToString) Then
                            code_karbar = 1

                        Else
                            Frm_test_karbar.ShowDialog()
                        End If

                    Else
                        Frm_test_karbar.ShowDialog()
                    End If
                Else
                    Frm_test_karbar.ShowDialog()

                End If
            Else
                ' A registry match grants access without any database check.
                code_karbar = 1
                Try
                Catch ex As Exception
                End Try
            End If

            If code_karbar = 0 Then
                Close()
            End If
        End If
        ' SetDatabase and the three ALTERs share one Try, so an exception in any of them skips the
        ' ones after it.
        Try
            SetDatabase()
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[shercat] ADD [Count] [binary] (50) NOT NULL CONSTRAINT [DF_shercat_Count] DEFAULT ((0))", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[shercat] ADD [pishfarz] [bit]  NOT NULL CONSTRAINT [DF_shercat_pishfarz] DEFAULT ((0))", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_Sys("ALTER TABLE [dbo].[User_Sys] ADD [Flag] [int]    NOT NULL CONSTRAINT [DF_User_Sys_Flag] DEFAULT ((0))", ClsFunction.DataType.DataTable)
        Catch ex As Exception

        End Try

        ' The cutoff is "139" plus the first character of the connection string, then set_mah of
        ' the remaining characters, then "/01". For example, "305" gives "1393/" + set_mah(5) +
        ' "/01". Convert.ToInt32 throws if those characters are not numeric.
        dt = objDbfunctions.FunQry("select date_s from sanad1 where date_s>='139" + Mid(System.Configuration.ConfigurationManager.ConnectionStrings("DefaultConnection").ConnectionString, 1, 1) + "/" + ClsFunction.set_mah(Convert.ToInt32(Mid(System.Configuration.ConfigurationManager.ConnectionStrings("DefaultConnection").ConnectionString, 2))) + "/01'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
        End If

        AllowUpgradesDate = ""
        DatePoshtibani = ""

        ' dt_show runs again here, after database setup and after the two values above have been
        ' cleared.
        Frm_tanzimatFensaro1.dt_show()


    End Sub
End Class
