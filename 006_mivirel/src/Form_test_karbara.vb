''' <summary>
''' Form_test_karbara: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_test_karbara
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_test_karbara"
        Text = "Form_test_karbara"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
