''' <summary>
''' Form_Motamem_Budge: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Motamem_Budge
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Motamem_Budge"
        Text = "Form_Motamem_Budge"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
