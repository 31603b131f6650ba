Imports System.Data.SqlClient
Imports System.IO
Imports System.Text

''' <summary>
''' The main program's query helper, in the style of the other parts' ClsFunction: one query
''' function per database (company, system, warehouse), giving a DataTable, a reader or a single
''' value as asked.
''' </summary>
Public Class ClsFunction

    Public strerr As String = ""
    Dim tr As SqlTransaction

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

    ''' <summary>Runs a query on the given connection and returns what ObjResult asks for.</summary>
    Private Shared Function Run(ByVal StrQuary As String, ByVal ObjResult As DataType, ByVal con As SqlConnection) As Object
        Select Case ObjResult
            Case DataType.DataReader
                Return New SqlCommand(StrQuary, con).ExecuteReader
            Case DataType.DataTable
                Dim dtLocal As New DataTable
                Dim da As New SqlDataAdapter(StrQuary, con)
                Try
                    da.SelectCommand.CommandTimeout = 0
                    da.Fill(dtLocal)
                Catch ex As Exception
                End Try
                Return dtLocal
            Case Else
                Return New SqlCommand(StrQuary, con).ExecuteScalar
        End Select
    End Function

    ''' <summary>The chosen company's database.</summary>
    Function FunQry(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, set_data.con)
    End Function

    ''' <summary>The system database.</summary>
    Function FunQry_Sys(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, set_data.con_Sys)
    End Function

    ''' <summary>The company database through the upload connection.</summary>
    Function FunQryErsal(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, set_data.conErsal)
    End Function

    ''' <summary>
    ''' The system database on a connection of its own, for work that runs beside the forms
    ''' (the update check at start runs on another thread).
    ''' </summary>
    Function FunQry_SysErsal(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Dim c As New SqlConnection(set_data.con_Sys.ConnectionString)
        If ObjResult = DataType.DataReader Then
            c.Open()
            Return New SqlCommand(StrQuary, c).ExecuteReader(CommandBehavior.CloseConnection)
        End If
        Using c
            Return Run(StrQuary, ObjResult, c)
        End Using
    End Function

    ''' <summary>The warehouse database.</summary>
    Function FunQryAnbar(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, modPublic.con_Anbar)
    End Function

    ''' <summary>Runs a command on the company database in a transaction; False (and strerr) on failure.</summary>
    Function funNonQry(ByVal StrQry As String) As Boolean
        Dim Res As Boolean = False
        Try
            If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
            tr = set_data.con.BeginTransaction
            Dim cmdLocal As New SqlCommand(StrQry, set_data.con, tr)
            cmdLocal.ExecuteNonQuery()
            tr.Commit()
            Res = True
        Catch ex As Exception
            strerr = ex.ToString
            Try
                tr.Rollback()
            Catch ex2 As Exception
            End Try
        End Try
        Return Res
    End Function

    ''' <summary>
    ''' Runs a T-SQL script file on the company database, batch by batch (batches end at lines
    ''' holding only GO). A missing file does nothing.
    ''' </summary>
    Sub Execute_SqlScript(ByVal path As String)
        If Not File.Exists(path) Then Exit Sub
        If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
        Dim batch As New StringBuilder
        Dim lines As New List(Of String)(File.ReadAllLines(path))
        lines.Add("GO")
        For Each line As String In lines
            If line.Trim.ToUpperInvariant = "GO" Then
                If batch.ToString.Trim <> "" Then
                    Dim cmd As New SqlCommand(batch.ToString, set_data.con)
                    cmd.CommandTimeout = 0
                    cmd.ExecuteNonQuery()
                End If
                batch.Clear()
            Else
                batch.AppendLine(line)
            End If
        Next
    End Sub

    ''' <summary>The company connection, opened.</summary>
    Public Shared Function setcon() As SqlConnection
        If set_data.con.State = ConnectionState.Closed Then set_data.con.Open()
        Return set_data.con
    End Function

    ''' <summary>A month number as two digits ("7" gives "07").</summary>
    Public Shared Function set_mah(ByVal mah As String) As String
        If Val(mah) < 10 Then Return "0" & Val(mah)
        Return mah
    End Function

    ''' <summary>
    ''' A condition that matches the text whichever of the Arabic or Persian forms of yeh and
    ''' kaf it was stored with.
    ''' </summary>
    Public Shared Function toPersianSQL(ByVal SQLstr As String) As String
        If SQLstr = "" Then Return ""
        Dim FunStr As String = SQLstr.Replace("ي", "ی")
        Dim yeStr As String = FunStr.Replace("ك", "ک")
        Dim KafStr As String = SQLstr.Replace("ک", "ك")
        Dim YeStr2 As String = KafStr.Replace("ی", "ي")
        Dim yeStr3 As String = FunStr.Replace("ک", "ك")
        Dim KafStr3 As String = SQLstr.Replace("ی", "ي")
        Dim yeStr4 As String = KafStr3.Replace("ك", "ک")
        Dim KafStr4 As String = SQLstr.Replace("ك", "ک")
        Return "(" + FunStr.Trim + " or " + yeStr.Trim + " or " + KafStr.Trim + " or " + YeStr2.Trim + " or " + yeStr3.Trim + " or " + KafStr3.Trim + " or " + yeStr4.Trim + " or " + KafStr4.Trim + ")"
    End Function

    ''' <summary>Writes the table as a sheet Excel opens (tab-separated, UTF-16); asks where when path is "".</summary>
    Public Shared Sub ExportToExcel(ByVal dt As DataTable, ByVal path As String)
        If path = "" Then
            Using d As New SaveFileDialog
                d.Filter = "Excel|*.xls"
                If d.ShowDialog <> DialogResult.OK Then Exit Sub
                path = d.FileName
            End Using
        End If
        Dim sb As New StringBuilder
        Dim cols As New List(Of String)
        For Each c As DataColumn In dt.Columns
            cols.Add(c.ColumnName)
        Next
        sb.AppendLine(String.Join(vbTab, cols))
        For Each r As DataRow In dt.Rows
            Dim cells As New List(Of String)
            For Each v As Object In r.ItemArray
                cells.Add(Convert.ToString(v).Replace(vbTab, " ").Replace(vbCr, " ").Replace(vbLf, " "))
            Next
            sb.AppendLine(String.Join(vbTab, cells))
        Next
        File.WriteAllText(path, sb.ToString, Encoding.Unicode)
    End Sub

    ''' <summary>The same export, for the tables the list forms build.</summary>
    Public Shared Sub ExportToExcelDt(ByVal dt As DataTable, ByVal path As String)
        ExportToExcel(dt, path)
    End Sub
End Class
