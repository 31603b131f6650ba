''' <summary>
''' Form_Sanad_EkhtetamyDeh: the village's closing voucher (سند اختتامیه, NoeMali 3), the same job
''' as Form_Sanad_Ekhtetamy; the voucher windows read its own TextBoxX2 while it is visible.
''' </summary>
Public Class Form_Sanad_EkhtetamyDeh
    Inherits Form_Sanad_Ekhtetamy

    Public Sub New()
        Name = "Form_Sanad_EkhtetamyDeh"
    End Sub
End Class
