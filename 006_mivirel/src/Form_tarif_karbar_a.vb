''' <summary>
''' Form_tarif_karbar_a: the warehouse users (vorod: code, name, password) of the suite's
''' Fensaro.Form_tarif_karbar_a, on this program's own connection; Form_karbara fills its code and
''' name boxes from the chosen row.
''' </summary>
Public Class Form_tarif_karbar_a
    Inherits Fensaro.Form_tarif_karbar_a

    Protected Overrides Function Connection() As SqlClient.SqlConnection
        Return ClsFunction.setcon()
    End Function
End Class
