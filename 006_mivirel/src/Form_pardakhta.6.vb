Imports System.Data.SqlClient

Partial Public Class Form_pardakhta

    ''' <summary>The next free payment number of the fiscal year (code_p is stored as text).</summary>
    Private Function max_code() As Integer
        Return bozorgtarin("SELECT code_p FROM pardakht1 where salmali=@salmali") + 1
    End Function

    ''' <summary>The highest cheque line number of the fiscal year's payments (0 when none).</summary>
    Private Function max_code_chek() As Integer
        Return bozorgtarin("SELECT code_chek FROM pardakht2 where salmali=@salmali")
    End Function

    ' The largest number among the text values the query returns.
    Private Function bozorgtarin(ByVal sql As String) As Integer
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        Dim m As Integer = 0
        For Each row As DataRow In dt.Rows
            m = Math.Max(m, CInt(Val(row(0).ToString)))
        Next
        Return m
    End Function
End Class
