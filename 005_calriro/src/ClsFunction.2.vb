Imports System.Data.SqlClient

Partial Public Class ClsFunction

    ''' <summary>True when the organisation's settings (samat.EmzaSanad) print signatures on vouchers.</summary>
    Function EmzaSanad() As Boolean
        Return SamatFlag("EmzaSanad")
    End Function

    ''' <summary>A yes/no column of the organisation's settings row (samat); False when unset.</summary>
    Function SamatFlag(ByVal column As String) As Boolean
        Dim cmd As New SqlCommand("select top 1 " & column & " from samat where code_a=@a and code_sh=@sh and code_b=@b and code_da=@da and code_dy=@dy", setcon())
        cmd.Parameters.AddWithValue("@a", set_data.code_a & "")
        cmd.Parameters.AddWithValue("@sh", set_data.code_sh & "")
        cmd.Parameters.AddWithValue("@b", set_data.code_b & "")
        cmd.Parameters.AddWithValue("@da", set_data.code_da & "")
        cmd.Parameters.AddWithValue("@dy", set_data.code_dy & "")
        Try
            Dim v As Object = cmd.ExecuteScalar
            Return v IsNot Nothing AndAlso Not IsDBNull(v) AndAlso CBool(v)
        Catch ex As Exception
            strerr = ex.ToString
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Runs the stored procedure with up to four named parameters (the first count of them) and
    ''' returns what it selects.
    ''' </summary>
    Function Exec_SP(ByVal count As Integer, ByVal name As String, ByVal p1 As String, ByVal v1 As Object, ByVal p2 As String, ByVal v2 As Object,
                     ByVal p3 As String, ByVal v3 As Object, ByVal p4 As String, ByVal v4 As Object) As DataTable
        Dim cmd As New SqlCommand(name, setcon())
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0
        Dim ps() As String = {p1, p2, p3, p4}
        Dim vs() As Object = {v1, v2, v3, v4}
        For i As Integer = 0 To Math.Min(count, 4) - 1
            cmd.Parameters.AddWithValue(ps(i), vs(i))
        Next
        Dim dt As New DataTable
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            strerr = ex.ToString
        End Try
        Return dt
    End Function

    ''' <summary>Shows the grid's columns and rows in a new Excel workbook, the title in the first row when given.</summary>
    Public Shared Sub ExportToExcelKoli(ByVal grid As DataGridView, ByVal title As String)
        Dim dt As New DataTable
        For Each col As DataGridViewColumn In grid.Columns
            If col.Visible Then dt.Columns.Add(If(col.HeaderText = "", col.Name, col.HeaderText), GetType(Object))
        Next
        For Each row As DataGridViewRow In grid.Rows
            If row.IsNewRow Then Continue For
            Dim values As New List(Of Object)
            For Each col As DataGridViewColumn In grid.Columns
                If col.Visible Then values.Add(row.Cells(col.Index).Value)
            Next
            dt.Rows.Add(values.ToArray)
        Next
        ToExcel(dt, title, "", "")
    End Sub

    ''' <summary>Shows a ledger table in a new Excel workbook, headed by the title and the account's name and code.</summary>
    Public Shared Sub ExportToExceDaftar(ByVal dt As DataTable, ByVal title As String, ByVal name As String, ByVal code As String)
        ToExcel(dt, title, name, code)
    End Sub

    Private Shared Sub ToExcel(ByVal dt As DataTable, ByVal title As String, ByVal name As String, ByVal code As String)
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Dim wb = xl.Workbooks.Add
        Dim ws = wb.Sheets(1)
        Dim r As Integer = 1
        Dim head As String = Trim(title & " " & name & " " & code)
        If head <> "" Then
            ws.Cells(r, 1) = head
            r += 1
        End If
        For c As Integer = 0 To dt.Columns.Count - 1
            ws.Cells(r, c + 1) = dt.Columns(c).ColumnName
        Next
        For Each row As DataRow In dt.Rows
            r += 1
            For c As Integer = 0 To dt.Columns.Count - 1
                ws.Cells(r, c + 1) = If(IsDBNull(row(c)), "", row(c))
            Next
        Next
        xl.Visible = True
    End Sub

End Class
