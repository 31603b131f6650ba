Imports System.Data.SqlClient

''' <summary>
''' The session of the consolidated reports: its connections, the signed-in user (set by its own
''' sign-in or by the main program, which passes user_Id and user_pas) and the fiscal year.
''' </summary>
Public Module set_data
    Private mCon As New SqlConnection

    ''' <summary>The central reports database (some callers write it con()).</summary>
    Public Property con() As SqlConnection
        Get
            Return mCon
        End Get
        Set(ByVal value As SqlConnection)
            mCon = value
        End Set
    End Property
    ''' <summary>The central system database.</summary>
    Public con_Sys As New SqlConnection
    Public databaseName As String = ""
    Public ServerName As String = ""
    Public takkarbar As Boolean
    ''' <summary>Today in the Shamsi calendar, "yyyy/mm/dd".</summary>
    Public date_roze As String = ""
    ''' <summary>The fiscal year chosen, as text ("1" until one is); the reports compare it as a number.</summary>
    Public id_salmali As String = "1"
    Public user_Id As String = ""
    Public user_pas As String = ""
    ''' <summary>The SQL Server login the connections use.</summary>
    Public user_name As String = ""
End Module
