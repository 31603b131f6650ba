''' <summary>
''' Form_entakhab_hasab_vabaste11: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_hasab_vabaste11
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_entakhab_hasab_vabaste11"
        Text = "Form_entakhab_hasab_vabaste11"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
