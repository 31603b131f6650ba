''' <summary>
''' Form_Entekhabe_Hesab_amar: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Entekhabe_Hesab_amar
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Entekhabe_Hesab_amar"
        Text = "Form_Entekhabe_Hesab_amar"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
