Imports System.Data.SqlClient

Partial Public Class M_Frm_As_Pardakht_alalhasab
    ''' <summary>The next advance-payment code of the fiscal year and organisation (1 for the first).</summary>
    Public Function max_code() As Integer
        Dim cmd As New SqlCommand("select isnull(max(code),0) from p_As_Pardakht_alalhasab where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", id_salmali)
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Return CInt(Val(cmd.ExecuteScalar & "")) + 1
    End Function
End Class
