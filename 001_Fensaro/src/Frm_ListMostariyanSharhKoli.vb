''' <summary>
''' The general notes of the customer list (Frm_ListMostariyan). Its callers only show it; nothing in the program tells what it holds.
''' </summary>
Public Class Frm_ListMostariyanSharhKoli
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "شرح کلی"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
