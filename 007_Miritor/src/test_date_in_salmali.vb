Imports System.Data.SqlClient

''' <summary>Whether a Shamsi date "yyyy/mm/dd" lies in a fiscal year of the organisation's accounting (sal_mali).</summary>
Public Class test_date_in_salmali
    Public Shared Function test(ByVal tarikh As String) As Boolean
        If Not IsDate(shamsi_to_miliadi.tabdil(tarikh)) Then Return False
        Dim cmd As New SqlCommand("select count(*) from sal_mali where shoro<=@tarikh and payan>=@tarikh and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@tarikh", tarikh)
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
        Return Val(cmd.ExecuteScalar & "") > 0
    End Function
End Class
