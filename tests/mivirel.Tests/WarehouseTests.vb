Imports mivirel

' Warehouse documents, each through its menu item and its own boxes and buttons, on the year's one
' warehouse (Records).
Public Class WarehouseTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    Private Shared Function Grid(f As Form) As DataGridView
        Return CType(Member(f, "DataGridView1"), DataGridView)
    End Function

    Private Shared Function Locks(form As String) As Integer
        Return CInt(Sql("select count(*) from FrmFlag where FrmName=@p0 and CodeKarbar=@p1", form, User))
    End Function

    ''' <summary>Writes a goods receipt through its window: date, description (Enter), its lines of item 11, Save.</summary>
    Friend Shared Sub Receipt(f As Form, ParamArray lines As Integer())
        SetText(f, "TextBox2", "1402/05/01")
        SetText(f, "TextBox15", "خرید سیمان")
        Press(Member(f, "TextBox15"), Keys.Enter)
        For r As Integer = 0 To lines.Length \ 2 - 1
            Cell(Grid(f), r, 3, "11")
            Cell(Grid(f), r, 8, lines(2 * r))
            Cell(Grid(f), r, 9, lines(2 * r + 1))
        Next
        Click(f, "SaveToolStripButton")
    End Sub

    Friend Shared Sub ClearDocuments()
        For Each t In {"g_anbar1", "g_anbar2", "havale_a1", "havale_a2", "mojode_aval_dore", "entegal_anbar", "mojode_aval_dore_amval", "mojode_aval_dore_amval_vahedha"}
            Sql("delete from " & t & " where salmali=@p0", CInt(Year))
        Next
    End Sub

    <Fact>
    Public Sub GoodsReceiptIsWrittenAndRegisteredAndHoldsItsLockWhileOpen()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String), locked As Integer, shown As Integer
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    Receipt(f, 4, 2500, 2, 3000)
                    locked = Locks("Form_Gabz_Anbar_riyali1")
                    shown = Grid(f).Rows.Cast(Of DataGridViewRow).Count(Function(r) Val(r.Cells(8).Value & "") > 0)
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select sabt from g_anbar1 where salmali=@p0 and code_a=@p1 and code_g=1", CInt(Year), Anbar)), String.Join(" / ", seen))
        Assert.Equal(16000, CInt(Sql("select sum_k from g_anbar1 where salmali=@p0 and code_g=1", CInt(Year))))
        ' Both typed lines are written and shown; the empty line Enter left after the last is dropped on registering.
        Assert.Equal(2, shown)
        Assert.Equal(11, CInt(Sql("select code_k from g_anbar2 where salmali=@p0 and code_g=1 and tadad=4 and mab_v=2500", CInt(Year))))
        Assert.Equal(11, CInt(Sql("select code_k from g_anbar2 where salmali=@p0 and code_g=1 and r=2 and tadad=2 and mab_v=3000", CInt(Year))))
        Assert.Equal(2, CInt(Sql("select count(*) from g_anbar2 where salmali=@p0 and code_g=1", CInt(Year))))
        ' The receipt is locked to this user while its window is open, and freed when it closes.
        Assert.Equal(1, locked)
        Assert.Equal(0, Locks("Form_Gabz_Anbar_riyali1"))
    End Sub

    <Fact>
    Public Sub GoodsReceiptLineTakesItsPurchaseRequestFromThePicker()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            RequestTests.PurchaseRequest()
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/06/05")
                    SetText(f, "TextBox15", "خرید طبق درخواست")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Grid(f).CurrentCell = Grid(f).Rows(0).Cells(1)
                    Within(Of Form_entakhab_DarkhatA)(Sub() Press(Grid(f), Keys.F1),
                        Sub(p)
                            Dim list = CType(Member(p, "GridEX1"), DataGridView)
                            list.CurrentCell = list.Rows(0).Cells(0)
                            Press(list, Keys.Enter)
                        End Sub)
                    Cell(Grid(f), 0, 9, 2600)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select sabt from g_anbar1 where salmali=@p0 and noe='a' and code_g=1", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal(13000, CInt(Sql("select sum_k from g_anbar1 where salmali=@p0 and noe='a' and code_g=1", CInt(Year))))
        Assert.Equal(5, CInt(Sql("select tadad from g_anbar2 where salmali=@p0 and noe='a' and code_gKh=22 and rKh=1 and code_k=11", CInt(Year))))
    End Sub

    <Fact>
    Public Sub ARegisteredReceiptIsNotDeletedUntilItIsTakenBack()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String), kept As Integer
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    Receipt(f, 1, 100)
                    Click(f, "ToolStripButton4")
                    kept = CInt(Sql("select count(*) from g_anbar1 where salmali=@p0", CInt(Year)))
                    Click(f, "ToolStripButton1")
                    Click(f, "ToolStripButton4")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal(1, kept)
        Assert.Contains(seen, Function(s) s.Contains("ثبت شده است"))
        Assert.Equal(0, CInt(Sql("select count(*) from g_anbar1 where salmali=@p0", CInt(Year))))
        Assert.Equal(0, CInt(Sql("select count(*) from g_anbar2 where salmali=@p0", CInt(Year))))
    End Sub

    ''' <summary>Writes an asset receipt of one desk bought on purchase request 7, through its window.</summary>
    Private Shared Sub AssetReceipt()
        Within(Of Form_Gabz_Anbar_riyali_amvalSanad1)(Sub() Item(Main, "قبضاموالToolStripMenuItem").PerformClick(),
            Sub(f)
                SetText(f, "TextBox2", "1402/05/02")
                SetText(f, "TextBox15", "خرید میز")
                Press(Member(f, "TextBox15"), Keys.Enter)
                Cell(Grid(f), 0, 3, "21")
                Cell(Grid(f), 0, 5, 7)
                Cell(Grid(f), 0, 9, 1)
                Cell(Grid(f), 0, 10, 800000)
                Click(f, "SaveToolStripButton")
            End Sub)
    End Sub

    <Fact>
    Public Sub AssetReceiptIsWrittenAndRegisteredWithItsAssetNumber()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            AssetReceipt()
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select sabt from g_anbar1 where salmali=@p0 and noe='b' and code_g=1", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal(1, CInt(Sql("select count(*) from g_anbar2 where salmali=@p0 and noe='b' and code_g=1", CInt(Year))))
        Assert.Equal(800000, CInt(Sql("select mab_v from g_anbar2 where salmali=@p0 and noe='b' and code_k=21 and sh_amval>0", CInt(Year))))
    End Sub

    <Fact>
    Public Sub AssetOfAnAssetReceiptIsIssuedToAUnit()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String), again As String = Nothing
        Dim t = Answer(seen)
        Try
            AssetReceipt()
            Dim amval = CInt(Sql("select sh_amval from g_anbar2 where salmali=@p0 and noe='b'", CInt(Year)))
            Within(Of Form_Havale_Anbar_riyali_amval)(Sub() Item(Main, "حوالهاموالToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/03")
                    SetText(f, "TextBox3", "تحویل میز")
                    Press(Member(f, "TextBox3"), Keys.Enter)
                    Cell(Grid(f), 0, 3, amval)
                    Cell(Grid(f), 0, 6, 1)
                    Cell(Grid(f), 0, 8, 1)
                    Click(f, "SaveToolStripButton")
                End Sub)
            ' Opened again, the window starts a new issue.
            Within(Of Form_Havale_Anbar_riyali_amval)(Sub() Item(Main, "حوالهاموالToolStripMenuItem").PerformClick(), Sub(f) again = Txt(f, "TextBox1"))
        Finally
            t.Stop()
        End Try
        Assert.Equal("", again)
        Assert.True(CBool(Sql("select sabt from havale_a1 where salmali=@p0 and noe='b' and code_h=1", CInt(Year))), String.Join(" / ", seen))
        ' The desk, from asset receipt 1, goes to the unit (account 101/1) under the asset account 102/1.
        Assert.Equal(1, CInt(Sql("select sh_gabz from havale_a2 where salmali=@p0 and noe='b' and code_h=1 and code_m_t=1 and code_m_m=1", CInt(Year))))
    End Sub

    <Fact>
    Public Sub AnAssetIssuePrintedOnItsOwnLayoutNamesTheSecondSignerBesideTheStorekeeper()
        Records.Base()
        ClearDocuments()
        ' The year's signers, as the accounting settings hold them: the storekeeper and the second signer.
        Accounts("delete from amzakonadegan where code in (93,94)")
        Accounts("insert into amzakonadegan (code, amzakonade, semat, name, date_as, date_ta, code_a, code_sh, code_b, code_da, code_dy) values (93, @p0, @p0, @p1, '1402/01/01', '1402/12/29', '0', '0', '0', '0', '0')", "انباردار", "رضا انباری")
        Accounts("insert into amzakonadegan (code, amzakonade, semat, name, date_as, date_ta, code_a, code_sh, code_b, code_da, code_dy) values (94, @p0, @p0, @p1, '1402/01/01', '1402/12/29', '0', '0', '0', '0', '0')", "دوم", "مریم سعیدی")
        Dim company = Fensaro.set_data.name_shercat
        Dim signers As New List(Of String)
        Dim t = Answer()
        Try
            ' Signed in to the council whose asset issues print on their own layout.
            Fensaro.set_data.name_shercat = "شهرداری اسکو"
            AssetReceipt()
            Dim amval = CInt(Sql("select sh_amval from g_anbar2 where salmali=@p0 and noe='b'", CInt(Year)))
            Within(Of Form_Havale_Anbar_riyali_amval)(Sub() Item(Main, "حوالهاموالToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/03")
                    SetText(f, "TextBox3", "تحویل میز")
                    Press(Member(f, "TextBox3"), Keys.Enter)
                    Cell(Grid(f), 0, 3, amval)
                    Cell(Grid(f), 0, 6, 1)
                    Cell(Grid(f), 0, 8, 1)
                    Click(f, "SaveToolStripButton")
                    ' The registered issue printed with each of the window's two print buttons.
                    For Each button In {"ToolStripButton3", "PrintToolStripButton"}
                        Within(Of Form_gozaresh)(Sub() Click(f, button), Sub(g) signers.Add(ReportTests.Parameter(g, "name1") & "|" & ReportTests.Parameter(g, "name2")))
                    Next
                End Sub)
        Finally
            t.Stop()
            Fensaro.set_data.name_shercat = company
            Accounts("delete from amzakonadegan where code in (93,94)")
        End Try
        Assert.Equal({"رضا انباری|مریم سعیدی", "رضا انباری|مریم سعیدی"}, signers.ToArray())
    End Sub

    <Fact>
    Public Sub AssetRegisterPrintsTheAssetOfAnAssetReceipt()
        Records.Base()
        ClearDocuments()
        Dim rows As DataTable = Nothing
        Dim t = Answer()
        Try
            AssetReceipt()
            Within(Of Form_gozarsh_amval)(Sub() Item(Main, "گزارشاموالToolStripMenuItem").PerformClick(),
                Sub(f) Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"),
                    Sub(g) rows = PrintedRows(g)))
        Finally
            t.Stop()
        End Try
        ' The desk of asset receipt 1, received on 1402/05/02 at 800,000 in the warehouse, not issued.
        Dim desk = rows.Rows.Cast(Of DataRow).Single(Function(r) Val(r("salmali") & "") = CInt(Year) AndAlso r("name_k").ToString() = "میز")
        Assert.Equal({"1", "1402/05/02", "800000", Anbar.ToString(), "", "3"}, {"code_g", "date_g", "mab_v_g", "code_a", "code_h", "mojode"}.Select(Function(c) Trim(desk(c) & "")).ToArray())
    End Sub

    <Fact>
    Public Sub AnAssetNumberAlreadyReceivedIsNotKeptOnAnotherReceiptsLine()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String), taken As Integer
        Dim t = Answer(seen)
        Try
            AssetReceipt()
            taken = CInt(Sql("select sh_amval from g_anbar2 where salmali=@p0 and noe='b' and code_g=1", CInt(Year)))
            ' A second desk, on which the user types the first desk's asset number.
            Within(Of Form_Gabz_Anbar_riyali_amvalSanad1)(Sub() Item(Main, "قبضاموالToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/04")
                    SetText(f, "TextBox15", "خرید میز دوم")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Cell(Grid(f), 0, 3, "21")
                    Cell(Grid(f), 0, 5, 7)
                    Cell(Grid(f), 0, 6, taken)
                    Cell(Grid(f), 0, 9, 1)
                    Cell(Grid(f), 0, 10, 900000)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Contains(seen, Function(s) s.Contains("شماره اموال تکراری"))
        ' The second desk keeps a number of its own.
        Dim second = CInt(Sql("select sh_amval from g_anbar2 where salmali=@p0 and noe='b' and code_g=2", CInt(Year)))
        Assert.True(second > 0, String.Join(" / ", seen))
        Assert.NotEqual(taken, second)
    End Sub

    <Fact>
    Public Sub TheAssetIssueMadeOnRegisteringAnAssetReceiptNumbersItsLinesFromOne()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String), issue As String = Nothing
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali_amvalSanad1)(Sub() Item(Main, "قبضاموالToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/02")
                    SetText(f, "TextBox15", "خرید میز")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Cell(Grid(f), 0, 3, "21")
                    Cell(Grid(f), 0, 5, 7)
                    ' The desk is marked to be issued (havale_moshatgim) with the "select all" box.
                    CallByName(Member(f, "CheckBoxX1"), "Checked", CallType.Let, True)
                    Cell(Grid(f), 0, 9, 1)
                    Cell(Grid(f), 0, 10, 800000)
                    ' Registering opens the asset issue made from the marked line.
                    Within(Of Form_Havale_Anbar_riyali_amval)(Sub() Click(f, "SaveToolStripButton"), Sub(h) issue = Txt(h, "TextBox1"))
                End Sub)
        Finally
            t.Stop()
            ' The issue, left unregistered, refuses to close and is only hidden, which leaves the
            ' receipt's window disabled: both windows start afresh for the next tests.
            Forget("Form_Havale_Anbar_riyali_amval")
            Forget("Form_Gabz_Anbar_riyali_amvalSanad1")
        End Try
        Assert.Equal("1", issue)
        Assert.Equal(1, CInt(Sql("select min(r) from havale_a2 where salmali=@p0 and noe='b' and sh_gabz=1", CInt(Year))))
    End Sub

    <Fact>
    Public Sub AGoodsReceiptLineThatTakesTheTotalPastTwelveDigitsIsRefusedNotTheNextLine()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/01")
                    SetText(f, "TextBox15", "خرید سیمان")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    ' 100 x 10,000,000,000 = 1,000,000,000,000: thirteen digits.
                    Cell(Grid(f), 0, 3, "11")
                    Cell(Grid(f), 0, 8, 100)
                    Cell(Grid(f), 0, 9, "10000000000")
                    Cell(Grid(f), 1, 3, "11")
                    Cell(Grid(f), 1, 8, 2)
                    Cell(Grid(f), 1, 9, 3000)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Contains(seen, Function(s) s.Contains("12 رقم"))
        ' The unit price that overflowed is refused on its own line; the next line is kept as typed.
        Assert.Equal(0L, CLng(Sql("select mab_v from g_anbar2 where salmali=@p0 and noe='a' and code_g=1 and r=1", CInt(Year))))
        Assert.Equal(1, CInt(Sql("select count(*) from g_anbar2 where salmali=@p0 and noe='a' and code_g=1 and code_k=11 and tadad=2 and mab_v=3000", CInt(Year))))
    End Sub

    <Fact>
    Public Sub GoodsIssueIsWrittenAndRegisteredWithItsTotal()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) Receipt(f, 4, 2500))
            Within(Of Form_Havale_Anbar_riyali)(Sub() Item(Main, "حوالهانبارریالیToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/10")
                    SetText(f, "TextBox3", "مصرف تعمیرات")
                    Press(Member(f, "TextBox3"), Keys.Enter)
                    Cell(Grid(f), 0, 3, "11")
                    Cell(Grid(f), 0, 5, 1)
                    Cell(Grid(f), 0, 7, 1)
                    Cell(Grid(f), 0, 10, 3)
                    Cell(Grid(f), 0, 11, 2500)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select sabt from havale_a1 where salmali=@p0 and noe='a' and code_h='1'", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal(7500, CInt(Sql("select sum_k from havale_a1 where salmali=@p0 and noe='a' and code_h='1'", CInt(Year))))
    End Sub

    <Fact>
    Public Sub GoodsIssueLeftWithOnlyItsEmptyLineIsRemovedWhenItsWindowCloses()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String), written As Integer
        Dim t = Answer(seen)
        Try
            Within(Of Form_Havale_Anbar_riyali)(Sub() Item(Main, "حوالهانبارریالیToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/10")
                    SetText(f, "TextBox3", "مصرف تعمیرات")
                    Press(Member(f, "TextBox3"), Keys.Enter)
                    written = CInt(Sql("select count(*) from havale_a1 where salmali=@p0 and noe='a'", CInt(Year)))
                End Sub)
        Finally
            t.Stop()
        End Try
        ' Enter wrote the issue and its first, empty line; closed without a line typed, neither is kept.
        Assert.Equal(1, written)
        Assert.Equal(0, CInt(Sql("select count(*) from havale_a2 where salmali=@p0 and noe='a'", CInt(Year))))
        Assert.Equal(0, CInt(Sql("select count(*) from havale_a1 where salmali=@p0 and noe='a'", CInt(Year))))
    End Sub

    <Fact>
    Public Sub StockCountListNamesItsGoodsAndIsRegisteredWithoutItsEmptyLine()
        Records.Base()
        Sql("delete from anbargardanik where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_anbargardani)(Sub() Item(Main, "لیستانبارکردانیToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/12/29")
                    SetText(f, "TextBox6", CStr(Anbar))
                    Press(Member(f, "TextBox6"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "11")
                    Cell(Grid(f), 0, 4, 5)
                    Cell(Grid(f), 0, 5, 2400)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select Sabt from anbargardanik where salmali=@p0 and code=1", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal(1, CInt(Sql("select count(*) from anbargardanik where salmali=@p0 and code=1", CInt(Year))))
        Assert.Equal("سیمان", Sql("select name_k from anbargardanik where salmali=@p0 and code=1 and tadad=5 and mablag_k=12000 and code_k_g=1 and code_k_k=1", CInt(Year)))
    End Sub

    ''' <summary>Writes the warehouse's opening balance of 10 bags at 2,000 through its window.</summary>
    Private Shared Sub OpeningBalance()
        Within(Of Form_mojode_aval_dorea_r1)(Sub() Item(Main, "موجودیاولدورهریالیToolStripMenuItem").PerformClick(),
            Sub(f)
                SetText(f, "TextBox2", "1402/01/01")
                SetText(f, "TextBox6", CStr(Anbar))
                Press(Member(f, "TextBox6"), Keys.Enter)
                Cell(Grid(f), 0, 1, "11")
                Cell(Grid(f), 0, 4, 10)
                Cell(Grid(f), 0, 5, 2000)
                Click(f, "SaveToolStripButton")
            End Sub)
    End Sub

    <Fact>
    Public Sub StockCountsPrintTheirCountedLinesNotTheOpeningBalanceOfTheirNumber()
        Records.Base()
        Sql("delete from anbargardanik where salmali=@p0", CInt(Year))
        Sql("delete from anbargardania where salmali=@p0", CInt(Year))
        Sql("delete from mojode_aval_dore where salmali=@p0", CInt(Year))
        Dim printed As New List(Of String)
        Dim t = Answer()
        Try
            OpeningBalance()
            ' The goods count (9 bags of cement) and the assets count (3 desks), each from its menu item.
            For Each count As String() In {New String() {"لیستانبارکردانیToolStripMenuItem", "11", "9"}, New String() {"لیستاموالگردانیToolStripMenuItem", "21", "3"}}
                Within(Of Form_anbargardani)(Sub() Item(Main, count(0)).PerformClick(),
                    Sub(f)
                        SetText(f, "TextBox2", "1402/12/29")
                        SetText(f, "TextBox6", CStr(Anbar))
                        Press(Member(f, "TextBox6"), Keys.Enter)
                        Cell(Grid(f), 0, 1, count(1))
                        Cell(Grid(f), 0, 4, count(2))
                        Cell(Grid(f), 0, 5, 2000)
                        Click(f, "SaveToolStripButton")
                        Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"),
                            Sub(g) printed.AddRange(PrintedRows(g).Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", {"code_k", "tadad", "mablag_k", "code_a"}.Select(Function(c) Trim(r(c) & ""))))))
                    End Sub)
            Next
        Finally
            t.Stop()
        End Try
        ' The layouts name mojode_aval_dore, but each prints its own list's lines, not the 10 bags of opening balance 1.
        Assert.Equal({"11|9|18000|" & Anbar, "21|3|6000|" & Anbar}, printed.ToArray())
    End Sub

    <Fact>
    Public Sub OpeningBalancesAreWrittenAndRegistered()
        Records.Base()
        Sql("delete from mojode_aval_dore where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            OpeningBalance()
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select Sabt from mojode_aval_dore where salmali=@p0 and code=1", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal(20000, CInt(Sql("select mablag_k from mojode_aval_dore where salmali=@p0 and code=1 and code_k=11 and tadad=10", CInt(Year))))
    End Sub

    <Fact>
    Public Sub AssetOpeningBalancesAreWrittenWithTheirAssetNumbersAndRegistered()
        Records.Base()
        Sql("delete from mojode_aval_dore_amval")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_mojode_aval_dore_amval)(Sub() Item(Main, "موجودیاولدورهمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/01/01")
                    SetText(f, "TextBox6", CStr(Anbar))
                    Press(Member(f, "TextBox6"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "21")
                    Cell(Grid(f), 0, 6, 500000)
                    Cell(Grid(f), 1, 1, "21")
                    Cell(Grid(f), 1, 6, 700000)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select min(cast(Sabt as int)) from mojode_aval_dore_amval where salmali=@p0 and code=1", CInt(Year))), String.Join(" / ", seen))
        ' Two desks of the warehouse, named as defined, each one asset under its own number; the empty line Enter left is dropped.
        Assert.Equal(2, CInt(Sql("select count(*) from mojode_aval_dore_amval where code=1 and code_k=21 and code_a=@p0 and tadad=1 and name_k=@p1 and name_a=@p2", CStr(Anbar), "میز", "انبار مرکزی")))
        Assert.Equal(1200000, CInt(Sql("select sum(cast(mablag_k as float)) from mojode_aval_dore_amval where code=1")))
        Dim first = CInt(Sql("select sh_amval from mojode_aval_dore_amval where code=1 and r=1 and mablag_v='500000'"))
        Assert.True(first > 0)
        Assert.Equal(first + 1, CInt(Sql("select sh_amval from mojode_aval_dore_amval where code=1 and r=2 and mablag_v='700000'")))
    End Sub

    <Fact>
    Public Sub UnitsAssetOpeningBalancesAreWrittenWithTheirAccountsAndRegistered()
        Records.Base()
        Sql("delete from mojode_aval_dore_amval_vahedha")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_mojode_aval_dore_amval_vahedha)(Sub() Item(Main, "موجودیاولدورهاموالواحدهاToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/01/01")
                    SetText(f, "TextBox3", "1402/01/05")
                    SetText(f, "TextBox6", CStr(Anbar))
                    Press(Member(f, "TextBox6"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "21")
                    Cell(Grid(f), 0, 3, 9001)
                    Cell(Grid(f), 0, 4, 1)
                    Cell(Grid(f), 0, 6, 1)
                    Cell(Grid(f), 0, 9, 1)
                    Cell(Grid(f), 0, 10, 650000)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select min(cast(Sabt as int)) from mojode_aval_dore_amval_vahedha where code=1")), String.Join(" / ", seen))
        ' The desk, asset 9001, used by the unit 101/1 under the asset account 102/1.
        Assert.Equal(650000, CInt(Sql("select mablag_k from mojode_aval_dore_amval_vahedha where code=1 and code_k=21 and sh_amval=9001 and code_k_m=102 and code_m_m=1 and code_k_t=101 and code_m_t=1 and code_a=@p0", CStr(Anbar))))
        Assert.Equal(1, CInt(Sql("select count(*) from mojode_aval_dore_amval_vahedha where code=1")))
    End Sub

    <Fact>
    Public Sub OpeningBalancesLoadLastYearsClosingStock()
        Records.Base(900, "1401")
        Records.Base()
        ClearDocuments()
        Sql("delete from g_anbar1 where salmali=900")
        Sql("delete from g_anbar2 where salmali=900")
        Sql("delete from mojode_aval_dore where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            ' Last year: a receipt of 4 bags at 2,500.
            ChooseYear(900)
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) Receipt(f, 4, 2500))
            ' This year, as the sign-in shows it: the opening balances of the warehouse, loaded from last year.
            Connect()
            Within(Of Form_mojode_aval_dorea_r1)(Sub() Item(Main, "موجودیاولدورهریالیToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox6", CStr(Anbar))
                    Click(f, "ToolStripButton10")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal(10000, CInt(Sql("select mablag_k from mojode_aval_dore where salmali=@p0 and code_a=@p1 and code_k=11 and tadad=4", CInt(Year), CStr(Anbar))))
    End Sub

    <Fact>
    Public Sub StockCardShowsAnItemsMovementsWithTheirBalanceAndPrintsThem()
        Records.Base()
        ClearDocuments()
        Dim balance As Object() = Nothing, printed As String = Nothing
        Dim t = Answer()
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) Receipt(f, 4, 2500))
            Within(Of Form_kardaks_kalaa1)(Sub() Item(Main, "کاردکسکالاToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox6", CStr(Anbar))
                    SetText(f, "TextBox7", "11")
                    Click(f, "Button1")
                    Dim card = Grid(f)
                    Dim last = card.Rows(card.Rows.Count - 1)
                    balance = {last.Cells("t_m").Value, last.Cells("g_m_v").Value, last.Cells("g_m_k").Value}
                    Within(Of Form_gozaresh)(Sub() Click(f, "Button2"), Sub(g) printed = CStr(Member(Member(Member(g, "CrystalReportViewer1"), "ReportSource"), "RecordSelectionFormula")))
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal({CObj(4.0), 2500.0, 10000.0}, balance)
        Assert.Equal("{kardaks.code_a}=91 and {kardaks.code_k_g}=1 and {kardaks.code_k_k}=1", printed)
    End Sub

    <Fact>
    Public Sub WarehouseLedgerListsTheWarehousesReceiptLines()
        Records.Base()
        ClearDocuments()
        Dim line As Object() = Nothing
        Dim t = Answer()
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) Receipt(f, 4, 2500))
            Within(Of Form_gozarsh_anbar)(Sub() Item(Main, "دفترانبارToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "t25", CStr(Anbar))
                    SetText(f, "t1", "1")
                    SetText(f, "t3", "1")
                    Click(f, "Button1")
                    Dim g = Grid(f)
                    line = {g.Rows.Count, g.Rows(0).Cells("name2").Value, g.Rows(0).Cells("tadad_g").Value}
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal({CObj(1), "سیمان", 4.0}, line)
    End Sub

    <Fact>
    Public Sub TransferBetweenWarehousesIsWrittenAndRegistered()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) Receipt(f, 4, 2500))
            Sql("insert into anbar (name, code, salmali) values (@p0, 92, @p1)", "انبار فرعی", CInt(Year))
            Within(Of Form_entegal_anbar_r1)(Sub() Item(Main, "انتقالبینانبارهاToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/20")
                    SetText(f, "TextBox6", CStr(Anbar))
                    SetText(f, "TextBox8", "92")
                    Press(Member(f, "TextBox8"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "11")
                    Cell(Grid(f), 0, 4, 3)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select Sabt from entegal_anbar where salmali=@p0 and code=1 and code_a2='92' and name_a1=@p1 and name_a2=@p2", CInt(Year), "انبار مرکزی", "انبار فرعی")), String.Join(" / ", seen))
        Assert.Equal(3, CInt(Sql("select tadad from entegal_anbar where salmali=@p0 and code=1 and code_k=11", CInt(Year))))
    End Sub

    <Fact>
    Public Sub TransferLineOfAnItemTakenFromThePickerIsValuedUpToTheTransfersDate()
        Records.Base()
        ClearDocuments()
        Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('1', '11', @p0, @p1, @p2, 111)", "گچ", "کیسه", CInt(Year))
        Dim seen As New List(Of String), price As Object = Nothing
        Forget("Form_entegal_anbar_r1")
        Dim t = Answer(seen)
        Try
            ' Plaster comes in at 2500 before the transfer's date and at 4500 after it.
            For Each r In {New Object() {"1402/05/01", 2500}, New Object() {"1402/06/01", 4500}}
                Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(),
                    Sub(f)
                        SetText(f, "TextBox2", CStr(r(0)))
                        SetText(f, "TextBox15", "خرید گچ")
                        Press(Member(f, "TextBox15"), Keys.Enter)
                        Cell(Grid(f), 0, 3, "111")
                        Cell(Grid(f), 0, 8, 4)
                        Cell(Grid(f), 0, 9, r(1))
                        Click(f, "SaveToolStripButton")
                    End Sub)
            Next
            ' Group 11's item 1 has the same code 111, so typing it opens the item picker.
            Sql("insert into groh_kala (code, name, salmali, amval, khadamat) values (11, @p0, @p1, 0, 0)", "رنگ", CInt(Year))
            Sql("insert into kala (code1, code2, name2, vahad, salmali, code_k) values ('11', '1', @p0, @p1, @p2, 111)", "رنگ روغنی", "قوطی", CInt(Year))
            Sql("insert into anbar (name, code, salmali) values (@p0, 92, @p1)", "انبار فرعی", CInt(Year))
            Within(Of Form_entegal_anbar_r1)(Sub() Item(Main, "انتقالبینانبارهاToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/20")
                    SetText(f, "TextBox6", CStr(Anbar))
                    SetText(f, "TextBox8", "92")
                    Press(Member(f, "TextBox8"), Keys.Enter)
                    Within(Of Form_select_kalaa)(Sub() Cell(Grid(f), 0, 1, "111"),
                        Sub(p)
                            Dim list = CType(Member(p, "DataGridView2"), DataGridView)
                            list.CurrentCell = list.Rows.Cast(Of DataGridViewRow).First(Function(x) CStr(x.Cells(3).Value) = "گچ").Cells(0)
                            Click(p, "ToolStripButton1")
                        End Sub)
                    price = Grid(f).Rows(0).Cells(5).Value
                End Sub)
        Finally
            t.Stop()
            Forget("Form_entegal_anbar_r1")
        End Try
        Assert.Equal(2500.0, CDbl(price))
    End Sub

    <Fact>
    Public Sub UnitsAssetOpeningBalanceLineDoesNotKeepAnAssetNumberAlreadyUsed()
        Records.Base()
        Sql("delete from mojode_aval_dore_amval_vahedha")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_mojode_aval_dore_amval_vahedha)(Sub() Item(Main, "موجودیاولدورهاموالواحدهاToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/01/01")
                    SetText(f, "TextBox3", "1402/01/05")
                    SetText(f, "TextBox6", CStr(Anbar))
                    Press(Member(f, "TextBox6"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "21")
                    Cell(Grid(f), 0, 3, 9001)
                    Cell(Grid(f), 0, 4, 1)
                    Cell(Grid(f), 0, 6, 1)
                    Cell(Grid(f), 0, 9, 1)
                    Cell(Grid(f), 0, 10, 650000)
                    ' A second desk typed under the first desk's asset number.
                    Cell(Grid(f), 1, 1, "21")
                    Cell(Grid(f), 1, 3, 9001)
                    Cell(Grid(f), 1, 4, 1)
                    Cell(Grid(f), 1, 6, 1)
                    Cell(Grid(f), 1, 9, 1)
                    Cell(Grid(f), 1, 10, 300000)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Contains(seen, Function(x) x.Contains("شماره اموال تکراری می باشد"))
        ' Asset 9001 stays the first desk's alone.
        Assert.Equal(1, CInt(Sql("select count(*) from mojode_aval_dore_amval_vahedha where code=1 and sh_amval=9001")))
        Assert.Equal(650000, CInt(Sql("select mablag_k from mojode_aval_dore_amval_vahedha where code=1 and sh_amval=9001")))
    End Sub

    <Fact>
    Public Sub EnterInTheTransferNumberBoxKeepsTheOpenTransferForItsRegistration()
        Records.Base()
        ClearDocuments()
        Dim seen As New List(Of String)
        Dim number As String = Nothing
        ' The transfer window, which keeps the last transfer it showed, starts afresh as when the
        ' program has not opened it yet; it is left so for the next tests too.
        Forget("Form_entegal_anbar_r1")
        Dim t = Answer(seen)
        Try
            Within(Of Form_Gabz_Anbar_riyali1)(Sub() Item(Main, "حوالهانبارمقداریToolStripMenuItem1").PerformClick(), Sub(f) Receipt(f, 4, 2500))
            Sql("insert into anbar (name, code, salmali) values (@p0, 92, @p1)", "انبار فرعی", CInt(Year))
            Within(Of Form_entegal_anbar_r1)(Sub() Item(Main, "انتقالبینانبارهاToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/05/20")
                    SetText(f, "TextBox6", CStr(Anbar))
                    SetText(f, "TextBox8", "92")
                    Press(Member(f, "TextBox8"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "11")
                    Cell(Grid(f), 0, 4, 3)
                    ' The user tabs back into the number box, which selects its whole text, and
                    ' presses Enter to go on to the date.
                    Dim box = CType(Member(f, "TextBox1"), TextBox)
                    box.Focus()
                    box.SelectAll()
                    Press(box, Keys.Enter)
                    number = box.Text
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
            Forget("Form_entegal_anbar_r1")
        End Try
        Assert.Equal("1", number)
        Assert.True(CBool(Sql("select Sabt from entegal_anbar where salmali=@p0 and code=1 and code_k=11 and tadad=3", CInt(Year))), String.Join(" / ", seen))
    End Sub
End Class
