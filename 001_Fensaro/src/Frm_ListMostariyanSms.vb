''' <summary>
''' The text-message window of the customer list (Frm_ListMostariyan). Its callers only show it; nothing in the program tells what it holds.
''' </summary>
Public Class Frm_ListMostariyanSms
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "ارسال پیامک"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
