Option Compare Text
Imports System.Data.SqlClient
' db_show of Form_Kh_moro_Daramad1 (review of income slips), called by Form_kh_filter_Daramad after
' it has built its condition (Shart) and by Form_sabt_sanada after a slip is posted.
Partial Public Class Form_Kh_moro_Daramad1

    ''' <summary>
    ''' Lists the income-slip headers (daramad_show) of the fiscal year and company that the filter
    ''' form's condition keeps, by number.
    ''' </summary>
    Public Sub db_show()
        Dim cmd As New SqlCommand("select * from daramad_show where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & If(Form_kh_filter_Daramad.Shart, "") & " order by code_d", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", CStr(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        Dim dt As New DataTable
        Call New SqlDataAdapter(cmd).Fill(dt)
        GridEX1.DataSource = dt
    End Sub

End Class
