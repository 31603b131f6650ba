Imports System.Data.SqlClient
Imports System.Text.RegularExpressions

''' <summary>
''' Parameterised statements on the company database for the forms written from their callers: the
''' chosen year (@salmali) and unit (@code_a .. @code_dy) that a statement names are set_data's;
''' further values come as name/value pairs.
''' </summary>
Partial Public Class ClsFunction

    Public Shared Function ParamTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim t As New DataTable
        Using da As New SqlDataAdapter(ParamCommand(sql, values))
            da.Fill(t)
        End Using
        Return t
    End Function

    Public Shared Function ParamExec(ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Return ParamCommand(sql, values).ExecuteNonQuery()
    End Function

    ''' <summary>The first value of the first row, or Nothing.</summary>
    Public Shared Function ParamValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Dim t As DataTable = ParamTable(sql, values)
        If t.Rows.Count = 0 OrElse IsDBNull(t.Rows(0)(0)) Then Return Nothing
        Return t.Rows(0)(0)
    End Function

    Friend Shared Function ParamCommand(ByVal sql As String, ByVal values() As Object) As SqlCommand
        Dim cmd As New SqlCommand(sql, setcon())
        cmd.CommandTimeout = 0
        For i As Integer = 0 To values.Length - 2 Step 2
            cmd.Parameters.AddWithValue(CStr(values(i)), If(values(i + 1), DBNull.Value))
        Next
        Dim unit() As Object = {"@salmali", CInt(Val(set_data.id_salmali)), "@code_a", set_data.code_a, "@code_sh", set_data.code_sh,
                                "@code_b", set_data.code_b, "@code_da", set_data.code_da, "@code_dy", set_data.code_dy}
        For i As Integer = 0 To unit.Length - 2 Step 2
            If Not cmd.Parameters.Contains(CStr(unit(i))) AndAlso Regex.IsMatch(sql, unit(i) & "\b", RegexOptions.IgnoreCase) Then
                cmd.Parameters.AddWithValue(CStr(unit(i)), If(unit(i + 1), ""))
            End If
        Next
        Return cmd
    End Function

    ''' <summary>The unit filter of a table's rows, for a statement's WHERE.</summary>
    Public Const UnitWhere As String = " code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
End Class
