Imports mivirel

' The main window's release of the network locks (باز کردن قفل شبکه): it clears the lock flag of
' every kind of document, the receipts through their view g_anbar before the issues.
Public Class ReleaseLocksTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub ReleasingTheLocksClearsALockedIssue()
        Connect()
        Sql("delete from havale_a1 where salmali=@p0", CInt(Year))
        Sql("insert into havale_a1 (salmali, code_h, code_a, noe, falag) values (@p0, '7', '93', 'a', '1')", CInt(Year))
        Dim t = Answer()
        Try
            Item(Main, "ریستشبکهToolStripMenuItem").PerformClick()
            Assert.Equal("0", Sql("select falag from havale_a1 where salmali=@p0", CInt(Year)).ToString())
        Finally
            t.Stop()
            Sql("delete from havale_a1 where salmali=@p0", CInt(Year))
        End Try
    End Sub
End Class
