''' <summary>
''' Form_entakhab_hasab1a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_hasab1a
    Inherits System.Windows.Forms.Form

    Public noe As Integer
    Public noeSanad As Integer

    Public Sub New()
        Name = "Form_entakhab_hasab1a"
        Text = "Form_entakhab_hasab1a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
