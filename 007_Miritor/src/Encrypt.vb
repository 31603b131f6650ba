Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The suite's text cipher as 009's Encrypt holds it (Triple DES keyed by the MD5 of the key text,
''' Base64 text): A_Frm_sal_mali stores and reads the fiscal-year share flags through it.
''' </summary>
Public Class Encrypt
    Private Function Des(ByVal key As String) As TripleDESCryptoServiceProvider
        Using md5 As New MD5CryptoServiceProvider()
            Return New TripleDESCryptoServiceProvider With {.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(key)), .Mode = CipherMode.ECB}
        End Using
    End Function

    Public Function EncryptText(ByVal text As String, ByVal key As String) As String
        Dim plain As Byte() = Encoding.UTF8.GetBytes(text)
        Using d As TripleDESCryptoServiceProvider = Des(key)
            Return Convert.ToBase64String(d.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
        End Using
    End Function

    Public Function DecryptText(ByVal text As String, ByVal key As String) As String
        Dim cipher As Byte() = Convert.FromBase64String(text)
        Using d As TripleDESCryptoServiceProvider = Des(key)
            Return Encoding.UTF8.GetString(d.CreateDecryptor().TransformFinalBlock(cipher, 0, cipher.Length))
        End Using
    End Function
End Class
