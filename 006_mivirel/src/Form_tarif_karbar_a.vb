''' <summary>
''' Form_tarif_karbar_a: the warehouse users (vorod: code, name, password) of the suite's
''' Fensaro.Form_tarif_karbar_a, on this program's own connection; Form_karbara fills its code and
''' name boxes from the chosen row.
''' </summary>
Public Class Form_tarif_karbar_a
    Inherits Fensaro.Form_tarif_karbar_a

    ''' <summary>The code box (the first of the base form's boxes).</summary>
    Public ReadOnly Property TextBox1 As TextBox
        Get
            Return Controls.OfType(Of TextBox)()(0)
        End Get
    End Property

    ''' <summary>The name box (the second).</summary>
    Public ReadOnly Property TextBox2 As TextBox
        Get
            Return Controls.OfType(Of TextBox)()(1)
        End Get
    End Property

    Protected Overrides Function Connection() As SqlClient.SqlConnection
        Return ClsFunction.setcon()
    End Function
End Class
