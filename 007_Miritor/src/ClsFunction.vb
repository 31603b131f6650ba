Imports System.Data.SqlClient

''' <summary>
''' Miritor's data layer, in the style of the suite's other ClsFunction (003, 008, calriro). Miritor
''' runs inside Fensaro and holds no connection of its own: the company and system databases are
''' Fensaro's open connections (Fensaro.set_data.con, con_Sys). The month helpers are DateFunction's.
''' </summary>
Public Class ClsFunction
    Inherits DateFunction

    Public strerr As String = ""

    Enum DataType
        [string]
        DataTable
        DataReader
        Int16
        Int32
        Int64
        [Integer]
        [Long]
        [Byte]
        [SByte]
        Desimal
        [Single]
    End Enum

    Private Shared Function Opened(ByVal con As SqlConnection) As SqlConnection
        If con.State <> ConnectionState.Open Then con.Open()
        Return con
    End Function

    ''' <summary>The company database.</summary>
    Public Shared Function setcon() As SqlConnection
        Return Opened(set_data.con)
    End Function

    ''' <summary>The system database.</summary>
    Public Shared Function setconsys() As SqlConnection
        Return Opened(Fensaro.set_data.con_Sys)
    End Function

    ''' <summary>
    ''' Runs the query on the connection: DataTable fills a table (a failing query gives an empty
    ''' one), DataReader returns the open reader, every other kind returns the first value.
    ''' </summary>
    Private Function Run(ByVal StrQuary As String, ByVal ObjResult As DataType, ByVal con As SqlConnection) As Object
        Select Case ObjResult
            Case DataType.DataTable
                Dim dtLocal As New DataTable
                Dim da As New SqlDataAdapter(StrQuary, con)
                Try
                    da.SelectCommand.CommandTimeout = 0
                    da.Fill(dtLocal)
                Catch ex As Exception
                    strerr = ex.ToString
                End Try
                Return dtLocal
            Case DataType.DataReader
                Return New SqlCommand(StrQuary, con).ExecuteReader
            Case Else
                Return New SqlCommand(StrQuary, con).ExecuteScalar
        End Select
    End Function

    Function FunQry(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, setcon())
    End Function

    Function FunQry_sys(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, setconsys())
    End Function

    ''' <summary>
    ''' The accounting tables (hasab_kol, markaz_hazene, ...): the payroll and the accounting of a
    ''' company share its database.
    ''' </summary>
    Function FunQry_mali(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, setcon())
    End Function

    ''' <summary>
    ''' FunQry's table, with (name, value) pairs as the query's parameters; a failing query gives
    ''' an empty table.
    ''' </summary>
    Function FunQry_param(ByVal StrQuary As String, ByVal ParamArray values() As Object) As DataTable
        Dim dtLocal As New DataTable
        Dim da As New SqlDataAdapter(StrQuary, setcon())
        For i As Integer = 0 To values.Length - 2 Step 2
            da.SelectCommand.Parameters.AddWithValue(CStr(values(i)), values(i + 1))
        Next
        Try
            da.SelectCommand.CommandTimeout = 0
            da.Fill(dtLocal)
        Catch ex As Exception
            strerr = ex.ToString
        End Try
        Return dtLocal
    End Function

    ''' <summary>
    ''' Runs stored procedure sp on the company database with its first n (name, value) pairs as
    ''' parameters and returns the rows it selects.
    ''' </summary>
    Function Exec_SP(ByVal n As Integer, ByVal sp As String, _
            Optional ByVal p1 As String = "", Optional ByVal v1 As Object = Nothing, _
            Optional ByVal p2 As String = "", Optional ByVal v2 As Object = Nothing, _
            Optional ByVal p3 As String = "", Optional ByVal v3 As Object = Nothing, _
            Optional ByVal p4 As String = "", Optional ByVal v4 As Object = Nothing) As DataTable
        Dim dt As New DataTable
        Dim cmd As New SqlCommand(sp, setcon())
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandTimeout = 0
        Dim names() As String = {p1, p2, p3, p4}
        Dim values() As Object = {v1, v2, v3, v4}
        For i As Integer = 0 To Math.Min(n, 4) - 1
            cmd.Parameters.AddWithValue(names(i), If(values(i), DBNull.Value))
        Next
        Try
            Dim da As New SqlDataAdapter(cmd)
            da.Fill(dt)
        Catch ex As Exception
            strerr = ex.ToString
        End Try
        Return dt
    End Function

    ''' <summary>Runs a statement on the company database in a transaction; True when it committed.</summary>
    Function funNonQry(ByVal StrQry As String) As Boolean
        Dim con As SqlConnection = setcon()
        Dim tr As SqlTransaction = con.BeginTransaction
        Try
            Dim cmdLocal As New SqlCommand(StrQry, con, tr)
            cmdLocal.ExecuteNonQuery()
            tr.Commit()
            Return True
        Catch ex As Exception
            strerr = ex.ToString
            Try
                tr.Rollback()
            Catch
            End Try
            Return False
        End Try
    End Function

    Public Shared Function GetFileSize(ByVal MyFilePath As String) As Long
        Return New IO.FileInfo(MyFilePath).Length
    End Function

    ''' <summary>
    ''' The condition with each Arabic/Persian spelling of ye and kaf, joined by "or", so a search
    ''' finds text typed with either keyboard.
    ''' </summary>
    Public Shared Function toPersianSQL(ByVal SQLstr As String) As String
        If SQLstr = "" Then Return ""
        Dim forms As New List(Of String)
        For Each ye As String In New String() {"ی", "ي"}
            For Each kaf As String In New String() {"ک", "ك"}
                Dim s As String = SQLstr.Replace("ي", ye).Replace("ی", ye).Replace("ك", kaf).Replace("ک", kaf).Trim
                If Not forms.Contains(s) Then forms.Add(s)
            Next
        Next
        If Not forms.Contains(SQLstr.Trim) Then forms.Insert(0, SQLstr.Trim)
        Return "(" & String.Join(" or ", forms.ToArray) & ")"
    End Function

    ''' <summary>Opens a new Excel workbook with the table's column names in row 1 and its rows below, and shows it.</summary>
    Public Shared Sub ExportToExcelDt(ByVal dt As DataTable, ByVal title As String)
        Dim xl As New Microsoft.Office.Interop.Excel.Application
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = xl.Workbooks.Add().ActiveSheet
        Dim r As Integer = 1
        If title <> "" Then
            sheet.Cells(r, 1) = title
            r += 1
        End If
        For c As Integer = 0 To dt.Columns.Count - 1
            sheet.Cells(r, c + 1) = dt.Columns(c).ColumnName
        Next
        For Each row As DataRow In dt.Rows
            r += 1
            For c As Integer = 0 To dt.Columns.Count - 1
                sheet.Cells(r, c + 1) = row(c).ToString
            Next
        Next
        xl.Visible = True
    End Sub

    Public Shared Sub ExportToExcel(ByVal dt As DataTable, ByVal title As String)
        ExportToExcelDt(dt, title)
    End Sub

    Public Shared Sub ExportToExcel3(ByVal dt As DataTable, ByVal title As String)
        ExportToExcelDt(dt, title)
    End Sub

    ''' <summary>The grid's visible columns, headed by their header text, as the grid shows them.</summary>
    Private Shared Function GridTable(ByVal dg As DataGridView) As DataTable
        Dim dt As New DataTable
        Dim cols As New List(Of DataGridViewColumn)
        For Each col As DataGridViewColumn In dg.Columns
            If col.Visible Then
                cols.Add(col)
                Dim name As String = col.HeaderText
                While dt.Columns.Contains(name)
                    name &= " "
                End While
                dt.Columns.Add(name)
            End If
        Next
        For Each row As DataGridViewRow In dg.Rows
            If row.IsNewRow Then Continue For
            Dim values As New List(Of Object)
            For Each col As DataGridViewColumn In cols
                values.Add(If(row.Cells(col.Index).FormattedValue, "").ToString)
            Next
            dt.Rows.Add(values.ToArray)
        Next
        Return dt
    End Function

    Public Shared Sub ExportToExcelKoli(ByVal dg As DataGridView, ByVal title As String)
        ExportToExcelDt(GridTable(dg), title)
    End Sub

    Public Shared Sub ExportToExceldgolde(ByVal dg As DataGridView)
        ExportToExcelDt(GridTable(dg), "")
    End Sub

    ''' <summary>The salary list the stored-results window shows.</summary>
    Public Shared Sub ExportToExcelFrm_M_gozaresh_Hogog_MKol()
        ExportToExcelDt(GridTable(Frm_M_gozaresh_Hogog_MKol.DataGridView1), "")
    End Sub

End Class
