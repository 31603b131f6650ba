''' <summary>
''' Form_entakhab_hasab_vabasteMarkazHazine2: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_hasab_vabasteMarkazHazine2
    Inherits System.Windows.Forms.Form

    Public shart As String = ""

    Public Sub New()
        Name = "Form_entakhab_hasab_vabasteMarkazHazine2"
        Text = "Form_entakhab_hasab_vabasteMarkazHazine2"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
