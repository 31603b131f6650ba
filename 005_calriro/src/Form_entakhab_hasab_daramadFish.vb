''' <summary>
''' Form_entakhab_hasab_daramadFish: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_entakhab_hasab_daramadFish
    Inherits System.Windows.Forms.Form

    Public id_chek As String = ""

    Public Sub New()
        Name = "Form_entakhab_hasab_daramadFish"
        Text = "Form_entakhab_hasab_daramadFish"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
