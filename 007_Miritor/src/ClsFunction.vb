Imports System.Data.SqlClient

''' <summary>
''' Miritor's data layer: calriro's ClsFunction (company and system databases, Fensaro's open
''' connections) with the two calls the payroll forms add: FunQry_mali on the accounting tables, which
''' live in the same company database, and Exec_SP, which runs a stored procedure with up to four
''' parameters (the first argument says how many) and returns its rows.
''' </summary>
Public Class ClsFunction
    Inherits calriro.ClsFunction

    Function FunQry_mali(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return FunQry(StrQuary, ObjResult)
    End Function

    Function Exec_SP(ByVal count As Integer, ByVal name As String, ByVal p1 As String, ByVal v1 As Object, ByVal p2 As String, ByVal v2 As Object, _
                     ByVal p3 As String, ByVal v3 As Object, ByVal p4 As String, ByVal v4 As Object) As DataTable
        Dim cmd As New SqlCommand(name, setcon())
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0
        Dim names() As String = {p1, p2, p3, p4}
        Dim values() As Object = {v1, v2, v3, v4}
        For i As Integer = 0 To Math.Min(count, 4) - 1
            cmd.Parameters.AddWithValue(names(i), If(values(i), DBNull.Value))
        Next
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(cmd)
        da.Fill(dt)
        Return dt
    End Function
End Class
