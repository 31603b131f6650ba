''' <summary>
''' Frm_ExportToexcelBodjeShora: the main window's "ارسال به ایکسل" for the council variant
''' (set_narmafzar.NoeMali = 5). Nothing gives it more than Frm_ExportToexcelBodje1 does, so it is
''' that form and its exports under its own name.
''' </summary>
Public Class Frm_ExportToexcelBodjeShora
    Inherits Frm_ExportToexcelBodje1

    Public Sub New()
        Name = "Frm_ExportToexcelBodjeShora"
    End Sub
End Class
