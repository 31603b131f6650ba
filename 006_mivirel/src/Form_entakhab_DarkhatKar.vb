''' <summary>
''' Form_entakhab_DarkhatKar: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_DarkhatKar
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_entakhab_DarkhatKar"
        Text = "Form_entakhab_DarkhatKar"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
