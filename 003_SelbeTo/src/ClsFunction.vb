Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Public Class ClsFunction

    ''' <summary>
    ''' Holds the full exception text from the last failed funNonQry call; a later successful call
    ''' does not clear it.
    ''' </summary>
    Public strerr As String = ""
    ''' <summary>
    ''' Shared by every funNonQry call, each of which overwrites it with a new transaction on
    ''' set_data.con.
    ''' </summary>
    Dim tr As SqlClient.SqlTransaction

    ''' <summary>
    ''' The ObjResult value only picks how the query runs: all ten numeric and string members return
    ''' the raw ExecuteScalar object unconverted, DataReader returns an open reader the caller must
    ''' close, and DataTable (the default) returns a filled table.
    ''' </summary>
    Function FunQry(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object

        Dim cmdLocal As New SqlClient.SqlCommand
        Dim dtLocal As New DataTable
        Dim objRes As Object = Nothing

        Select Case ObjResult
            Case DataType.string, _
                    DataType.Int16, DataType.Int32, _
                    DataType.Int64, DataType.Integer, _
                    DataType.Long, DataType.Byte, _
                    DataType.SByte, DataType.Desimal, _
                    DataType.Single
                cmdLocal = New SqlClient.SqlCommand(StrQuary, set_data.con)
                ' ExecuteScalar needs set_data.con already open, and returns the first column of
                ' the first row or Nothing when there are no rows.
                objRes = cmdLocal.ExecuteScalar
            Case DataType.DataReader
                cmdLocal = New SqlClient.SqlCommand(StrQuary, set_data.con)
                ' While this reader stays open, the same connection cannot run other commands
                ' unless multiple active result sets are enabled.
                objRes = cmdLocal.ExecuteReader
            Case DataType.DataTable
                Dim da As New SqlClient.SqlDataAdapter(StrQuary, set_data.con)
                Try
                    ' CommandTimeout is in seconds, so this value leaves the fill effectively
                    ' unbounded in time.
                    da.SelectCommand.CommandTimeout = 1000000000
                    ' Any failure is caught and ignored, so the caller gets an empty or partly
                    ' filled table rather than an exception. Fill opens the connection itself if
                    ' it is closed.
                    da.Fill(dtLocal)
                Catch ex As Exception
                Finally
                End Try
                objRes = dtLocal
        End Select
        Return objRes

    End Function


    ''' <summary>
    ''' Same dispatch as FunQry, but reaches the connection through the fully qualified
    ''' Fensaro.set_data.con.
    ''' </summary>
    Function FunQrychekad(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object

        Dim cmdLocal As New SqlClient.SqlCommand
        Dim dtLocal As New DataTable
        Dim objRes As Object = Nothing

        Select Case ObjResult
            Case DataType.string, _
                    DataType.Int16, DataType.Int32, _
                    DataType.Int64, DataType.Integer, _
                    DataType.Long, DataType.Byte, _
                    DataType.SByte, DataType.Desimal, _
                    DataType.Single
                cmdLocal = New SqlClient.SqlCommand(StrQuary, Fensaro.set_data.con)
                objRes = cmdLocal.ExecuteScalar
            Case DataType.DataReader
                cmdLocal = New SqlClient.SqlCommand(StrQuary, Fensaro.set_data.con)
                objRes = cmdLocal.ExecuteReader
            Case DataType.DataTable
                Dim da As New SqlClient.SqlDataAdapter(StrQuary, Fensaro.set_data.con)
                Try
                    da.SelectCommand.CommandTimeout = 1000000000
                    da.Fill(dtLocal)
                Catch ex As Exception
                Finally
                End Try
                objRes = dtLocal
        End Select
        Return objRes

    End Function


    ''' <summary>
    ''' Runs against con_Sys. No CommandTimeout is set here, so the table fill uses the adapter's
    ''' default timeout.
    ''' </summary>
    Function FunQrychekad_Sys(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object

        Dim cmdLocal As New SqlClient.SqlCommand
        Dim dtLocal As New DataTable
        Dim objRes As Object = Nothing

        Select Case ObjResult
            Case DataType.string, _
                    DataType.Int16, DataType.Int32, _
                    DataType.Int64, DataType.Integer, _
                    DataType.Long, DataType.Byte, _
                    DataType.SByte, DataType.Desimal, _
                    DataType.Single
                cmdLocal = New SqlClient.SqlCommand(StrQuary, Fensaro.set_data.con_Sys)
                objRes = cmdLocal.ExecuteScalar
            Case DataType.DataReader
                cmdLocal = New SqlClient.SqlCommand(StrQuary, Fensaro.set_data.con_Sys)
                objRes = cmdLocal.ExecuteReader
            Case DataType.DataTable
                Dim da As New SqlClient.SqlDataAdapter(StrQuary, Fensaro.set_data.con_Sys)
                Try
                    da.Fill(dtLocal)
                Catch ex As Exception
                Finally
                End Try
                objRes = dtLocal
        End Select
        Return objRes

    End Function

    ''' <summary>
    ''' Same as FunQrychekad_Sys, with set_data.con_Sys referenced without the Fensaro qualifier.
    ''' </summary>
    Function FunQry_Sys(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object

        Dim cmdLocal As New SqlClient.SqlCommand
        Dim dtLocal As New DataTable
        Dim objRes As Object = Nothing

        Select Case ObjResult
            Case DataType.string, _
                    DataType.Int16, DataType.Int32, _
                    DataType.Int64, DataType.Integer, _
                    DataType.Long, DataType.Byte, _
                    DataType.SByte, DataType.Desimal, _
                    DataType.Single
                cmdLocal = New SqlClient.SqlCommand(StrQuary, set_data.con_Sys)
                objRes = cmdLocal.ExecuteScalar
            Case DataType.DataReader
                cmdLocal = New SqlClient.SqlCommand(StrQuary, set_data.con_Sys)
                objRes = cmdLocal.ExecuteReader
            Case DataType.DataTable
                Dim da As New SqlClient.SqlDataAdapter(StrQuary, set_data.con_Sys)
                Try
                    da.Fill(dtLocal)
                Catch ex As Exception
                Finally
                End Try
                objRes = dtLocal
        End Select
        Return objRes

    End Function

    ''' <summary>
    ''' Runs one statement inside its own transaction on set_data.con and returns False if execution
    ''' fails, after storing the error in strerr.
    ''' </summary>
    Function funNonQry(ByVal StrQry As String) As Boolean

        Dim cmdLocal As New SqlClient.SqlCommand
        Dim Res As Boolean = False
        Try
            ' BeginTransaction needs an open connection; the command must carry this transaction
            ' or SqlClient rejects it.
            tr = set_data.con.BeginTransaction

            cmdLocal.Transaction = tr
            cmdLocal.Connection = set_data.con
            cmdLocal.CommandText = StrQry


            cmdLocal.ExecuteNonQuery()

            Res = True
            tr.Commit()
        Catch ex As Exception
            strerr = ex.ToString
            Try
                ' A failed rollback is swallowed so that only the original error is reported
                ' through strerr.
                tr.Rollback()
            Catch ex2 As Exception

            End Try
        Finally
        End Try

        Return Res

    End Function

    ''' <summary>
    ''' Selects the execution path in the query functions; every member other than DataTable and
    ''' DataReader takes the scalar path.
    ''' </summary>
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


    
    ''' <summary>
    ''' Returns eight spellings of the input joined by " or " in parentheses, swapping Arabic and
    ''' Persian forms of yeh and kaf in every combination the lines below build. For example, "x"
    ''' with neither letter gives "(x or x or x or x or x or x or x or x)". Empty input returns "".
    ''' </summary>
    Public Shared Function toPersianSQL(ByVal SQLstr As String) As String

        If SQLstr = "" Then Return ""

        Dim FunStr As String = SQLstr
        Dim yeStr As String = SQLstr
        Dim KafStr As String = SQLstr
        Dim YeStr2 As String = SQLstr
        Dim yeStr3 As String = SQLstr
        Dim KafStr3 As String = SQLstr
        Dim yeStr4 As String = SQLstr
        Dim KafStr4 As String = SQLstr
        FunStr = SQLstr.Replace("ي", "ی")
        yeStr = FunStr.Replace("ك", "ک")
        ' KafStr, KafStr3 and KafStr4 start from the untouched input, not from FunStr, so each
        ' alternates one letter independently.
        KafStr = SQLstr.Replace("ک", "ك")
        YeStr2 = KafStr.Replace("ی", "ي")
        yeStr3 = FunStr.Replace("ک", "ك")
        KafStr3 = SQLstr.Replace("ی", "ي")
        yeStr4 = KafStr3.Replace("ك", "ک")
        KafStr4 = SQLstr.Replace("ك", "ک")
        Return "(" + FunStr.Trim + " or " + yeStr.Trim + " or " + KafStr.Trim + " or " + YeStr2.Trim + " or " + yeStr3.Trim + " or " + KafStr3.Trim + " or " + yeStr4.Trim + " or " + KafStr4.Trim + ")"
    End Function

    

    Public Shared Function SetChapDeh(ByVal dtname As String) As String
        ' With dtname "T" and IdDeh holding "5", this yields " and {T.Id}=5 ", with braces around
        ' the field.
        Return " and " & "{" + dtname + ".Id}=" + modPublic.IdDeh + " "
    End Function


    Public Shared Function SetChapDehSp() As String
        ' Returns IdDeh as is, without any surrounding clause text.
        Return modPublic.IdDeh
    End Function

    Public Shared Function SetSelectDeh(ByVal dtname As String) As String
        ' Same as SetChapDeh but without braces: dtname "T" and IdDeh "5" give " and T.Id=5 ".
        Return " and " + dtname + ".Id=" + modPublic.IdDeh + " "
    End Function


End Class
