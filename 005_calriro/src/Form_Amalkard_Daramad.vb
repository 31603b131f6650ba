''' <summary>
''' Form_Amalkard_Daramad: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Amalkard_Daramad
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Amalkard_Daramad"
        Text = "Form_Amalkard_Daramad"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
