''' <summary>
''' Form_Budget_Pishnahadi_Refresh: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Budget_Pishnahadi_Refresh
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Budget_Pishnahadi_Refresh"
        Text = "Form_Budget_Pishnahadi_Refresh"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
