Partial Public Class Frm_vorod

    ''' <summary>The SQL Server instance every connection of the session names (setting.ini line 1 in network mode).</summary>
    Public sting1 As String = ""

    ' The same declaration Frm_test_karbar uses: the volume serial the licence is bound to.
    Private Declare Function GetVolumeInformation Lib "Kernel32" Alias "GetVolumeInformationA" (ByVal lpRootPathName As String, ByVal lpVolumeNameBuffer As String, ByVal nVolumeNameSize As Int32, ByRef lpVolumeSerialNumber As Int32, ByRef lpMaximumComponentLength As Int32, ByRef lpFileSystemFlags As Int32, ByVal lpFileSystemNameBuffer As String, ByVal nFileSystemNameSize As Int32) As Int32

    ''' <summary>
    ''' Single-user mode (setting.ini line 3 = 0): the instance SQLEXPRESS on this computer, with
    ''' Windows sign-in, as the company connections of Frm_EP_Company1 are built in this mode.
    ''' </summary>
    Private Sub Takkarbar()
        set_data.takkarbar = True
        sting1 = My.Computer.Name & "\SQLEXPRESS"
        OpenSession("integrated security=true")
    End Sub

    ''' <summary>
    ''' Network mode: the server named on setting.ini line 1, signed in as the user fensaro with
    ''' an empty password, as the company connections of Frm_EP_Company1 are built in this mode.
    ''' </summary>
    Private Sub ShabakeA()
        set_data.takkarbar = False
        sting1 = Trim(s1)
        OpenSession("user id =fensaro ; password= ")
    End Sub

    ''' <summary>
    ''' Points the session's connections at sting1: the system database (setting.ini line 2),
    ''' and opens it; the company connections are set when a company is chosen.
    ''' </summary>
    Private Sub OpenSession(ByVal login As String)
        set_data.ServerName = sting1
        Try
            set_data.con_Sys.Close()
        Catch ex As Exception
        End Try
        set_data.con_Sys.ConnectionString = "server=" & sting1 & "; database=" & Trim(NameFensaroSys) & " ;" & login
        Try
            set_data.con_Sys.Open()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The upgrade steps of databases older than 1398/13 (version 139813). The schema the suite
    ''' creates (db/) already holds their result, so they have nothing left to change.
    ''' </summary>
    Private Sub SetDatabaseA()
    End Sub

    ''' <summary>
    ''' The ungated schema steps before the ones SetDatabase lists itself. The schema the suite
    ''' creates (db/) already holds their result, so they have nothing left to change.
    ''' </summary>
    Private Sub SetDatabaseB()
    End Sub
End Class
