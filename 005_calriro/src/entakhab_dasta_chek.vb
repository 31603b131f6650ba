''' <summary>
''' entakhab_dasta_chek: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class entakhab_dasta_chek
    Inherits System.Windows.Forms.Form

    Public code_g As String = ""
    Public code_k As String = ""
    Public code_m As String = ""
    Public code_t As String = ""
    Public code_t2 As String = ""

    Public Sub New()
        Name = "entakhab_dasta_chek"
        Text = "entakhab_dasta_chek"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
