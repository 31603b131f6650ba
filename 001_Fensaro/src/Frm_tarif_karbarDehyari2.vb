''' <summary>
''' The user's row of the village accounting (calriro signs in against Vorod_dehyari: code and ramze, the password encrypted under "alid" as the main window passes it).
''' </summary>
Public Class Frm_tarif_karbarDehyari2
    Inherits Frm_tarif_karbar_paye

    Public Sub New()
        Text = "کاربران حسابداری دهیاری"
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "Vorod_dehyari"
        End Get
    End Property

    Protected Overrides ReadOnly Property PasColumn() As String
        Get
            Return "ramze"
        End Get
    End Property

    Protected Overrides Function StoredPassword(ByVal pass As String) As String
        Return Encrypt.EncryptText(pass, "alid")
    End Function
End Class
