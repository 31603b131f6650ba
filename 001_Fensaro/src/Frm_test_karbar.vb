' Shows a machine identifier and checks a typed activation code against the encrypted form of a
' fixed prefix plus that identifier. On a match it creates HKCU\Software\Municipality, stores the
' encrypted C: volume serial there as Surface_4, and saves the code in the shercat table. It then
' sets Frm_vorod.code_karbar to 1 and closes. Option Compare Text makes this file's string
' comparisons case-insensitive.
Option Compare Text
Imports Microsoft.Win32

Public Class Frm_test_karbar
    ''' <summary>
    ''' One instance serves both the code check and the value written to the registry.
    ''' </summary>
    Private Encryptor As Encrypt = New Encrypt()
    Private Sub Form_test_karbar_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed


    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter only moves focus to Button1, so the user still has to click it.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.Button1
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        Me.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click


        ' Trim means a code of only spaces is treated as empty.
        If Trim(Me.TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد فعالسازی را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Try
            ' The expected code is EncryptText(prefix & trimmed TextBox1, key), trimmed, so it
            ' depends on whichever identifier Load put in TextBox1. Because of Option Compare
            ' Text, letter case is ignored. If encryption throws, the Catch reports the code as
            ' invalid.
            If Trim(Encryptor.EncryptText("SECRET_KEY" & Trim(TextBox1.Text), "SECRET_KEY")) <> Trim(Me.TextBox2.Text) Then
                Pmsgbox.ShowMessage(1, "کد فعالسازی نامعتبر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "کد فعالسازی نامعتبر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End Try
        Try
            Dim rk As RegistryKey
            rk = Registry.CurrentUser.OpenSubKey("Software", True)
            rk.CreateSubKey("Municipality")
            rk.Close()
        Catch ex As Exception
        End Try
        Try
            Dim rk As RegistryKey
            ' If this returns Nothing, SetValue throws and the outer Catch shows the invalid-code
            ' message.
            rk = Registry.CurrentUser.OpenSubKey("Software\Municipality", True)

            Dim VolumeSerialNumber, MaximumComponentLength, FileSystemFlags As Integer
            Dim VolumeName As String = New String(Chr(0), 255)
            Dim FileSystemNameBuffer As String = New String(Chr(0), 255)
            Dim RootPathName As String = "c:\"

            GetVolumeInformation(RootPathName, VolumeName, 255, _
        VolumeSerialNumber, MaximumComponentLength, FileSystemFlags, _
        FileSystemNameBuffer, 255)

            VolumeName = Microsoft.VisualBasic.Left(VolumeName, InStr(1, VolumeName, Chr(0), vbTextCompare) - 1)
            FileSystemNameBuffer = Microsoft.VisualBasic.Left(FileSystemNameBuffer, InStr(1, FileSystemNameBuffer, Chr(0), vbTextCompare) - 1)

            ' Always uses the volume serial, even when TextBox1 showed the drive serial.
            rk.SetValue("Surface_4", Trim(Encryptor.EncryptText("SECRET_KEY" & Trim(Hex(VolumeSerialNumber)), "SECRET_KEY")))
            rk.Close()
            ' Doubling single quotes keeps the code inside the SQL literal. With no WHERE clause,
            ' every row of shercat gets the value.
            objDbfunctions.FunQry_Sys("update shercat set sys='" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "کد فعالسازی نامعتبر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Me.Visible = False


        ' This value tells Frm_vorod that activation succeeded.
        Frm_vorod.code_karbar = 1
        Me.Close()
    End Sub

    Private Sub Form_test_karbar_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim VolumeSerialNumber, MaximumComponentLength, FileSystemFlags As Integer
        Dim Label As String = New String(Chr(0), 255)
        Dim SeialNum As String = New String(Chr(0), 255)
        Dim RootPathName As String = "c:\"

        GetVolumeInformation(RootPathName, Label, 255, _
    VolumeSerialNumber, MaximumComponentLength, FileSystemFlags, _
    SeialNum, 255)

        Label = Microsoft.VisualBasic.Left(Label, InStr(1, Label, Chr(0), vbTextCompare) - 1)
        SeialNum = Microsoft.VisualBasic.Left(SeialNum, InStr(1, SeialNum, Chr(0), vbTextCompare) - 1)

        ' If sysn is True, the identifier is Frm_vorod.GetDriveSerialNumber(). Otherwise it is the
        ' hex volume serial, e.g. 439041101 becomes "1A2B3C4D".
        If Frm_vorod.sysn = True Then
            Me.TextBox1.Text = Frm_vorod.GetDriveSerialNumber()
        Else
            Me.TextBox1.Text = Trim(Hex(VolumeSerialNumber))
        End If

        Me.TextBox2.Focus()
    End Sub

    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter

    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged


    End Sub
End Class
