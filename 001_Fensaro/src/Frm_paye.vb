''' <summary>
''' The base form of the company forms (Frm_EP_Company1, Frm_EP_Address): a plain form they
''' build on; each sets up its own controls.
''' </summary>
Public Class Frm_paye
    Inherits System.Windows.Forms.Form
End Class
