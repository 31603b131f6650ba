Imports mivirel

' The main window's own jobs and the gates its menus rest on.
Public Class MainWindowTests
    Shared Sub New()
        Bin.Hook()
    End Sub


    <Fact>
    Public Sub ResettingTheNetworkReleasesTheUsersLocksAndOpenDocuments()
        Connect()
        SetText(Voroda, "TextBox3", "901")
        Sql("delete from FrmFlag where CodeKarbar=901")
        Sql("insert into FrmFlag (CodeKarbar, FrmName, code, salmali) values (901, 'Form_Gabz_Anbar_riyali1', '1', @p0)", CInt(Year))
        Sql("delete from entegal_anbar where salmali=@p0", CInt(Year))
        Sql("insert into entegal_anbar (salmali, code, r, falag) values (@p0, 1, 1, '1')", CInt(Year))
        Dim t = Answer()
        Try
            Run(Main, "ریستشبکهToolStripMenuItem_Click", Nothing, EventArgs.Empty)
            Assert.Equal(0, CInt(Sql("select count(*) from FrmFlag where CodeKarbar=901")))
            Assert.Equal("0", Sql("select falag from entegal_anbar where salmali=@p0", CInt(Year)).ToString().Trim())
        Finally
            t.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub DocumentMenusRefuseToOpenWhileNoFiscalYearIsShown()
        Connect()
        SetText(Main, "ToolStripTextBox5", "")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Run(Main, "حوالهانبارمقداریToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
            Assert.Contains(seen, Function(s) s.Contains("لطفا سال مالی را انتخاب نمایید"))
        Finally
            t.Stop()
            Connect()
        End Try
    End Sub

    <Fact>
    Public Sub ReceiptMenuOpensTheReceiptOnTheYearsOnlyWarehouse()
        Connect()
        Sql("delete from FrmFlag")
        Sql("delete from anbar where salmali=@p0", CInt(Year))
        Sql("insert into anbar (name, code, salmali) values (@p0, 93, @p1)", "انبار یگانه", CInt(Year))
        ' The receipt window opens modal; it is closed as a person would.
        Dim t = Answer()
        Try
            Run(Main, "حوالهانبارمقداریToolStripMenuItem1_Click", Nothing, EventArgs.Empty)
            Dim receipt = DefaultForm("Form_Gabz_Anbar_riyali1")
            Assert.Equal("93", Txt(receipt, "TextBox7"))
            Assert.Equal("انبار یگانه", Txt(receipt, "TextBox8"))
        Finally
            t.Stop()
        End Try
    End Sub
End Class
