''' <summary>
''' Form_bastan_hasabSh: closing the temporary accounts (بستن حساب های موقت) when NoeMali is not 3.
''' Form_bastan_hasabDeh does that job for every NoeMali (with the same TextBoxX2 for the voucher
''' number the voucher forms read), so it is that form.
''' </summary>
Public Class Form_bastan_hasabSh
    Inherits Form_bastan_hasabDeh
End Class
