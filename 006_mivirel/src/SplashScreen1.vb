''' <summary>
''' SplashScreen1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class SplashScreen1
    Inherits System.Windows.Forms.Form

    Public noe As Integer

    Public Sub New()
        Name = "SplashScreen1"
        Text = "SplashScreen1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
