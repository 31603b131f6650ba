''' <summary>
''' Form_Entekhabe_groh_vabaste: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Entekhabe_groh_vabaste
    Inherits System.Windows.Forms.Form

    Public noe As Integer

    Public Sub New()
        Name = "Form_Entekhabe_groh_vabaste"
        Text = "Form_Entekhabe_groh_vabaste"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
