''' <summary>
''' Frm_ExportToexcelBodjeShora: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Frm_ExportToexcelBodjeShora
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Frm_ExportToexcelBodjeShora"
        Text = "Frm_ExportToexcelBodjeShora"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
