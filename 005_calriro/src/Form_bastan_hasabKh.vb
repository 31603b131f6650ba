''' <summary>
''' Form_bastan_hasabKh: closing the temporary accounts when NoeVorod is 1. Form_bastan_hasabKhB does
''' that job (with the same TextBoxX2 for the voucher number the voucher forms read), so it is that form.
''' </summary>
Public Class Form_bastan_hasabKh
    Inherits Form_bastan_hasabKhB
End Class
