''' <summary>
''' The invoice print window of the customer list (Frm_ListMostariyan). Its callers only show it; nothing in the program tells what it holds.
''' </summary>
Public Class Form_PrintFactorDehA
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "چاپ فاکتور"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
