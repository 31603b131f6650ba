''' <summary>
''' Form_Amalkard_DaramadDeh: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Amalkard_DaramadDeh
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Amalkard_DaramadDeh"
        Text = "Form_Amalkard_DaramadDeh"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
