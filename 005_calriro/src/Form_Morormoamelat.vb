''' <summary>
''' Form_Morormoamelat: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Morormoamelat
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Morormoamelat"
        Text = "Form_Morormoamelat"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
