Partial Class Form_sanad_ha1Del
    ''' <summary>Voucher date check, as Form_sanad_ha1a.chek_date, over the deleted-voucher table.</summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        Return SanadDateCheck.Check(date_s, "Sanad1Del", TextBox1.Text, TextBox2, Form_sanad_ha1a.TestControlDate())
    End Function

    ''' <summary>Next free voucher number in Sanad1Del, as Form_soratvazyat.max_cod does for its sheets.</summary>
    Public Function max_cod() As Integer
        Return SanadDateCheck.MaxCode("Sanad1Del")
    End Function
End Class
