Imports System.Data.SqlClient

''' <summary>
''' The session of the consolidated reports: its connections, the signed-in user (set by its own
''' sign-in or by the main program, which passes user_Id and user_pas) and the fiscal year.
''' </summary>
Public Module set_data
    ''' <summary>The central reports database.</summary>
    Public con As New SqlConnection
    ''' <summary>The central system database.</summary>
    Public con_Sys As New SqlConnection
    Public databaseName As String = ""
    Public ServerName As String = ""
    Public takkarbar As Boolean
    ''' <summary>Today in the Shamsi calendar, "yyyy/mm/dd".</summary>
    Public date_roze As String = ""
    ''' <summary>The fiscal year chosen (1 until one is).</summary>
    Public id_salmali As Integer = 1
    Public user_Id As String = ""
    Public user_pas As String = ""
    ''' <summary>The SQL Server login the connections use.</summary>
    Public user_name As String = ""
End Module
