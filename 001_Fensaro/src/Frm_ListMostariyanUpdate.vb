''' <summary>
''' The customers' update list of the customer list (Frm_ListMostariyan). Its callers only show it; nothing in the program tells what it holds.
''' </summary>
Public Class Frm_ListMostariyanUpdate
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "به روز رسانی مشتریان"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
