Imports mivirel

' Requests: goods from the warehouse, purchases, work, and the handover minutes, each through its
' menu item and its own buttons.
Public Class RequestTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub GoodsRequestIsWrittenRegisteredAndPrinted()
        Records.Base()
        Sql("delete from DarkastAnbar1 where salmali=@p0", CInt(Year))
        Sql("delete from DarkastAnbar2 where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String), printed As String = Nothing
        Dim t = Answer(seen)
        Try
            Within(Of Form_DarkhastAsAnbar)(Sub() Item(Main, "درخواستکالاازانبارToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/06/01")
                    SetText(f, "t3", "1011")
                    SetText(f, "t5", "1012")
                    SetText(f, "TextBox15", "لوازم تعمیر")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    Cell(grid, 0, 1, "11")
                    Cell(grid, 0, 4, 3)
                    Click(f, "SaveToolStripButton")
                    Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"),
                        Sub(g) printed = CStr(Member(Member(Member(g, "CrystalReportViewer1"), "ReportSource"), "RecordSelectionFormula")))
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(CBool(Sql("select sabt from DarkastAnbar1 where salmali=@p0 and code_g=1", CInt(Year))), String.Join(" / ", seen))
        Assert.Equal("واحد خدمات", Sql("select name2 from hasab_moein where salmali=@p0 and code1=101 and code2=(select Code2M from DarkastAnbar1 where salmali=@p0 and code_g=1)", CInt(Year)))
        Assert.Equal(3, CInt(Sql("select tadad from DarkastAnbar2 where salmali=@p0 and code_g=1 and code_k='11'", CInt(Year))))
        Assert.Contains("{DarkastAnbar.code_g}=1", printed)
    End Sub

    <Fact>
    Public Sub GoodsRequestKeepsANegativeQuantityTypedAsItsSize()
        Records.Base()
        Sql("delete from DarkastAnbar1 where salmali=@p0", CInt(Year))
        Sql("delete from DarkastAnbar2 where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_DarkhastAsAnbar)(Sub() Item(Main, "درخواستکالاازانبارToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/06/01")
                    SetText(f, "t3", "1011")
                    SetText(f, "t5", "1012")
                    SetText(f, "TextBox15", "لوازم تعمیر")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    Cell(grid, 0, 1, "11")
                    Cell(grid, 0, 4, -3)
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal(3, CInt(Sql("select tadad from DarkastAnbar2 where salmali=@p0 and code_g=1 and code_k='11'", CInt(Year))))
    End Sub

    <Fact>
    Public Sub PurchaseRequestWhoseOnlyLineHasNoItemIsKeptWhenRegistered()
        Records.Base()
        Sql("delete from Darkhastkharid1 where salmali=@p0", CInt(Year))
        Sql("delete from Darkhastkharid2 where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_DarkhastKharid2)(Sub() Item(Main, "درخواستخریدToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "t2", "1402/06/01")
                    SetText(f, "t3", "1011")
                    SetText(f, "t5", "1012")
                    SetText(f, "t1", "2")
                    Press(Member(f, "t1"), Keys.D2)
                    SetText(f, "t1", "22")
                    Press(Member(f, "t1"), Keys.D2)
                    Press(Member(f, "t1"), Keys.Enter)
                    ' A quantity, its item not chosen yet; then Save, its questions answered Yes.
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    Cell(grid, 0, 6, 5)
                    Click(f, "SaveToolStripButton")
                    ' Told to complete it, the user picks the item and saves again.
                    Cell(grid, 0, 3, "11")
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.True(Sql("select sabt from Darkhastkharid1 where salmali=@p0 and code_g=22", CInt(Year)) & "" = "1", String.Join(" / ", seen))
        Assert.Equal(5, CInt(Sql("select tadad from Darkhastkharid2 where salmali=@p0 and code_g=22 and code_k='11'", CInt(Year))))
    End Sub

    ''' <summary>Writes and registers purchase request 22 (5 bags of item 11) through its window, its number typed key by key.</summary>
    Friend Shared Sub PurchaseRequest()
        Sql("delete from Darkhastkharid1 where salmali=@p0", CInt(Year))
        Sql("delete from Darkhastkharid2 where salmali=@p0", CInt(Year))
        ' Receipt lines taken from the year's requests go too: the request window locks a line that a receipt took.
        Sql("delete from g_anbar2 where salmaliKh=@p0", CInt(Year))
        Within(Of Form_DarkhastKharid2)(Sub() Item(Main, "درخواستخریدToolStripMenuItem").PerformClick(),
            Sub(f)
                SetText(f, "t2", "1402/06/01")
                SetText(f, "t3", "1011")
                SetText(f, "t5", "1012")
                SetText(f, "t1", "2")
                Press(Member(f, "t1"), Keys.D2)
                SetText(f, "t1", "22")
                Press(Member(f, "t1"), Keys.D2)
                Press(Member(f, "t1"), Keys.Enter)
                Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                Cell(grid, 0, 3, "11")
                Cell(grid, 0, 6, 5)
                Click(f, "SaveToolStripButton")
            End Sub)
    End Sub

    <Fact>
    Public Sub PurchaseRequestIsWrittenUnderTheNumberTypedAndRegistered()
        Records.Base()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            PurchaseRequest()
        Finally
            t.Stop()
        End Try
        Assert.Equal(22, CInt(Sql("select code_g from Darkhastkharid1 where salmali=@p0", CInt(Year))))
        Assert.True(Sql("select sabt from Darkhastkharid1 where salmali=@p0 and code_g=22", CInt(Year)) & "" = "1", String.Join(" / ", seen))
        Assert.Equal(5, CInt(Sql("select tadad from Darkhastkharid2 where salmali=@p0 and code_g=22 and code_k='11'", CInt(Year))))
        ' The window closes once the request is registered.
        Assert.DoesNotContain(seen, Function(m) m.Contains("ثبت نشده است"))
    End Sub

    ''' <summary>Writes and registers work request 1 (2 x service 31 at 150,000) through its window.</summary>
    Friend Shared Sub WorkRequest()
        Sql("delete from DarkastKar1 where salmali=@p0", CInt(Year))
        Sql("delete from DarkastKar2 where salmali=@p0", CInt(Year))
        Within(Of Form_DarkhastKar1)(Sub() Item(Main, "درخواستکارToolStripMenuItem").PerformClick(),
            Sub(f)
                SetText(f, "TextBox2", "1402/07/01")
                SetText(f, "t3", "1011")
                SetText(f, "t5", "1012")
                SetText(f, "TextBox15", "تعمیرات زمستانی")
                Press(Member(f, "TextBox15"), Keys.Enter)
                Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                Cell(grid, 0, 1, "31")
                Cell(grid, 0, 4, 2)
                Cell(grid, 0, 8, 150000)
                Click(f, "SaveToolStripButton")
            End Sub)
    End Sub

    <Fact>
    Public Sub WorkRequestIsWrittenWithItsServiceAndRegistered()
        Records.Base()
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            WorkRequest()
        Finally
            t.Stop()
        End Try
        Assert.Equal(1, CInt(Sql("select sabt from DarkastKar1 where salmali=@p0 and code_g=1", CInt(Year))))
        Assert.Equal("تعمیرات زمستانی", Sql("select sharh from DarkastKar1 where salmali=@p0 and code_g=1 and Code2M=2", CInt(Year)))
        Assert.Equal(300000, CInt(Sql("select mab_k from DarkastKar where salmali=@p0 and code_g=1 and name2=@p1 and tadad=2", CInt(Year), "تعمیر موتورخانه")))
        Assert.Equal(1, CInt(Sql("select count(*) from DarkastKar2 where salmali=@p0 and code_g=1", CInt(Year))))
    End Sub

    <Fact>
    Public Sub HandoverIsWrittenWithItsWorkRequestLineAndRegistered()
        Records.Base()
        Sql("delete from SoratjalaseTahvil1 where salmali=@p0", CInt(Year))
        Sql("delete from SoratjalaseTahvil2 where salmali=@p0", CInt(Year))
        ' The year's vouchers in the accounting database: one earlier voucher, whose four accounts
        ' the account picker lists (the lines of the year's vouchers).
        Accounts("delete from sanad1 where salmali=@p0", CInt(Year))
        Accounts("delete from sanad2 where salmali=@p0", CInt(Year))
        Accounts("insert into sanad1 (salmali, code_s, date_s, sharh, sabt_m, code_a, code_sh, code_b, code_da, code_dy) values (@p0, 1, '1402/06/01', '', 0, '0', '0', '0', '0', '0')", CInt(Year))
        For g As Integer = 1 To 4
            Accounts("insert into sanad2 (salmali, code_s, r, code_h, code_g, code_k, code_m, code_t, code_t2, mab_bad, mab_bas, code_a, code_sh, code_b, code_da, code_dy) values (@p0, 1, @p1, @p2, @p1, 1, 1, 0, 0, 10, 10, '0', '0', '0', '0', '0')", CInt(Year), g, g & "101")
        Next
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            WorkRequest()
            ' The handover item opens the minutes on the year's one warehouse.
            Within(Of Form_SoratjalaseTahvil)(Sub() Item(Main, "صToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/07/10")
                    SetText(f, "TextBox15", "تحویل تعمیرات")
                    Press(Member(f, "TextBox15"), Keys.Enter)
                    Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
                    grid.CurrentCell = grid.Rows(0).Cells(1)
                    Within(Of Form_entakhab_DarkhatKar)(Sub() Press(grid, Keys.F1),
                        Sub(p)
                            Dim list = CType(Member(p, "DataGridView1"), DataGridView)
                            list.CurrentCell = list.Rows(0).Cells(0)
                            Press(list, Keys.Enter)
                        End Sub)
                    ' The line's unit value, the asset account (102/1) and the unit taking it (101/1);
                    ' then the date again, which saves the header with the line's total.
                    Cell(grid, 0, 11, 500000)
                    Cell(grid, 0, 5, 1)
                    Cell(grid, 0, 7, 1)
                    SetText(f, "TextBox2", "1402/07/11")
                    Press(Member(f, "TextBox2"), Keys.Enter)
                    ' The line's four account sets, each picked with F1 in its column (16 to 19)
                    ' from the accounting part's account picker.
                    For c As Integer = 16 To 19
                        grid.CurrentCell = grid.Rows(0).Cells(c)
                        Dim code = (c - 15) & "101"
                        Within(Of calriro.Form_entakhab_hasab_asli_vabaste12)(Sub() Press(grid, Keys.F1),
                            Sub(p)
                                ' A double click on the account's row (the list opens on its filter row).
                                Dim list = CType(Member(p, "DataGridView3"), DataGridView)
                                Dim row = list.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(0).Value & "") = code)
                                Dim flags = Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic
                                GetType(DataGridView).GetMethod("OnCellMouseDown", flags).Invoke(list, {New DataGridViewCellMouseEventArgs(0, row.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))})
                                list.CurrentCell = row.Cells(0)
                                GetType(DataGridView).GetMethod("OnCellDoubleClick", flags).Invoke(list, {New DataGridViewCellEventArgs(0, row.Index)})
                            End Sub)
                    Next
                    ' Save registers the minutes: the voucher window opens and its New button issues a voucher.
                    Within(Of calriro.Form_sabt_sanada)(Sub() Click(f, "SaveToolStripButton"), Sub(v) Click(v, "NewToolStripButton"))
                End Sub)
        Finally
            t.Stop()
        End Try
        Assert.Equal(CStr(Anbar), Sql("select code_a from SoratjalaseTahvil1 where salmali=@p0", CInt(Year)).ToString().Trim())
        Assert.Equal(2, CInt(Sql("select tadad from SoratjalaseTahvil2 where salmali=@p0 and code_gKh=1 and rKh=1 and code_k=31", CInt(Year))))
        Assert.Equal(500000, CInt(Sql("select mab_v from SoratjalaseTahvil2 where salmali=@p0 and code_k_m=102 and code_m_m=1 and code_k_t=101 and code_m_t=1", CInt(Year))))
        Assert.Equal(1000000, CInt(Sql("select sum_k from SoratjalaseTahvil1 where salmali=@p0 and date='1402/07/11'", CInt(Year))))
        ' Registered under voucher 2, dated as the minutes, whose lines debit the first and third
        ' accounts and credit the second and fourth with the line's 1,000,000.
        Assert.Equal(2, CInt(Sql("select code_s from SoratjalaseTahvil1 where salmali=@p0 and sabt=1", CInt(Year))))
        Assert.Equal("1402/07/11", Accounts("select date_s from sanad1 where salmali=@p0 and code_s=2", CInt(Year)).ToString().Trim())
        Assert.Equal("1101:1000000:0|2101:0:1000000|3101:1000000:0|4101:0:1000000", String.Join("|", From g In {1, 2, 3, 4} Select Accounts("select code_h + ':' + cast(cast(mab_bad as int) as nvarchar(20)) + ':' + cast(cast(mab_bas as int) as nvarchar(20)) from sanad2 where salmali=@p0 and code_s=2 and code_g=@p1 and noe_atf=@p2", CInt(Year), g, "صورت تحویل")))
    End Sub

    <Fact>
    Public Sub HandoverLineEditKeepsTheLinkedCodesOfItsOtherAccountSets()
        Records.Base()
        Sql("delete from SoratjalaseTahvil1 where salmali=@p0", CInt(Year))
        Sql("delete from SoratjalaseTahvil2 where salmali=@p0", CInt(Year))
        ' Minutes 1 with one line whose second, third and fourth account sets carry linked codes
        ' (v12, v13, v14), as the account picker leaves them; the first set has none (v21, v23, v24 are 0).
        Sql("insert into SoratjalaseTahvil1 (salmali, code_a, code_g, date, sabt, falag, sum_k, sharh, noe) values (@p0, @p1, 1, '1402/07/10', 0, '0', 500000, '', 'b')", CInt(Year), Anbar)
        Sql("insert into SoratjalaseTahvil2 (salmali, code_a, code_g, r, code_k, code_g_k, code_m_k, tadad, mab_v, noe, code_k_m, code_m_m, code_k_t, code_m_t, g1, g2, g3, g4, v12, v13, v14) values (@p0, @p1, 1, 1, 31, 3, 1, 1, 500000, 'b', 102, 1, 101, 1, 1, 2, 3, 4, 7, 8, 9)", CInt(Year), Anbar)
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Within(Of Form_SoratjalaseTahvil)(Sub() Item(Main, "صToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox1", "1")
                    ' The line's quantity is changed, which saves the line.
                    Cell(CType(Member(f, "DataGridView1"), DataGridView), 0, 10, 2)
                End Sub)
        Finally
            t.Stop()
            ' The minutes window keeps the record it last showed; later tests start from a new one.
            Forget("Form_SoratjalaseTahvil")
        End Try
        Assert.Equal(2, CInt(Sql("select tadad from SoratjalaseTahvil2 where salmali=@p0 and code_g=1 and r=1", CInt(Year))))
        Assert.Equal("7:8:9", CStr(Sql("select cast(v12 as nvarchar(10)) + ':' + cast(v13 as nvarchar(10)) + ':' + cast(v14 as nvarchar(10)) from SoratjalaseTahvil2 where salmali=@p0 and code_g=1 and r=1", CInt(Year))))
    End Sub
End Class
