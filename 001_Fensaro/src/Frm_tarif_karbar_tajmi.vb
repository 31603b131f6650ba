''' <summary>
''' The user's row of the consolidated reports (vorod_tajmi, whose flags SelbeTo reads after code, name and ramze).
''' </summary>
Public Class Frm_tarif_karbar_tajmi
    Inherits Frm_tarif_karbar_paye

    Public Sub New()
        Text = "کاربران گزارشات تجمیعی"
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "vorod_tajmi"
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
