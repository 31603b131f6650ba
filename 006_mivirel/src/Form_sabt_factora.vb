''' <summary>
''' Form_sabt_factora: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_sabt_factora
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_sabt_factora"
        Text = "Form_sabt_factora"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
