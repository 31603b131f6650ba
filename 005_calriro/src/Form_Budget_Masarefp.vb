''' <summary>
''' Form_Budget_Masarefp: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Budget_Masarefp
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Budget_Masarefp"
        Text = "Form_Budget_Masarefp"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
