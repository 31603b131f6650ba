''' <summary>
''' Form_antazar_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_antazar_a
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_antazar_a"
        Text = "Form_antazar_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
