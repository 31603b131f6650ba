''' <summary>
''' Form_entakhab_goroh_kala_a: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_goroh_kala_a
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_entakhab_goroh_kala_a"
        Text = "Form_entakhab_goroh_kala_a"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
