Partial Class Form_sanad_ha1Del
    ''' <summary>Voucher date check, as Form_sanad_ha1a.chek_date, over the deleted-voucher table.</summary>
    Public Function chek_date(ByVal date_s As String) As Boolean
        Return SanadDateCheck.Check(date_s, "Sanad1Del", TextBox1.Text, TextBox2, Form_sanad_ha1a.TestControlDate())
    End Function

    ''' <summary>Next free voucher number in Sanad1Del, as Form_soratvazyat.max_cod does for its sheets.</summary>
    Public Function max_cod() As Integer
        Using cmd As New System.Data.SqlClient.SqlCommand("select max(code_s) from Sanad1Del where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)
            If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
            Return CInt(Val(If(cmd.ExecuteScalar(), "").ToString)) + 1
        End Using
    End Function
End Class
