''' <summary>
''' Frm_scand: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Frm_scand
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Frm_scand"
        Text = "Frm_scand"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
