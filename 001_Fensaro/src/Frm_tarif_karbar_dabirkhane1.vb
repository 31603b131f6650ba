''' <summary>
''' The user's row of the secretariat (vorod_dabirkhane: code and the password in Pas, as the password change writes it), and the user's post in the organisation (t7) that the signature form shows.
''' </summary>
Public Class Frm_tarif_karbar_dabirkhane1
    Inherits Frm_tarif_karbar_paye

    ''' <summary>The user's post in the organisation.</summary>
    Friend WithEvents t7 As New TextBox

    Public Sub New()
        Text = "کاربران دبیرخانه"
        ClientSize = New Size(360, 180)
        Dim l As New Label With {.Text = "پست سازمانی", .Location = New Point(250, 105), .Size = New Size(100, 20)}
        t7.Location = New Point(20, 102)
        t7.Size = New Size(220, 22)
        ButtonSave.Top = 135
        Controls.Add(l)
        Controls.Add(t7)
    End Sub

    Protected Overrides ReadOnly Property TableName() As String
        Get
            Return "vorod_dabirkhane"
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
