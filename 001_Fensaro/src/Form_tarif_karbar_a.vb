Imports System.Data.SqlClient

''' <summary>
''' The user's row of the warehouse (its database's vorod table: code, name, ramze), which the
''' warehouse program signs in against; the password is stored as Translate gives it.
''' </summary>
Public Class Form_tarif_karbar_a
    Inherits Frm_tarif_karbar_paye

    Public Sub New()
        Text = "کاربران انبار و اموال"
    End Sub

    ''' <summary>
    ''' The warehouse's stored form of a password: the same text always gives the same result, so
    ''' the warehouse program compares it with what it stored.
    ''' </summary>
    Public Shared Function Translate(ByVal pass As String) As String
        Return Encrypt.EncryptText(pass & "", "Translate")
    End Function

    ''' <summary>A new entry: clears the user boxes.</summary>
    Public Sub ne()
        TextBox1.Clear()
        TextBox2.Clear()
        TextBox3.Clear()
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "vorod"
        End Get
    End Property

    Protected Overrides Function StoredPassword(ByVal pass As String) As String
        Return Translate(pass)
    End Function

    Protected Overrides Function Connection() As SqlConnection
        Return modPublic.con_Anbar
    End Function
End Class
