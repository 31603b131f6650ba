''' <summary>
''' Form_Kh_Takhertarikhdaryafy: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Kh_Takhertarikhdaryafy
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Kh_Takhertarikhdaryafy"
        Text = "Form_Kh_Takhertarikhdaryafy"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
