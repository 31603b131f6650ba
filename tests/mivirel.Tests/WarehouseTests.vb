Imports mivirel

' Goods receipts and issues, through their own forms and routines, on one warehouse of the year.
Public Class WarehouseTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    Const Anbar As Integer = 91

    Private Shared Sub SeedWarehouseAndGoods()
        Connect()
        ' No documents held open, as after sign-in (it clears the user's locks).
        Sql("delete from FrmFlag")
        Sql("delete from anbar where code=@p0 and salmali=@p1", Anbar, CInt(Year))
        Sql("insert into anbar (name, code, salmali) values (@p0, @p1, @p2)", "انبار آزمایشی", Anbar, CInt(Year))
        Sql("delete from kala where salmali=@p0", CInt(Year))
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('1', '1', @p0, @p1, @p2, 1001)", "سیمان", "کیسه", CInt(Year))
    End Sub

    Private Shared Sub SeedReceipt(code As Integer, sabt As Integer)
        Sql("delete from g_anbar1 where salmali=@p0 and code_a=@p1", CInt(Year), Anbar)
        Sql("delete from g_anbar2 where salmali=@p0 and code_a=@p1", CInt(Year), Anbar)
        Sql("insert into g_anbar1 (salmali, code_g, code_a, Date, falag, sum_k, sharh, Sabt, noe) values (@p0, @p1, @p2, '1402/05/01', '0', 3000, '', @p3, 'a')", CInt(Year), code, Anbar, sabt)
        Sql("insert into g_anbar2 (salmali, code_g, code_a, r, tadad, mab_v, noe, code_k, code_g_k, code_m_k) values (@p0, @p1, @p2, 1, 3, 1000, 'a', 1001, 1, 1)", CInt(Year), code, Anbar)
        ' An empty line the user left (no item, no quantity).
        Sql("insert into g_anbar2 (salmali, code_g, code_a, r, tadad, mab_v, noe) values (@p0, @p1, @p2, 2, 0, 0, 'a')", CInt(Year), code, Anbar)
    End Sub

    Private Shared Function OpenReceipt(code As Integer) As Form_Gabz_Anbar_riyali1
        Dim f As New Form_Gabz_Anbar_riyali1
        Display(f)
        SetText(f, "TextBox7", CStr(Anbar))
        SetText(f, "TextBox1", CStr(code))
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub RegisteringAReceiptMarksItAndDropsItsEmptyLines()
        SeedWarehouseAndGoods()
        SeedReceipt(1, 0)
        Dim f = OpenReceipt(1)
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Assert.Equal("1", Txt(f, "TextBox22"))
            Run(f, "sabt_a")
            Assert.True(CBool(Sql("select Sabt from g_anbar1 where salmali=@p0 and code_a=@p1 and code_g=1", CInt(Year), Anbar)), String.Join(" / ", seen))
            Assert.Equal(1, CInt(Sql("select count(*) from g_anbar2 where salmali=@p0 and code_a=@p1 and code_g=1", CInt(Year), Anbar)))
            Assert.Equal("1", Txt(f, "TextBox10"))
        Finally
            t.Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub ARegisteredReceiptIsNeitherDeletedNorRegisteredAgainButCanBeTakenBack()
        SeedWarehouseAndGoods()
        SeedReceipt(1, 1)
        Dim f = OpenReceipt(1)
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            SetText(f, "TextBox10", "1")
            Run(f, "del")
            Assert.Equal(1, CInt(Sql("select count(*) from g_anbar1 where salmali=@p0 and code_a=@p1", CInt(Year), Anbar)))
            Assert.Contains(seen, Function(s) s.Contains("ثبت شده است"))
            Run(f, "b_sabt")
            Assert.False(CBool(Sql("select Sabt from g_anbar1 where salmali=@p0 and code_a=@p1 and code_g=1", CInt(Year), Anbar)))
            Run(f, "del")
            Assert.Equal(0, CInt(Sql("select count(*) from g_anbar2 where salmali=@p0 and code_a=@p1", CInt(Year), Anbar)))
        Finally
            t.Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub NextReceiptNumberFollowsTheWarehousesLast()
        SeedWarehouseAndGoods()
        SeedReceipt(7, 0)
        Dim f As New Form_Gabz_Anbar_riyali1
        SetText(f, "TextBox7", CStr(Anbar))
        Assert.Equal(8, CInt(Run(f, "max_code")))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub RegisteringAnIssueMarksItAndKeepsItsTotal()
        SeedWarehouseAndGoods()
        Sql("delete from havale_a1 where salmali=@p0 and code_a=@p1", CInt(Year), CStr(Anbar))
        Sql("delete from havale_a2 where salmali=@p0 and code_a=@p1", CInt(Year), CStr(Anbar))
        Sql("insert into havale_a1 (salmali, code_h, code_a, Date, falag, sum_k, sharh, noe, Sabt) values (@p0, '1', @p1, '1402/05/02', '0', 0, '', 'a', 0)", CInt(Year), CStr(Anbar))
        Sql("insert into havale_a2 (salmali, code_h, code_a, r, code_k_k, code_m_k, code_h_k, tadad, mab_v, noe) values (@p0, '1', @p1, 1, 1, 1, '1001', 2, 1000, 'a')", CInt(Year), CStr(Anbar))
        Dim f As New Form_Havale_Anbar_riyali
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Display(f)
            SetText(f, "TextBox7", CStr(Anbar))
            SetText(f, "TextBox1", "1")
            Application.DoEvents()
            Run(f, "sabt_a")
            Assert.True(CBool(Sql("select Sabt from havale_a1 where salmali=@p0 and code_a=@p1 and code_h='1'", CInt(Year), CStr(Anbar))), String.Join(" / ", seen))
            Assert.Equal(2000, CInt(Sql("select sum_k from havale_a1 where salmali=@p0 and code_a=@p1 and code_h='1'", CInt(Year), CStr(Anbar))))
        Finally
            t.Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub StockCardRunsReceiptsAndIssuesAtTheMovingAverage()
        SeedWarehouseAndGoods()
        SeedReceipt(1, 1)
        Sql("delete from havale_a1 where salmali=@p0 and code_a=@p1", CInt(Year), CStr(Anbar))
        Sql("delete from havale_a2 where salmali=@p0 and code_a=@p1", CInt(Year), CStr(Anbar))
        Sql("insert into havale_a1 (salmali, code_h, code_a, Date, falag, sum_k, sharh, noe, Sabt) values (@p0, '1', @p1, '1402/05/02', '0', 2000, '', 'a', 1)", CInt(Year), CStr(Anbar))
        Sql("insert into havale_a2 (salmali, code_h, code_a, r, code_k_k, code_m_k, code_h_k, tadad, mab_v, noe) values (@p0, '1', @p1, 1, 1, 1, '1001', 2, 1000, 'a')", CInt(Year), CStr(Anbar))
        Dim f As New Form_kardaks_kalaa1
        f.new1()
        SetText(f, "TextBox6", CStr(Anbar))
        f.c_g_k = "1"
        f.c_m_k = "1"
        f.BazsaziKala()
        Assert.Equal(1.0, f.t_m)
        Assert.Equal(1000.0, f.m_k_m)
        Assert.Equal(2, CInt(Sql("select count(*) from kardaks where code_a=@p0", Anbar)))
        f.Dispose()
    End Sub

    <Fact>
    Public Sub StockCountListIsRegisteredWithoutItsIncompleteLines()
        SeedWarehouseAndGoods()
        Sql("delete from anbargardanik where salmali=@p0", CInt(Year))
        Sql("insert into anbargardanik (salmali, code, Date, code_a, r, name_k, code_k, code_k_g, code_k_k, tadad, mablag_v, mablag_k, falag, Sabt) values (@p0, 1, '1402/12/29', @p1, 1, @p2, 1001, 1, 1, 4, '1000', 4000, '0', 0)", CInt(Year), CStr(Anbar), "سیمان")
        Sql("insert into anbargardanik (salmali, code, Date, code_a, r, falag, Sabt) values (@p0, 1, '1402/12/29', @p1, 2, '0', 0)", CInt(Year), CStr(Anbar))
        Dim f As New Form_anbargardani With {.namedatabase = "anbargardanik"}
        Dim t = Answer()
        Try
            Display(f)
            SetText(f, "TextBox1", "1")
            Application.DoEvents()
            Assert.Equal("4000", Txt(f, "TextBox4").Replace(",", ""))
            Run(f, "sabt")
            Assert.Equal(1, CInt(Sql("select count(*) from anbargardanik where salmali=@p0 and code=1", CInt(Year))))
            Assert.True(CBool(Sql("select Sabt from anbargardanik where salmali=@p0 and code=1", CInt(Year))))
        Finally
            t.Stop()
            f.Dispose()
        End Try
    End Sub

    <Fact>
    Public Sub TransferBetweenWarehousesIsRegistered()
        SeedWarehouseAndGoods()
        Sql("delete from anbar where code=92 and salmali=@p0", CInt(Year))
        Sql("insert into anbar (name, code, salmali) values (@p0, 92, @p1)", "انبار دوم", CInt(Year))
        Sql("delete from sal_mali where code=@p0", CInt(Year))
        Sql("insert into sal_mali (code, name, shoro, payan) values (@p0, '1402', '1402/01/01', '1402/12/29')", CInt(Year))
        mivirel.modPublic.namesalmali = "سال مالی :1402"
        ' The signed-in user, with the transfer right the form checks on opening.
        Sql("delete from vorod where code=904")
        Sql("insert into vorod (name, code, entagal_anbar) values (@p0, 904, 'True')", "انباردار")
        Fensaro.set_data.IdKarbar = 904
        Sql("delete from entegal_anbar where salmali=@p0", CInt(Year))
        Sql("insert into entegal_anbar (salmali, code, Date, code_a1, code_a2, r, code_k, name_k, vahad, tadad, name_a1, name_a2, code_k_g, code_k_k, falag, mablag_v, mablag_k, Sabt) values (@p0, 1, '1402/05/03', @p1, '92', 1, 1001, @p2, @p3, 1, @p4, @p5, 1, 1, '0', '1000', 1000, 0)", CInt(Year), CStr(Anbar), "سیمان", "کیسه", "انبار آزمایشی", "انبار دوم")
        Dim f As New Form_entegal_anbar_r1
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Display(f)
            SetText(f, "TextBox1", "1")
            Application.DoEvents()
            Run(f, "sabt")
            Assert.True(CBool(Sql("select Sabt from entegal_anbar where salmali=@p0 and code=1", CInt(Year))), String.Join(" / ", seen))
        Finally
            t.Stop()
            f.Close()
            f.Dispose()
        End Try
    End Sub
End Class
