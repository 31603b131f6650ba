''' <summary>
''' Form_Tarif_Proje: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Tarif_Proje
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Tarif_Proje"
        Text = "Form_Tarif_Proje"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
