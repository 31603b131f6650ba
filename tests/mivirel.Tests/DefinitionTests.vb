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

    Private Shared Sub Tab(f As Form, name As String)
        CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, name), DevComponents.DotNetBar.TabItem)
    End Sub

    <Fact>
    Public Sub GoodsGroupAndItemAreDefinedThroughTheGoodsWindow()
        Records.Base()
        Sql("delete from kala where salmali=@p0", CInt(Year))
        Sql("delete from groh_kala where salmali=@p0", CInt(Year))
        Sql("delete from vahed_kala where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_vahad_kala_a)(Sub() Item(Main, "vahad_kala").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox1", "عدد")
                    Run(f, "Button1_Click", Nothing, EventArgs.Empty)
                End Sub)
            Within(Of Form_tarif_kala_a)(Sub() Item(Main, "tarif_kala").PerformClick(),
                Sub(f)
                    Tab(f, "TabItem1")
                    SetText(f, "TextBox1", "2")
                    SetText(f, "TextBox2", "اثاثیه")
                    CType(Member(f, "ComboBox2"), ComboBox).SelectedIndex = 1
                    Click(f, "SaveToolStripButton")
                    Tab(f, "TabItem2")
                    SetText(f, "TextBox5", "2")
                    SetText(f, "TextBox7", "1")
                    SetText(f, "TextBox6", "میز")
                    CType(Member(f, "ComboBox1"), ComboBox).Text = "عدد"
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        ' Group 2 holds assets; its item 1 is the desk, code 21.
        Assert.True(CBool(Sql("select amval from groh_kala where salmali=@p0 and code=2 and name=@p1", CInt(Year), "اثاثیه")), String.Join(" / ", seen))
        Assert.True("میز|عدد" = CStr(Sql("select rtrim(name2)+'|'+rtrim(vahad) from kala where salmali=@p0 and code1='2' and code2='1' and code_k=21", CInt(Year))), String.Join(" / ", seen))
    End Sub

    <Fact>
    Public Sub LedgerAndSubAccountAreDefinedThroughTheChartWindow()
        Records.Base()
        Sql("delete from hasab_kol where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_tarif_hasab_a)(Sub() Item(Main, "tarif_sarfasl").PerformClick(),
                Sub(f)
                    Tab(f, "TabItem1")
                    SetText(f, "TextBox1", "101")
                    SetText(f, "TextBox2", "واحدها")
                    Click(f, "SaveToolStripButton")
                    Tab(f, "TabItem2")
                    SetText(f, "TextBox14", "101")
                    SetText(f, "TextBox11", "3")
                    SetText(f, "TextBox4", "واحد اداری")
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal("واحدها", CStr(Sql("select rtrim(name) from hasab_kol where salmali=@p0 and code=101", CInt(Year))))
        Assert.True("واحد اداری" = CStr(Sql("select rtrim(name2) from hasab_moein where salmali=@p0 and code1=101 and code2='3'", CInt(Year))), String.Join(" / ", seen))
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
        ' A new year (Records.Base writes its sal_mali row) gets its default rows, none chosen.
        Connect()
        Sql("delete from pish_farz where salmali=@p0", CInt(Year))
        Records.Base()
        Dim listed As Integer
        Dim t = Answer()
        Try
            Within(Of Form_pish_farzea)(Sub() Item(Main, "مقادیرپیشفرضToolStripMenuItem").PerformClick(),
                Sub(f)
                    Dim grid = CType(Member(f, "DataGridView2"), DataGridView)
                    listed = grid.Rows.Count
                    ' Row r 1, ledger 101.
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
        Assert.Equal(13, listed)
        Assert.Equal("1", Sql("select code2 from pish_farz where salmali=@p0 and r=1 and code1=101", CInt(Year)).ToString().Trim())
    End Sub
    <Fact>
    Public Sub RenamingAnItemLeavesTheSameCodesOfAnotherYearAsTheyWere()
        Records.Base()
        Sql("delete from kala where salmali in (@p0, @p1)", CInt(Year), CInt(Year) - 1)
        Sql("delete from groh_kala where salmali=@p0", CInt(Year))
        Sql("delete from vahed_kala where salmali=@p0", CInt(Year))
        ' The year before holds item 1 of group 2, the desk, under the same codes.
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('2', '1', @p0, @p1, @p2, 21)", "میز", "عدد", CInt(Year) - 1)
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_vahad_kala_a)(Sub() Item(Main, "vahad_kala").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox1", "عدد")
                    Run(f, "Button1_Click", Nothing, EventArgs.Empty)
                End Sub)
            Within(Of Form_tarif_kala_a)(Sub() Item(Main, "tarif_kala").PerformClick(),
                Sub(f)
                    Tab(f, "TabItem1")
                    SetText(f, "TextBox1", "2")
                    SetText(f, "TextBox2", "اثاثیه")
                    CType(Member(f, "ComboBox2"), ComboBox).SelectedIndex = 1
                    Click(f, "SaveToolStripButton")
                    ' The item is saved for this year, then saved again under a new name.
                    For Each name In {"میز", "میز تحریر"}
                        Tab(f, "TabItem2")
                        SetText(f, "TextBox5", "2")
                        SetText(f, "TextBox7", "1")
                        SetText(f, "TextBox6", name)
                        CType(Member(f, "ComboBox1"), ComboBox).Text = "عدد"
                        Click(f, "SaveToolStripButton")
                    Next
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True("میز تحریر" = CStr(Sql("select rtrim(name2) from kala where salmali=@p0 and code1='2' and code2='1'", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal("میز", CStr(Sql("select rtrim(name2) from kala where salmali=@p0 and code1='2' and code2='1'", CInt(Year) - 1)))
    End Sub
End Class
