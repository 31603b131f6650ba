''' <summary>
''' Form_show: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_show
    Inherits System.Windows.Forms.Form

    Public shomare_sanad As String = ""

    Public Sub New()
        Name = "Form_show"
        Text = "Form_show"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
