Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Reversible text encryption under a key: passwords (User_Sys.ramze), licence codes and the
''' product flags kept in shercat. The suite's text cipher (as calriro's, mivirel's, Miritor's and
''' 009's Encrypt, so a value one part writes the others read): Triple DES keyed by the MD5 of the
''' key text, ECB, the result as Base64. Text that is no such result decrypts to "".
''' </summary>
Public Class Encrypt
    Private Shared Function Cipher(ByVal key As String) As TripleDES
        Dim a As TripleDES = TripleDES.Create()
        Using md As MD5 = MD5.Create()
            a.Key = md.ComputeHash(Encoding.UTF8.GetBytes(key & ""))
        End Using
        a.Mode = CipherMode.ECB
        Return a
    End Function

    Public Shared Function EncryptText(ByVal text As String, ByVal key As String) As String
        Using a As TripleDES = Cipher(key), t As ICryptoTransform = a.CreateEncryptor()
            Dim b As Byte() = Encoding.UTF8.GetBytes(text & "")
            Return Convert.ToBase64String(t.TransformFinalBlock(b, 0, b.Length))
        End Using
    End Function

    Public Shared Function DecryptText(ByVal text As String, ByVal key As String) As String
        Try
            Dim b As Byte() = Convert.FromBase64String(Trim(text & ""))
            Using a As TripleDES = Cipher(key), t As ICryptoTransform = a.CreateDecryptor()
                Return Encoding.UTF8.GetString(t.TransformFinalBlock(b, 0, b.Length))
            End Using
        Catch ex As FormatException
            Return ""
        Catch ex As CryptographicException
            Return ""
        End Try
    End Function
End Class
