Imports System.Data.SqlClient

''' <summary>
''' calriro's data layer, in the style of the suite's other ClsFunction (003, 008). calriro holds no
''' connection of its own: the company, system and attachment databases are Fensaro's open
''' connections (Fensaro.set_data.con, con_Sys, conImage).
''' </summary>
Partial Public Class ClsFunction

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

    ''' <summary>
    ''' The server's host in a connection's data source: the text before the first backslash, or all
    ''' of it when there is none; a local alias counts as this computer.
    ''' </summary>
    Public Shared Function ServerHost(ByVal dataSource As String) As String
        Dim host As String = dataSource
        If host.IndexOf("\") >= 0 Then host = host.Substring(0, host.IndexOf("\"))
        If host = "." OrElse host = "(local)" OrElse host = "localhost" Then host = My.Computer.Name
        Return host
    End Function

    ''' <summary>The company database.</summary>
    Public Shared Function setcon() As SqlConnection
        Return Opened(Fensaro.set_data.con)
    End Function

    ''' <summary>The system database.</summary>
    Public Shared Function setconsys() As SqlConnection
        Return Opened(Fensaro.set_data.con_Sys)
    End Function

    ''' <summary>
    ''' The keys of a FrmFlag lock row, for FlagQuery: the form, the signed-in user, the record, the
    ''' fiscal year and the organisation codes.
    ''' </summary>
    Public Const FlagKeys As String = " FrmName=@frm and CodeKarbar=@karbar and code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    ''' <summary>
    ''' Runs a FrmFlag statement (system database) for record code of form frm and the signed-in
    ''' user, with the parameters that FlagKeys names.
    ''' </summary>
    Public Shared Sub FlagQuery(ByVal sql As String, ByVal frm As String, ByVal code As String)
        Dim cmd As New SqlCommand(sql, setconsys())
        cmd.Parameters.AddWithValue("@frm", frm)
        cmd.Parameters.AddWithValue("@karbar", Val(set_data.code))
        cmd.Parameters.AddWithValue("@code", Val(code))
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>The attachment (image) database.</summary>
    Public Shared Function setconImage() As SqlConnection
        Return Opened(Fensaro.set_data.conImage)
    End Function

    ''' <summary>The central database CalriRoRAD, on the company database's server.</summary>
    Private Shared Function setconCalriRoRAD() As SqlConnection
        Dim b As New SqlConnectionStringBuilder(Fensaro.set_data.con.ConnectionString)
        b.InitialCatalog = "CalriRoRAD"
        Return Opened(New SqlConnection(b.ConnectionString))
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

    Function FunQryImage(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, setconImage())
    End Function

    ''' <summary>Runs a statement on the attachment database; True when it ran. ObjResult is taken
    ''' for callers that pass FunQry's arguments; nothing is returned but success.</summary>
    Function FunQryImageA(ByVal StrQry As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Boolean
        Return NonQry(StrQry, setconImage())
    End Function

    Function FunQryFensaro(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, setcon())
    End Function

    Function FunQryCalriRoRAD(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Using con As SqlConnection = setconCalriRoRAD()
            Return Run(StrQuary, ObjResult, con)
        End Using
    End Function

    ''' <summary>Runs a statement on the company database in a transaction; True when it committed.</summary>
    Function funNonQry(ByVal StrQry As String) As Boolean
        Return NonQry(StrQry, setcon())
    End Function

    Private Function NonQry(ByVal StrQry As String, ByVal con As SqlConnection) As Boolean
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

    ''' <summary>The chosen fiscal year, as the reports print it.</summary>
    Public Shared Function salmali() As String
        Return set_data.NameSalmali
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

End Class
