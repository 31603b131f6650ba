''' <summary>
''' The update list the About window (Frm_darbare) opens. Its callers only show it; nothing in the program tells what it holds.
''' </summary>
Public Class Frm_ListUpdate1
    Inherits System.Windows.Forms.Form

    Public Sub New()
        Text = "لیست به روز رسانی ها"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub
End Class
