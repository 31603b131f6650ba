''' <summary>
''' The user's row of the integrated system (vorod_yekparche).
''' </summary>
Public Class Frm_tarif_karbar_yekparche
    Inherits Frm_tarif_karbar_paye

    Public Sub New()
        Text = "کاربران سامانه یکپارچه"
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "vorod_yekparche"
        End Get
    End Property

    Protected Overrides ReadOnly Property PasColumn() As String
        Get
            Return "ramze"
        End Get
    End Property

    Protected Overrides Function StoredPassword(ByVal pass As String) As String
        Return Encrypt.EncryptText(pass, "ENCRYPTION_KEY")
    End Function
End Class
