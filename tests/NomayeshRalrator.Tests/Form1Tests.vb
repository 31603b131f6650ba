Imports System.Data.SqlClient
Imports NomayeshRalrator

' Runs against the SQL Server stand-in that the test run starts (build.sh).
Public Class Form1Tests

    <Fact>
    Public Sub ConnectionsFollowSettingIniAndTheNewestCompany()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        File.WriteAllLines(Path.Combine(dir, "setting.ini"), {"127.0.0.1", "Fensaro_Sys", "1"})
        Dim sys As New SqlConnection("server=127.0.0.1; database=Fensaro_Sys ;user id =fensaro ; password= ")
        sys.Open()
        Dim cmd As New SqlCommand("insert into shercat (id, name, database_name) values ((select isnull(max(id), 0) + 1 from shercat), @name, @db)", sys)
        cmd.Parameters.AddWithValue("@name", "test")
        cmd.Parameters.AddWithValue("@db", "FensaroCompany")
        cmd.ExecuteNonQuery()
        Dim before As String = Environment.CurrentDirectory
        Try
            Environment.CurrentDirectory = dir
            Form1.SetConnections()
            Dim f As New ClsFunction
            Assert.Equal("Fensaro_Sys", f.FunQry_sys("select db_name()", ClsFunction.DataType.string))
            Dim dt As DataTable = f.FunQry("select db_name()")
            Assert.Equal("FensaroCompany", dt.Rows(0)(0))

            Assert.True(f.funNonQry("create table #t (a int); insert into #t values (7)"))
            Assert.Equal(7, f.FunQry2("select a from #t", ClsFunction.DataType.Int32))
            Assert.False(f.funNonQry("insert into #nothing values (1)"))
            Assert.Contains("#nothing", f.strerr)
        Finally
            Environment.CurrentDirectory = before
            Form1.con.Close()
            Form1.con_Sys.Close()
            Call New SqlCommand("delete from shercat where name = 'test'", sys).ExecuteNonQuery()
            sys.Close()
        End Try
    End Sub
End Class
