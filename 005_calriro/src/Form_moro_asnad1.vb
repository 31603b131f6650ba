''' <summary>
''' Form_moro_asnad1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_moro_asnad1
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_moro_asnad1"
        Text = "Form_moro_asnad1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
