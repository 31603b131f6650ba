Imports calriro

' Vouchers typed in the voucher window (سند حسابداری) of the accounting window.
Public Class VoucherTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The account codes typed on a new voucher's lines become the lines' account levels, so the
    ' saved voucher reaches the ledgers of those accounts.
    <Fact>
    Public Sub TypedAccountCodesGiveTheLinesTheirAccounts()
        Dim main = MainWindow()
        SeedChart()
        Dim code_s As Integer = 0
        Dim seen As New List(Of String)
        Try
            code_s = TypedVoucher(main, "خرید نقدی", {({"301001", "6", "9000"}), ({"101001", "5", "9000"})}, seen)
            Dim lines = Query("select code_g,code_k,code_m,mab_bad,mab_bas from sanad2 where salmali=@y and code_s=@s and code_dy='0' order by r", args:={"@y", Year, "@s", code_s})
            Assert.Equal({"1 1 1 9000 0", "3 1 1 0 9000"}, lines.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", r.ItemArray.Select(Function(v) CDec(v).ToString("0")))).ToArray())
            Assert.True(CBool(Query("select sabt_m from sanad1 where salmali=@y and code_s=@s and code_dy='0'", args:={"@y", Year, "@s", code_s}).Rows(0)(0)), String.Join(" / ", seen))
        Finally
            Exec("delete from sanad1 where salmali=@y and code_s=@s and code_dy='0'; delete from sanad2 where salmali=@y and code_s=@s and code_dy='0'", args:={"@y", Year, "@s", code_s})
            Leave(main)
        End Try
    End Sub

    ' F1 on a line opens the account picker (Form_entakhab_hasab_asli, no kind of its own set by the
    ' voucher window): the chart's accounts are listed, and the one chosen becomes the line's account.
    <Fact>
    Public Sub LinesAccountIsPickedWithF1()
        Dim main = MainWindow()
        SeedChart()
        Dim line As DataTable = Nothing
        Try
            Dim seen = Working(Item(main, "سندحسابداریToolStripMenuItem"), "Form_sanad_ha1a",
                               Sub(f)
                                   Click(Item(f, "NewToolStripButton"))
                                   Ctl(Of Control)(f, "TextBox3").Text = "پرداخت بدهی"
                                   Raise(Ctl(Of Control)(f, "TextBox3"), "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                   Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
                                   grid.CurrentCell = grid.Rows(0).Cells(1)
                                   Working(New Action(Sub() Raise(grid, "OnKeyDown", New KeyEventArgs(Keys.F1))), "Form_entakhab_hasab_asli", Sub(p) Picking(p, "301001"))
                                   ' The unsaved voucher goes when its window closes: its line is read while it shows.
                                   line = Query("select code_h,code_g,code_k,code_m from sanad2 where salmali=@y and code_s=@s and code_dy='0' and r=1", args:={"@y", Year, "@s", Val(Ctl(Of Control)(f, "TextBox1").Text)})
                               End Sub)
            Assert.True(line IsNot Nothing AndAlso line.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"301001", "3", "1", "1"}, line.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        Finally
            Leave(main)
        End Try
    End Sub

    ' "مشخصات واریز" on the lines' menu of a new voucher that has no line yet (its grid empty after
    ' New) has no line to give the details of: nothing opens and the window goes on.
    <Fact>
    Public Sub PaymentDetailsOfANewVoucherWithNoLinesOpenNothing()
        Dim main = MainWindow()
        Try
            Dim seen = Working(Item(main, "سندحسابداریToolStripMenuItem"), "Form_sanad_ha1a",
                               Sub(f)
                                   Click(Item(f, "NewToolStripButton"))
                                   Assert.Equal(0, Ctl(Of DataGridView)(f, "DataGridView1").Rows.Count)
                                   Click(Item(f, "مشخصاتچکToolStripMenuItem"))
                               End Sub)
            Assert.Empty(seen)
        Finally
            Leave(main)
        End Try
    End Sub
End Class
