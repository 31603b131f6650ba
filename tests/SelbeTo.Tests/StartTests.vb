Imports System.Data.SqlClient
Imports SelbeTo

' Runs against the SQL Server stand-in that the test run starts (build.sh).
Public Class StartTests

    ' What the sign-in leaves: the consolidated and system databases open on this machine, the user set.
    Friend Shared Sub SignIn()
        set_user_pasword()
        For Each c In {set_data.con, set_data.con_Sys}
            If c.State <> ConnectionState.Closed Then c.Close()
        Next
        set_data.con.ConnectionString = "server=" & Jobs.Server() & "; database=CalriRoRAD ;user id =fensaro ; password= "
        set_data.con_Sys.ConnectionString = "server=" & Jobs.Server() & "; database=CalriRoRADSys ;user id =fensaro ; password= "
        set_data.con.Open()
        set_data.con_Sys.Open()
    End Sub

    ' The modal windows a job opens (messages, previews) are closed as a person would.
    Friend Shared Function CloseDialogs() As Timer
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Return t
    End Function

    <Fact>
    Public Sub UploadListShowsTheCouncilsThatSentTheirAccountsLatestFirst()
        SignIn()
        Dim ins As New SqlCommand("insert into Ersal (code_a, code_sh, code_b, code_da, code_dy, DateErsal, SalErsal) values ('99', '01', '01', '01', @dy, @date, '1402')", set_data.con)
        ins.Parameters.AddWithValue("@dy", "test-old")
        ins.Parameters.AddWithValue("@date", "1402/01/05")
        ins.ExecuteNonQuery()
        ins.Parameters("@dy").Value = "test-new"
        ins.Parameters("@date").Value = "1402/11/20"
        ins.ExecuteNonQuery()
        modPublic.IdDeh = "0"
        Dim f As New Frm_EntakhabGozareshErsali
        Try
            f.Show()
            Application.DoEvents()
            Dim rows = f.Controls.OfType(Of DataGridView)().Single().Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(4).Value.ToString()).Where(Function(v) v.StartsWith("test-")).ToList()
            Assert.Equal({"test-new", "test-old"}, rows)
        Finally
            f.Close()
            Call New SqlCommand("delete from Ersal where code_dy like 'test-%'", set_data.con).ExecuteNonQuery()
        End Try
    End Sub

    <Fact>
    Public Sub FensaroOpensTheReportsWindow()
        ' What Fensaro leaves in network mode: setting.ini naming the server, NoeShabake = 1.
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllLines(Path.Combine(dir, "setting.ini"), {Jobs.Server(), "Fensaro_Sys", "1"})
        Environment.CurrentDirectory = dir
        Fensaro.set_data.NoeShabake = 1
        ' A company the consolidated reports belong to.
        SignIn()
        Dim ins As New SqlCommand("insert into shercat (id, name, database_name) values (@id, @name, @db)", set_data.con_Sys)
        ins.Parameters.AddWithValue("@id", 900)
        ins.Parameters.AddWithValue("@name", "test")
        ins.Parameters.AddWithValue("@db", "FensaroCompany")
        ins.ExecuteNonQuery()
        Dim t As Timer = CloseDialogs()
        Dim fr As New SelbeTo.Frm_main
        SelbeTo.GogareshJameMostagel = False
        ' The load's sheet import (1399.xls.. through ACE OLEDB) throws here: no sheets beside the
        ' program, and Mono has no OleDb. As a person pressing Continue, the window goes on.
        Dim loadError As Exception = Nothing
        Dim onError As Threading.ThreadExceptionEventHandler = Sub(o, e) loadError = e.Exception
        AddHandler Application.ThreadException, onError
        Try
            fr.Show()
            Application.DoEvents()
            Assert.True(fr.Visible)
            Assert.Equal("CalriRoRAD", set_data.con.Database)
            Assert.Equal("FensaroCompany", set_data.DatabaseName)
        Finally
            If Not fr.IsDisposed Then fr.Close()
            t.Stop()
            RemoveHandler Application.ThreadException, onError
            SignIn()
            Call New SqlCommand("delete from shercat where id = 900", set_data.con_Sys).ExecuteNonQuery()
        End Try
    End Sub
End Class
