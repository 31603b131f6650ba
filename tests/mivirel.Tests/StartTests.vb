Imports mivirel

' The program's start from the suite: Fensaro's warehouse button.
Public Class StartTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub FensarosWarehouseButtonOpensTheSignInTheProgramReadsOnTheWarehouseDatabase()
        Connect()
        ' As Fensaro's sign-in leaves things: run from the program folder, which it keeps as buffer.
        Environment.CurrentDirectory = Bin.Folder
        Dim vorod = DefaultForm("Frm_vorod", GetType(Fensaro.Frm_main))
        vorod.GetType().GetField("buffer").SetValue(vorod, Bin.Folder)
        Fensaro.set_data.DatabaseNameAnbar = ""
        Forget("Form_voroda")
        Dim main As New Fensaro.Frm_main
        Dim database As String = ""
        Try
            ' The licence check stays in force: its activation window shows over the sign-in, which
            ' has opened the connection every form of the program reads.
            Within(Of Form_test_karbara)(Sub() Run(main, "ButtonX2_Click", main, EventArgs.Empty),
                                         Sub(f) database = If(Voroda.con.State = ConnectionState.Open, Voroda.con.Database, "closed"))
        Finally
            main.Dispose()
            ' The next test starts from a sign-in of its own (Fensaro's window upgrades the warehouse
            ' database as it shows; the program's main window upgrades it again after its sign-in).
            Forget("Form_voroda")
        End Try
        Assert.Equal("mivirel", database)
    End Sub
End Class
