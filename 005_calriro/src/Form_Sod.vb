''' <summary>
''' Form_Sod: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Sod
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Sod"
        Text = "Form_Sod"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
