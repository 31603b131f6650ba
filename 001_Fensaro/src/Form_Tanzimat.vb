''' <summary>
''' The settings window of the customer list (Frm_ListMostariyan). Its callers only show it; nothing in the program tells what it holds.
''' </summary>
Public Class Form_Tanzimat
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "تنظیمات"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
