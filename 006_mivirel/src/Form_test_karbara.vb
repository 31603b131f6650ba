Imports Microsoft.Win32

''' <summary>
''' Form_test_karbara: the activation dialog Form_voroda opens when this machine's registry value
''' (HKCU\Software\acc, Surface_2) does not match its volume serial. It shows the user code (the
''' serial in hex); an activation code that matches it is stored there and lets the sign-in go on
''' (Form_voroda.code_karbar = 1). Any other code is refused.
''' </summary>
Public Class Form_test_karbara
    Inherits System.Windows.Forms.Form

    Private Encryptor As New Encrypt()
    Friend WithEvents TextBox1 As New TextBox With {.ReadOnly = True, .Location = New Point(20, 20), .Width = 250}
    Friend WithEvents TextBox2 As New TextBox With {.Location = New Point(20, 55), .Width = 250}
    Friend WithEvents Button1 As New Button With {.Text = "فعالسازی", .Location = New Point(20, 95), .Width = 120}
    Friend WithEvents Button2 As New Button With {.Text = "خروج", .Location = New Point(150, 95), .Width = 120}

    Public Sub New()
        Name = "Form_test_karbara"
        Text = "فعالسازی نرم افزار"
        ClientSize = New Size(400, 140)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        Controls.AddRange({TextBox1, TextBox2, Button1, Button2,
                           New Label With {.Text = "کد کاربر", .Location = New Point(280, 23)},
                           New Label With {.Text = "کد فعالسازی", .Location = New Point(280, 58)}})
    End Sub

    Private Function Serial() As String
        Dim pos As Integer
        Fensaro.VolumeSerial.GetVolumeInformation("c:\", New String(Chr(0), 255), 255, pos, 0, 0, New String(Chr(0), 255), 255)
        Return Trim(Hex(pos))
    End Function

    Private Sub Form_test_karbara_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        TextBox1.Text = Serial()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        If Trim(Encryptor.EncryptText("ali" + TextBox1.Text, "ali")) <> Trim(TextBox2.Text) Then
            MessageBox.Show("کد فعالسازی نامعتبر می باشد")
            Exit Sub
        End If
        Dim rk As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\acc")
        rk.SetValue("Surface_2", Trim(TextBox2.Text))
        rk.Close()
        Form_voroda.code_karbar = 1
        Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Close()
    End Sub
End Class
