''' <summary>
''' Form_salmalia: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_salmalia
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_salmalia"
        Text = "Form_salmalia"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
