Partial Public Class Frm_vorod

    ''' <summary>The SQL Server instance every connection of the session names (setting.ini line 1 in network mode).</summary>
    Public sting1 As String = ""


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
        ' The reports sign in to the server the same way.
        set_data.user_nameKoli = "fensaro"
        set_data.user_pasKoli = ""
        OpenSession("user id =fensaro ; password= ")
    End Sub

    ''' <summary>
    ''' Points the session's connections at sting1: the system database (setting.ini line 2),
    ''' and the default company's databases (the company list can choose another later).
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
        ' The warehouse database (mivirel's), where the user forms (Frm_K_User) also write.
        If set_data.DatabaseNameAnbar = "" Then set_data.DatabaseNameAnbar = "mivirel"
        modPublic.con_Anbar.Close()
        modPublic.con_Anbar.ConnectionString = "server=" & sting1 & "; database=" & set_data.DatabaseNameAnbar & " ;" & login
        ' The central reports database that the consolidated reports (SelbeTo) read.
        modPublic.conRAD.ConnectionString = "server=" & CentralServer & "; database=CalriRoRAD ;user id =fensaro ; password= "
        ' The company database: the default one (shercat.pishfarz), else the first.
        Dim company As DataTable = objDbfunctions.FunQry_Sys(" select * from shercat order by id ", ClsFunction.DataType.DataTable)
        If company.Rows.Count > 0 Then
            Dim row As DataRow = company.Rows(0)
            If company.Columns.Contains("pishfarz") Then
                For Each r As DataRow In company.Rows
                    If Val(r("pishfarz").ToString) <> 0 OrElse r("pishfarz").ToString = "True" Then row = r : Exit For
                Next
            End If
            Dim db As String = Trim(row("database_name").ToString)
            modPublic.id_shercat = CInt(Val(row("id").ToString))
            set_data.name_shercat = Trim(row("name").ToString)
            set_data.databaseName = db
            set_data.constring = "server=" & sting1 & "; database=" & db & " ;" & login
            set_data.con.ConnectionString = set_data.constring
            set_data.conErsal.ConnectionString = set_data.constring
            set_data.conImage.ConnectionString = "server=" & sting1 & "; database=" & db & "Image ;" & login
            Try
                set_data.con.Open()
            Catch ex As Exception
            End Try
        End If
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
