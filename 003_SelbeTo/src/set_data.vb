Imports System.Data.SqlClient

''' <summary>
''' SelbeTo's session: its two connections (CalriRoRAD, CalriRoRADSys), the server named in
''' setting.ini, the chosen fiscal year and the user Fensaro passes on (SelbeTo.set_data.user_Id /
''' user_pas) or who signs in here. A module, so the forms reach the fields with or without the prefix.
''' </summary>
Public Module set_data
    ''' <summary>The consolidated data (CalriRoRAD, or CalriRoRADKol for the internet variant).</summary>
    Private conCalriRoRAD As New SqlConnection
    Public ReadOnly Property con As SqlConnection
        Get
            Return conCalriRoRAD
        End Get
    End Property
    ''' <summary>SelbeTo's system database (CalriRoRADSys).</summary>
    Public con_Sys As New SqlConnection
    ''' <summary>The fiscal year (sal_mali.code) the reports read; 1 until one is chosen.</summary>
    Public id_salmali As String = "1"
    ''' <summary>Today in the Shamsi calendar, "yyyy/mm/dd" (Fensaro's, taken at Frm_main load).</summary>
    Public date_roze As String = ""
    ''' <summary>The Fensaro user whose scope rows (UserD.Id) limit the reports.</summary>
    Public user_Id As String = ""
    Public user_pas As String = ""
    ''' <summary>The SQL Server sign-in of the single-user start.</summary>
    Public user_name As String = ""
    ''' <summary>The company database named in shercat.database_name.</summary>
    Public DatabaseName As String = ""
    ''' <summary>The server of setting.ini line 1, without the instance.</summary>
    Public ServerName As String = ""
    Public takkarbar As Boolean
End Module
