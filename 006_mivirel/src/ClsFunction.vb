Imports System.Data.SqlClient

''' <summary>
''' mivirel's data layer, in the style of calriro's ClsFunction: every query runs on the warehouse
''' database connection that the sign-in form opened (Form_voroda.con); signatories are read from
''' the accounting (company) database. A failing query gives an empty table or Nothing: the start-up
''' upgrade steps run statements that fail once their change is in place.
''' </summary>
Public Class ClsFunction

    Public strerr As String = ""

    Enum DataType
        [string]
        DataTable
        DataReader
        Int16
        Int32
        Int64
        Desimal
        TextType
    End Enum

    Private Shared Function Opened(ByVal con As SqlConnection) As SqlConnection
        If con.State <> ConnectionState.Open Then con.Open()
        Return con
    End Function

    ''' <summary>The warehouse database.</summary>
    Public Shared Function setcon() As SqlConnection
        Return Opened(Form_voroda.con)
    End Function

    Private Function Run(ByVal StrQuary As String, ByVal ObjResult As DataType, ByVal con As SqlConnection) As Object
        Try
            If ObjResult = DataType.DataTable Then
                Dim dtLocal As New DataTable
                Dim da As New SqlDataAdapter(StrQuary, Opened(con))
                da.SelectCommand.CommandTimeout = 0
                da.Fill(dtLocal)
                Return dtLocal
            End If
            Dim cmd As New SqlCommand(StrQuary, Opened(con))
            cmd.CommandTimeout = 0
            If ObjResult = DataType.DataReader Then Return cmd.ExecuteReader
            Dim v As Object = cmd.ExecuteScalar
            If ObjResult = DataType.string OrElse ObjResult = DataType.TextType Then
                If v Is Nothing OrElse IsDBNull(v) Then Return ""
                Return v.ToString
            End If
            Return v
        Catch ex As Exception
            strerr = ex.ToString
            If ObjResult = DataType.DataTable Then Return New DataTable
            Return Nothing
        End Try
    End Function

    Function FunQry(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, setcon())
    End Function

    ''' <summary>A query on the accounting database (signatories in amzakonadegan).</summary>
    Function FunQryAsli(ByVal StrQuary As String, Optional ByVal ObjResult As DataType = DataType.DataTable) As Object
        Return Run(StrQuary, ObjResult, Fensaro.set_data.con)
    End Function

    ''' <summary>
    ''' False when the fiscal year is closed (its closing voucher, sanad1.noe 2, exists): the
    ''' document may not be registered or changed; the user is told so.
    ''' </summary>
    Public Shared Function test_bastan_salmali(ByVal salmali As Integer) As Boolean
        Dim n As Object = objDbfunctions.FunQry("select count(*) from sanad1 where noe=2 and salmali='" & salmali & "'", DataType.Int32)
        If Val(n & "") > 0 Then
            Pmsgbox.ShowMessage(1, "سال مالی بسته شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    ''' <summary>True when the option sabt_asnad.NomayeshKala is on: pickers list goods, not goods groups first.</summary>
    Public Shared Function test_NomayeshKala() As Boolean
        Dim v As Object = objDbfunctions.FunQry("select top 1 NomayeshKala from sabt_asnad", DataType.Int32)
        Return Val(v & "") = 1
    End Function

    ''' <summary>
    ''' The condition with each Arabic/Persian spelling of ye and kaf, joined by "or", so a search
    ''' finds text typed with either keyboard.
    ''' </summary>
    Public Shared Function toPersianSQL(ByVal SQLstr As String) As String
        Return Global.calriro.ClsFunction.toPersianSQL(SQLstr)
    End Function

End Class
