''' <summary>
''' Form_moshakhasat_bank: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_moshakhasat_bank
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_moshakhasat_bank"
        Text = "Form_moshakhasat_bank"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
