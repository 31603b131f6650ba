''' <summary>
''' Form_Search_Hesab: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Search_Hesab
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Search_Hesab"
        Text = "Form_Search_Hesab"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
