Imports mivirel

' The base definitions: the company, and the year's warehouses and units of measure, through their own forms.
Public Class DefinitionTests
    Shared Sub New()
        Bin.Hook()
    End Sub


    <Fact>
    Public Sub WarehouseIsDefinedForTheYearAndRenamedUnderItsCode()
        Connect()
        Sql("delete from anbar where salmali=@p0", CInt(Year))
        Dim f As New Form_tarif_anbar_a1
        Try
            Run(f, "ne")
            Assert.Equal("1", Txt(f, "TextBox1"))
            SetText(f, "TextBox2", "انبار مرکزی")
            Run(f, "Button1_Click", Nothing, EventArgs.Empty)
            Assert.Equal("2", Txt(f, "TextBox1"))
            SetText(f, "TextBox1", "1")
            SetText(f, "TextBox2", "انبار اصلی")
            Run(f, "sabt")
            Assert.Equal(1, CInt(Sql("select count(*) from anbar where salmali=@p0", CInt(Year))))
            Assert.Equal("انبار اصلی", Sql("select name from anbar where salmali=@p0 and code=1", CInt(Year)))
        Finally
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub WarehouseNamedByADocumentIsNotDeleted()
        Connect()
        Sql("delete from anbar where salmali=@p0", CInt(Year))
        Sql("delete from g_anbar1 where salmali=@p0 and code_a='5'", CInt(Year))
        Sql("insert into anbar (name, code, salmali) values (@p0, 5, @p1)", "انبار", CInt(Year))
        Sql("insert into g_anbar1 (salmali, code_g, code_a, noe) values (@p0, 1, '5', 'a')", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Dim f As New Form_tarif_anbar_a1
        Try
            SetText(f, "TextBox1", "5")
            Run(f, "del")
            Assert.Equal(1, CInt(Sql("select count(*) from anbar where salmali=@p0 and code=5", CInt(Year))))
            Assert.Contains(seen, Function(s) s.Contains("این انبار در اسناد استفاده شده است"))
        Finally
            t.Stop()
            f.Dispose()
            Sql("delete from g_anbar1 where salmali=@p0 and code_a='5'", CInt(Year))
        End Try
    End Sub

    <Fact>
    Public Sub UnitOfMeasureIsAddedOnceAndKeptWhileGoodsUseIt()
        Connect()
        Sql("delete from vahed_kala where salmali=@p0", CInt(Year))
        Sql("delete from kala where salmali=@p0", CInt(Year))
        Sql("insert into kala (code1, code2, name2, vahad, salmali) values ('1', '1', @p0, @p1, @p2)", "آجر", "عدد", CInt(Year))
        Dim t = Answer()
        Dim f As New Form_vahad_kala_a
        Try
            SetText(f, "TextBox1", "عدد")
            Run(f, "sabt")
            SetText(f, "TextBox1", "عدد")
            Run(f, "Button1_Click", Nothing, EventArgs.Empty)
            Assert.Equal(1, CInt(Sql("select count(*) from vahed_kala where salmali=@p0 and name=@p1", CInt(Year), "عدد")))
            SetText(f, "TextBox1", "عدد")
            Run(f, "del")
            Assert.Equal(1, CInt(Sql("select count(*) from vahed_kala where salmali=@p0", CInt(Year))))
        Finally
            t.Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub CompanyDetailsAreStoredAndTheMainWindowShowsTheName()
        Connect()
        Dim t = Answer()
        Try
            Within(Of calriro.Form_moshakhasat_shercat)(Sub() Item(Main, "moshakhasat_shercat").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox1", "دهیاری نمونه")
                    SetText(f, "TextBox4", "04133334444")
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal("04133334444", Sql("select tel from sharcat where name=@p0", "دهیاری نمونه"))
        Assert.Equal("دهیاری نمونه", Txt(Main, "ToolStripTextBox4"))
    End Sub

    <Fact>
    Public Sub DefaultAccountIsChosenFromItsLedgersSubAccounts()
        Records.Base()
        ' The year's default rows: the assets' ledger 102, its sub-account not yet chosen.
        Sql("delete from pish_farz where salmali=@p0", CInt(Year))
        Sql("insert into pish_farz (salmali, r, name_h, code1, code2) values (@p0, 18, @p1, 102, '')", CInt(Year), "حساب اموال")
        Dim t = Answer()
        Try
            Within(Of Form_pish_farzea)(Sub() Item(Main, "مقادیرپیشفرضToolStripMenuItem").PerformClick(),
                Sub(f)
                    Dim grid = CType(Member(f, "DataGridView2"), DataGridView)
                    grid.CurrentCell = grid.Rows(0).Cells(3)
                    Within(Of Form_entakhab_moein)(Sub() Press(grid, Keys.F1),
                        Sub(m)
                            Dim list = CType(Member(m, "DataGridView2"), DataGridView)
                            list.CurrentCell = list.Rows(0).Cells(0)
                            Press(list, Keys.Enter)
                        End Sub)
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal("1", Sql("select code2 from pish_farz where salmali=@p0 and r=18", CInt(Year)).ToString().Trim())
    End Sub
End Class
