''' <summary>
''' Form_shomaregozari_dar_paya: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_shomaregozari_dar_paya
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_shomaregozari_dar_paya"
        Text = "Form_shomaregozari_dar_paya"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
