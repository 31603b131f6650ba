''' <summary>
''' Form_Budget_Pishnahadi_Hazine_Jari11: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Budget_Pishnahadi_Hazine_Jari11
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Budget_Pishnahadi_Hazine_Jari11"
        Text = "Form_Budget_Pishnahadi_Hazine_Jari11"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
