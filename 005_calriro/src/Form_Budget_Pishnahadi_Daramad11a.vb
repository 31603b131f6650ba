''' <summary>
''' Form_Budget_Pishnahadi_Daramad11a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Budget_Pishnahadi_Daramad11a
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Budget_Pishnahadi_Daramad11a"
        Text = "Form_Budget_Pishnahadi_Daramad11a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
