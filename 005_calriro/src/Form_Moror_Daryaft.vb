''' <summary>
''' Form_Moror_Daryaft: a form other forms open; it holds the controls and values they set and read.
''' </summary>
Public Class Form_Moror_Daryaft
    Inherits System.Windows.Forms.Form


    Public Sub New()
        Name = "Form_Moror_Daryaft"
        Text = "Form_Moror_Daryaft"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
