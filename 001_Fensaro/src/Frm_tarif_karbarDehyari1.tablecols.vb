Partial Public Class Frm_tarif_karbarDehyari1
    ''' <summary>One access right of a user (one VorodAll row): system, menu, sub-menu and kind.</summary>
    Public Class tablecols
        Public Property IdKarbar As String
        Public Property Sys As String
        Public Property Menu As String
        Public Property ZirMenu As String
        Public Property Noe As String
    End Class
End Class
