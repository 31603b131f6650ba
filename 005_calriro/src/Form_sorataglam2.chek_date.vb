Partial Class Form_sorataglam2
    ''' <summary>Sheet date check, as Form_soratvazyat.chek_date, over SoratAglam1.</summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        Return SanadDateCheck.Check(date_s, "SoratAglam1", TextBox1.Text, TextBox2, Form_sanad_ha1a.TestControlDate())
    End Function

    ''' <summary>Next free sheet number in SoratAglam1, as Form_soratvazyat.max_cod.</summary>
    Public Function max_cod() As Integer
        Return SanadDateCheck.MaxCode("SoratAglam1")
    End Function
End Class
