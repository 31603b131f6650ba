Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible text encryption under a key: passwords (User_Sys.ramze), licence codes and the
''' product flags kept in shercat. The same text under the same key always gives the same
''' result, so stored values can be compared. AES-CBC; the AES key is SHA-256 of the key text
''' and the IV the MD5 of it; the result is Base64. Text that is no such result decrypts to "".
''' </summary>
Public Class Encrypt
    Private Shared Function Cipher(ByVal key As String) As Aes
        Dim a As Aes = Aes.Create()
        Dim k As Byte() = Encoding.UTF8.GetBytes(key & "")
        Using sha As SHA256 = SHA256.Create()
            a.Key = sha.ComputeHash(k)
        End Using
        Using md As MD5 = MD5.Create()
            a.IV = md.ComputeHash(k)
        End Using
        Return a
    End Function

    Public Shared Function EncryptText(ByVal text As String, ByVal key As String) As String
        Using a As Aes = Cipher(key), t As ICryptoTransform = a.CreateEncryptor()
            Dim b As Byte() = Encoding.UTF8.GetBytes(text & "")
            Return Convert.ToBase64String(t.TransformFinalBlock(b, 0, b.Length))
        End Using
    End Function

    Public Shared Function DecryptText(ByVal text As String, ByVal key As String) As String
        Try
            Dim b As Byte() = Convert.FromBase64String(Trim(text & ""))
            Using a As Aes = Cipher(key), t As ICryptoTransform = a.CreateDecryptor()
                Return Encoding.UTF8.GetString(t.TransformFinalBlock(b, 0, b.Length))
            End Using
        Catch ex As FormatException
            Return ""
        Catch ex As CryptographicException
            Return ""
        End Try
    End Function
End Class
