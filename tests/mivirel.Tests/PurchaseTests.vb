Imports mivirel

' Purchase invoices and asset sales, each through its own window, on the year's base records (Records).
Public Class PurchaseTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    Private Shared Function Grid(f As Form) As DataGridView
        Return CType(Member(f, "DataGridView1"), DataGridView)
    End Function

    <Fact>
    Public Sub PurchaseInvoiceOpenedByNumberNumbersItsLinesOneToN()
        Records.Base()
        For Each table In {"factor_kharid1", "factor_kharid2"}
            Sql("delete from " & table & " where salmali=@p0", CInt(Year))
        Next
        ' Invoice 7 of three lines of cement, stored with the line numbers 1, 1 and 0.
        Sql("insert into factor_kharid1 (salmali, code_f, date, nagde, code_k, code_m, sharh, darsad, tachphiph, sh_sanad, sum_kol, name_m, falag) " &
            "values (@p0, 7, '1402/05/01', 0, 302, 1, @p1, 0, 0, 0, 17500, @p2, '0')", CInt(Year), "خرید سیمان", "فروشنده")
        For Each line In {({1, 4, 2500}), ({1, 2, 3000}), ({0, 1, 1500})}
            Sql("insert into factor_kharid2 (salmali, code_f, r, code_k, code_a, name_a, tadad, mablag_vahad, mablag_kol, name_k, vahad_k, code_k_g, code_k_k) " &
                "values (@p0, 7, @p1, 11, @p2, @p3, @p4, @p5, @p6, @p7, @p8, 1, 1)", CInt(Year), line(0), CStr(Anbar), "انبار مرکزی", line(1), line(2), line(1) * line(2), "سیمان", "کیسه")
        Next
        Dim seen As New List(Of String), shown As New List(Of Integer)
        Dim t = Answer(seen)
        Try
            Forget("Form_factor_kharid_a")
            Dim f = DefaultForm("Form_factor_kharid_a")
            Display(f)
            Try
                ' The user types the invoice's number.
                SetText(f, "TextBox1", "7")
                Idle()
                shown = Grid(f).Rows.Cast(Of DataGridViewRow).Select(Function(r) CInt(Val(r.Cells(0).Value & ""))).ToList()
            Finally
                f.Hide()
                Forget("Form_factor_kharid_a")
            End Try
        Finally
            t.Stop()
        End Try
        Dim stored = CInt(Sql("select count(distinct r) from factor_kharid2 where salmali=@p0 and code_f=7 and r between 1 and 3", CInt(Year)))
        ' The invoice is no record of the other jobs (the stock card reads purchase lines).
        For Each table In {"factor_kharid1", "factor_kharid2"}
            Sql("delete from " & table & " where salmali=@p0", CInt(Year))
        Next
        ' The three lines are numbered 1 to 3, on screen and as stored.
        Assert.Equal({1, 2, 3}, shown)
        Assert.Equal(3, stored)
    End Sub

    <Fact>
    Public Sub AssetSaleOpenedByCodeAndSavedKeepsItsGroupAndItem()
        Records.Base()
        WarehouseTests.ClearDocuments()
        Sql("delete from forosh_amval where salmali=@p0", CInt(Year))
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Dim asset As Integer
        Try
            ' A desk (group 2, item 1) of the warehouse's opening assets, as its window numbers it.
            Within(Of Form_mojode_aval_dore_amval)(Sub() Item(Main, "موجودیاولدورهمقداریToolStripMenuItem1").PerformClick(),
                Sub(f)
                    SetText(f, "TextBox2", "1402/01/05")
                    SetText(f, "TextBox6", CStr(Anbar))
                    Press(Member(f, "TextBox6"), Keys.Enter)
                    Cell(Grid(f), 0, 1, "21")
                    Cell(Grid(f), 0, 6, 4000000)
                    Click(f, "SaveToolStripButton")
                End Sub)
            asset = CInt(Sql("select sh_amval from mojode_aval_dore_amval where salmali=@p0 and code=1 and r=1", CInt(Year)))
            ' Its sale 1, typed in and saved: the asset number (leaving its box names the desk), date and amount.
            Within(Of Form_forosh_amval)(Sub() Item(Main, "فروشاموالToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "t8", "1")
                    SetText(f, "t1", CStr(asset))
                    Run(f, "t1_Leave", Nothing, EventArgs.Empty)
                    SetText(f, "t4", "1402/03/01")
                    SetText(f, "t6", "3000000")
                    Click(f, "SaveToolStripButton")
                End Sub)
            ' The sale is opened again by its code, its amount corrected, and saved.
            Within(Of Form_forosh_amval)(Sub() Item(Main, "فروشاموالToolStripMenuItem").PerformClick(),
                Sub(f)
                    SetText(f, "t8", "1")
                    SetText(f, "t6", "3500000")
                    Click(f, "SaveToolStripButton")
                End Sub)
        Finally
            t.Stop()
        End Try
        Dim mab = CInt(Sql("select mab from forosh_amval where salmali=@p0 and code_f=1", CInt(Year)))
        Dim groupCode = CInt(Sql("select code_g_k from forosh_amval where salmali=@p0 and code_f=1", CInt(Year)))
        Dim itemCode = CInt(Sql("select code_m_k from forosh_amval where salmali=@p0 and code_f=1", CInt(Year)))
        ' The asset and its sale are no record of the other jobs.
        Sql("delete from forosh_amval where salmali=@p0", CInt(Year))
        WarehouseTests.ClearDocuments()
        Assert.True(asset > 0, String.Join(" / ", seen))
        Assert.Equal(3500000, mab)
        ' The sale still names the desk's group and item.
        Assert.Equal(2, groupCode)
        Assert.Equal(1, itemCode)
    End Sub
End Class
