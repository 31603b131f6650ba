''' <summary>
''' Frm_scan1: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Frm_scan1
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Frm_scan1"
        Text = "Frm_scan1"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
