''' <summary>
''' The user's row of the payroll (vorod_payroll: code and the password in Pas, as the password change writes it).
''' </summary>
Public Class Frm_tarif_karbar_hogog
    Inherits Frm_tarif_karbar_paye

    Public Sub New()
        Text = "کاربران حقوق و دستمزد"
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "vorod_payroll"
        End Get
    End Property

    Protected Overrides ReadOnly Property NameColumn() As String
        Get
            Return ""
        End Get
    End Property

    Protected Overrides ReadOnly Property PasColumn() As String
        Get
            Return "pas"
        End Get
    End Property

    Protected Overrides Function StoredPassword(ByVal pass As String) As String
        Return Encrypt.EncryptText(pass, "ENCRYPTION_KEY")
    End Function
End Class
