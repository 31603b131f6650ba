' Wraps SQL Server access and a few file and text helpers for the rest of the program, all working
' through the shared connections `Form1.con` and `Form1.con_Sys`. The query functions choose how
' to run the SQL text from a `DataType` value: scalar kinds go to `ExecuteScalar`, `DataReader`
' returns an open reader, and `DataTable` fills a table. `funNonQry` runs a statement inside its
' own transaction and records any failure in `strerr`. `toPersianSQL` widens a condition so it
' matches text written with either Arabic or Persian forms of yeh and kaf.
Imports System.Data.SqlClient

Public Class ClsFunction
    ''' <summary>
    ''' Holds the full text of the last exception caught by `funNonQry`; a later success does not
    ''' clear it.
    ''' </summary>
    Public strerr As String = ""
    Dim sting1 As String
    ''' <summary>
    ''' `FileInfo.Length` throws if the file does not exist, so callers get an exception rather than
    ''' zero.
    ''' </summary>
    Public Shared Function GetFileSize(ByVal MyFilePath As String) As Long
        Dim MyFile As New System.IO.FileInfo(MyFilePath)
        Dim FileSize As Long
        FileSize = MyFile.Length
        Return FileSize
    End Function
    ''' <summary>
    ''' Does not open the connection, so scalar and reader requests need `Form1.con` already open;
    ''' `Fill` opens and closes a closed connection by itself.
    ''' </summary>
    Public Function FunQry2(ByVal StrQuary As String, _
                Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Dim myCmd As New SqlCommand
        Dim Obj As Object = Nothing
        Select Case ObjResult
            ' Every numeric kind and `string` take the same path, and the value comes back uncast
            ' as the database returned it.
            Case DataType.Int16, DataType.Int32, DataType.Int64, DataType.Integer, DataType.Long, DataType.Byte, DataType.SByte, DataType.Desimal, DataType.Single, DataType.string
                myCmd = New SqlCommand(StrQuary, Form1.con)
                Obj = myCmd.ExecuteScalar
            Case DataType.DataReader
                myCmd = New SqlCommand(StrQuary, Form1.con)
                ' The reader keeps the connection busy until the caller closes it.
                Obj = myCmd.ExecuteReader
            Case DataType.DataTable
                Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter(StrQuary, Form1.con)
                Dim dt As New DataTable
                Try
                    ' Fill errors are ignored, so the caller gets whatever rows were loaded,
                    ' possibly none.
                    DA.Fill(dt)
                Catch ex As Exception

                End Try
                Obj = dt
        End Select

        Return Obj
    End Function
    Public Function FunQry(ByVal StrQuary As String, _
                           Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Dim myCmd As New SqlCommand
        Dim Obj As Object = Nothing
        Try
            ' Open fails when the connection is already open; that error is ignored so repeated
            ' calls still run the query.
            Form1.con.Open()
        Catch ex As Exception

        End Try
        Select Case ObjResult
            Case DataType.Int16, DataType.Int32, DataType.Int64, DataType.Integer, DataType.Long, DataType.Byte, DataType.SByte, DataType.Desimal, DataType.Single, DataType.string
                myCmd = New SqlCommand(StrQuary, Form1.con)
                Obj = myCmd.ExecuteScalar
            Case DataType.DataReader
                myCmd = New SqlCommand(StrQuary, Form1.con)
                Obj = myCmd.ExecuteReader
            Case DataType.DataTable
                Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter(StrQuary, Form1.con)
                Dim dt As New DataTable
                Try
                    DA.Fill(dt)
                Catch ex As Exception

                End Try
                Obj = dt
        End Select

        Return Obj
    End Function
    Public Function funNonQry(ByVal StrQry As String) As Boolean
        Dim myCmd As New SqlCommand
        Dim Obj As Object = Nothing
        Dim myTan As SqlTransaction = Nothing

        funNonQry = False
        Try

            ' Needs `Form1.con` open; otherwise `BeginTransaction` throws, the result stays False
            ' and `strerr` records why.
            myTan = Form1.con.BeginTransaction()
            myCmd.Transaction = myTan
            myCmd.Connection = Form1.con


            myCmd.CommandText = StrQry
            myCmd.ExecuteNonQuery()
            myTan.Commit()
            ' Returns True only after the commit succeeds.
            funNonQry = True
        Catch ex As Exception
            strerr = ex.ToString
            Try
                If myTan IsNot Nothing Then myTan.Rollback()
            Catch ex1 As Exception

            End Try

        Finally

        End Try

    End Function
    ''' <summary>
    ''' Same dispatch as `FunQry2`, but run against `Form1.con_Sys`.
    ''' </summary>
    Public Function FunQry_sys(ByVal StrQuary As String, _
               Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Dim myCmd As New SqlCommand
        Dim Obj As Object = Nothing
        Dim dt As New DataTable
        Select Case ObjResult
            Case DataType.Int16, DataType.Int32, DataType.Int64, DataType.Integer, DataType.Long, DataType.Byte, DataType.SByte, DataType.Desimal, DataType.Single, DataType.string
                myCmd = New SqlCommand(StrQuary, Form1.con_Sys)
                Obj = myCmd.ExecuteScalar
            Case DataType.DataReader
                myCmd = New SqlCommand(StrQuary, Form1.con_Sys)
                Obj = myCmd.ExecuteReader
            Case DataType.DataTable
                Dim DA As System.Data.SqlClient.SqlDataAdapter = New System.Data.SqlClient.SqlDataAdapter(StrQuary, Form1.con_Sys)

                Try
                    DA.Fill(dt)
                Catch ex As Exception

                End Try
                Obj = dt
        End Select
        Return Obj
    End Function
    ''' <summary>
    ''' Example: "k='ك'" with Arabic kaf yields eight copies in "(… or …)", where `str2p`, `str3k`
    ''' and `str4k` hold Persian kaf and the rest keep Arabic kaf, so copies may repeat.
    ''' </summary>
    Public Shared Function toPersianSQL(ByVal SQLstr As String) As String
        If SQLstr = "" Then Return ""

        Dim str1p As String = SQLstr
        Dim str2p As String = SQLstr
        Dim str3p As String = SQLstr
        Dim str4p As String = SQLstr

        Dim str1k As String = SQLstr
        Dim str2k As String = SQLstr
        Dim str3k As String = SQLstr
        Dim str4k As String = SQLstr

        str1p = SQLstr.Replace("ي", "ی")
        str2p = str1p.Replace("ك", "ک")
        str3p = SQLstr.Replace("ک", "ك")
        str4p = str3p.Replace("ی", "ي")

        str1k = str1p.Replace("ک", "ك")
        str2k = SQLstr.Replace("ی", "ي")
        str3k = str2k.Replace("ك", "ک")
        str4k = SQLstr.Replace("ك", "ک")

        ' The result is only a condition fragment; each copy is trimmed before joining.
        Return "(" & str1p.Trim & " or " & str2p.Trim & " or " & str3p.Trim & " or " & str4p.Trim & " or " & str1k.Trim & " or " & str2k.Trim & " or " & str3k.Trim & " or " & str4k.Trim & ")"

    End Function
    ''' <summary>
    ''' A path containing "*" is read as "folder\*.*", and only the files directly in that folder
    ''' are deleted.
    ''' </summary>
    Public Shared Sub KillAll(ByVal strDirectory As String)
        If strDirectory.Contains("*") Then
            Dim folder As String = strDirectory.Replace("\*.*", "")
            For Each fil_ In My.Computer.FileSystem.GetFiles(folder)
                ' All dialogs are shown, files are removed permanently rather than recycled, and a
                ' user cancel just stops without an exception.
                My.Computer.FileSystem.DeleteFile(fil_, _
     Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            Next
        Else
            My.Computer.FileSystem.DeleteFile(strDirectory, _
                          Microsoft.VisualBasic.FileIO.UIOption.AllDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
        End If
    End Sub
    ''' <summary>
    ''' Selects the result shape for the query functions; only `DataTable` and `DataReader` change
    ''' the execution path.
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
End Class
