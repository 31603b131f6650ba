Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' The suite's text cipher: Triple DES keyed by the MD5 of the key text, the result as Base64
''' (the same cipher as 009's Encrypt, so a value one part writes the others read). Shared, as
''' the forms call it through a field they never fill (Form_Main_mali_a1, Form_Tanzimat1).
''' </summary>
Public Class Encrypt

    Private Shared Function Des(ByVal key As String) As TripleDESCryptoServiceProvider
        Using md5 As New MD5CryptoServiceProvider()
            Return New TripleDESCryptoServiceProvider() With {.Key = md5.ComputeHash(Encoding.UTF8.GetBytes(key)), .Mode = CipherMode.ECB}
        End Using
    End Function

    Public Shared Function EncryptText(ByVal text As String, ByVal key As String) As String
        Dim plain As Byte() = Encoding.UTF8.GetBytes(text & "")
        Using algo As TripleDESCryptoServiceProvider = Des(key)
            Return Convert.ToBase64String(algo.CreateEncryptor().TransformFinalBlock(plain, 0, plain.Length))
        End Using
    End Function

    Public Shared Function DecryptText(ByVal text As String, ByVal key As String) As String
        Dim cipher As Byte() = Convert.FromBase64String(text & "")
        Using algo As TripleDESCryptoServiceProvider = Des(key)
            Return Encoding.UTF8.GetString(algo.CreateDecryptor().TransformFinalBlock(cipher, 0, cipher.Length))
        End Using
    End Function

End Class
