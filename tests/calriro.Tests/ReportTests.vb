Imports calriro

' A report shows the rows of its own source (the view its formula names) as the program prints it.
Public Class ReportTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The voucher print ("مطابق باسند", previewed by the print button) shows the lines of the
    ' voucher printed, read from the vouchers' view, and none of another voucher.
    <Fact>
    Public Sub VoucherPrintShowsTheLinesOfThePrintedVoucher()
        Exec("delete from samat where code_dy='0'")
        Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,NMVariz,code_a,code_sh,code_b,code_da,code_dy) values (0,0,0,'0','0','0','0','0')")
        Dim main = MainWindow()
        SeedChart()
        Dim printed, other As Integer
        Dim lines As DataTable = Nothing
        Dim seen As New List(Of String)
        Try
            ' Two vouchers typed in the voucher window, each a debit to cash and a credit to a payable.
            printed = TypedVoucher(main, "خرید نقدی", {({"101001", "5", "7000"}), ({"301001", "6", "7000"})})
            other = TypedVoucher(main, "خرید نقدی", {({"101001", "5", "9000"}), ({"301001", "6", "9000"})})
            Dim f As Form = DefaultForm("Form_chape_sanad2")
            Dim timer As New Timer With {.Interval = 150}
            AddHandler timer.Tick, Sub()
                                       For Each w As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                           ' The report window's viewer shows each table of the report in a grid.
                                           Dim viewer = w.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer")
                                           If viewer IsNot Nothing Then
                                               Dim grids = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) p.Controls.OfType(Of DataGridView)().Single()).ToList()
                                               If grids.Count = 1 Then lines = CType(grids(0).DataSource, DataTable)
                                               seen.AddRange(viewer.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & "=" & i.SubItems(1).Text))
                                           End If
                                           seen.Add(w.GetType().Name & ":" & String.Join("|", w.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                           w.Close()
                                       Next
                                   End Sub
            Try
                Showing(f)
                Ctl(Of Control)(f, "TextBox1").Text = printed.ToString()
                Ctl(Of Control)(f, "TextBox2").Text = printed.ToString()
                timer.Start()
                Invoke(f, "PrintToolStripButton_Click", f, EventArgs.Empty)
            Finally
                timer.Stop()
                f.Hide()
            End Try
        Finally
            Exec("delete from sanad1 where salmali=@y and code_s in (@a,@b) and code_dy='0'; delete from sanad2 where salmali=@y and code_s in (@a,@b) and code_dy='0'", args:={"@y", Year, "@a", printed, "@b", other})
            Leave(main)
        End Try
        Assert.True(lines IsNot Nothing, String.Join(" / ", seen))
        Dim got = lines.Rows.Cast(Of DataRow).Select(Function(r) r("code_s").ToString() & ":" & r("code_hk").ToString().Trim() & ":" & CDec(r("mab_bad")).ToString("0") & ":" & CDec(r("mab_bas")).ToString("0")).OrderBy(Function(x) x).ToArray()
        Assert.Equal({printed & ":101:7000:0", printed & ":301:0:7000"}, got)
    End Sub

    ' The budget settlement's revenue comparison (form 9 of "تفریغ بودجه", previewed) of a village
    ' from 1399 shows each revenue line's receipts of the year to the date, from the vouchers typed.
    <Fact>
    Public Sub RevenueSettlementShowsTheYearsReceiptsOfEachLine()
        Dim kind As Integer = set_narmafzar.NoeMali
        set_narmafzar.NoeMali = 1
        ' Unposted vouchers other tests left in the year would make the print offer to post them first.
        Exec("delete from sanad2 where salmali=@y and code_dy='0' and code_s in (select code_s from sanad1 where salmali=@y and code_dy='0' and sabt_m=0); delete from sanad1 where salmali=@y and code_dy='0' and sabt_m=0", args:={"@y", Year})
        Dim main = MainWindow()
        SeedChart()
        Account(Year, "عوارض ساختمانی", 7, 2, 1, 1)
        Dim first, second As Integer
        Dim lines As DataTable = Nothing
        Dim seen As New List(Of String)
        Try
            first = TypedVoucher(main, "وصول عوارض", {({"101001", "5", "7000"}), ({"702001001", "6", "7000"})}, seen)
            second = TypedVoucher(main, "وصول عوارض", {({"101001", "5", "5000"}), ({"702001001", "6", "5000"})}, seen)
            seen.AddRange(Working(Item(main, "ButtonItem7"), "Form_Budget_Tafrig",
                                  Sub(f)
                                      Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                                      Press(f, "ToolStripButton4")
                                      Ctl(Of ComboBox)(f, "c11").SelectedIndex = 4
                                      seen.AddRange(Working(Item(f, "ToolStripButton9"), "Form_gozaresh",
                                                            Sub(g)
                                                                Dim viewer = CType(Member(g, "CrystalReportViewer1"), Control)
                                                                Dim grids = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) p.Controls.OfType(Of DataGridView)().Single()).ToList()
                                                                If grids.Count = 1 Then lines = CType(grids(0).DataSource, DataTable)
                                                                seen.AddRange(viewer.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & "=" & i.SubItems(1).Text))
                                                            End Sub))
                                  End Sub))
        Finally
            Exec("delete from sanad1 where salmali=@y and code_s in (@a,@b) and code_dy='0'; delete from sanad2 where salmali=@y and code_s in (@a,@b) and code_dy='0'", args:={"@y", Year, "@a", first, "@b", second})
            For Each t In {"goroh_hasab", "kol_hasab", "moein_hasab", "tafsili_hasab"}
                Exec("delete from " & t & " where salmali=@y and code_g=7 and code_dy='0'", args:={"@y", Year})
            Next
            Leave(main)
            set_narmafzar.NoeMali = kind
        End Try
        Assert.True(lines IsNot Nothing, "no rows: " & String.Join(" / ", seen))
        Dim got = lines.Rows.Cast(Of DataRow).Select(Function(r) r("code_h_t2").ToString().Trim() & ":" & CDec(r("jam_vosoli")).ToString("0")).ToArray()
        Assert.True({"702001001:12000"}.SequenceEqual(got), String.Join(",", got) & " / " & String.Join(" / ", seen))
    End Sub

    ' The budget settlement's balance of revenue and expense (form 11 of "تفریغ بودجه", previewed in
    ' budget figures, thousands of rials) of a municipality from 1399: the year's revenue received
    ' is shown on the one scale in each of its lines, and the approved revenue total beside its lines.
    <Fact>
    Public Sub BalanceSettlementShowsRevenueAndBudgetOnTheBudgetScale()
        Dim kind As Integer = set_narmafzar.NoeMali
        set_narmafzar.NoeMali = 1
        ' Unposted vouchers other tests left in the year would make the print offer to post them first.
        Exec("delete from sanad2 where salmali=@y and code_dy='0' and code_s in (select code_s from sanad1 where salmali=@y and code_dy='0' and sabt_m=0); delete from sanad1 where salmali=@y and code_dy='0' and sabt_m=0", args:={"@y", Year})
        Dim main = MainWindow()
        Dim labels As New Dictionary(Of String, String)
        Dim seen As New List(Of String)
        Const voucher As Integer = 99011
        Try
            ' A posted receipt of 5,000,000 rials of a revenue line (7-1-1), and its approved budget of 8,000 (thousands).
            Exec("delete from sanad1 where salmali=@y and code_s=@s and code_dy='0'; delete from sanad2 where salmali=@y and code_s=@s and code_dy='0'; delete from budje_pishnahadi_daramad where salmali=@y and code_dy='0'", args:={"@y", Year, "@s", voucher})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,id,noe,barasi,tayid,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@d,N'وصول درآمد',1,1,0,0,0,0,0,'0','0','0','0','0')", args:={"@y", Year, "@s", voucher, "@d", ThisShamsiYear & "/01/01"})
            Exec("insert into sanad2 (salmali,code_s,r,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,sharh_articl,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,1,1,1,1,0,0,5000000,0,N'وصول درآمد','0','0','0','0','0'), (@y,@s,2,7,1,1,0,0,0,5000000,N'وصول درآمد','0','0','0','0','0')", args:={"@y", Year, "@s", voucher})
            ' The approved budget is recorded (its date), as the settlement of it needs.
            Exec("delete from budje_date where salmali=@y and code_dy='0'; insert into budje_date (salmali,date_mosavab,sabt_mosavab,code_a,code_sh,code_b,code_da,code_dy) values (@y,@d,1,'0','0','0','0','0')", args:={"@y", Year, "@d", ThisShamsiYear & "/01/01"})
            Exec("insert into budje_pishnahadi_daramad (salmali,code_g,code_k,code_m,code_t,code_t2,mab_boje_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,7,1,1,0,0,8000,'0','0','0','0','0')", args:={"@y", Year})
            seen.AddRange(Working(Item(main, "ButtonItem7"), "Form_Budget_Tafrig",
                                  Sub(f)
                                      Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                                      Press(f, "ToolStripButton4")
                                      Ctl(Of ComboBox)(f, "c21").SelectedIndex = 2
                                      seen.AddRange(Working(Item(f, "ToolStripButton9"), "Form_gozaresh",
                                                            Sub(g)
                                                                Dim viewer = CType(Member(g, "CrystalReportViewer1"), Control)
                                                                For Each i In viewer.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)()
                                                                    labels(i.SubItems(0).Text) = i.SubItems(1).Text
                                                                Next
                                                            End Sub))
                                  End Sub))
        Finally
            Exec("delete from sanad1 where salmali=@y and code_s=@s and code_dy='0'; delete from sanad2 where salmali=@y and code_s=@s and code_dy='0'; delete from budje_pishnahadi_daramad where salmali=@y and code_dy='0'; delete from budje_date where salmali=@y and code_dy='0'", args:={"@y", Year, "@s", voucher})
            Leave(main)
            set_narmafzar.NoeMali = kind
        End Try
        Dim shown = Function(name As String) If(labels.ContainsKey(name), labels(name), "?")
        Dim got = {"mab20", "mab23", "mab26", "mab38"}.Select(Function(n) n & "=" & shown(n)).ToArray()
        ' The revenue received, 5,000,000 rials, is 5,000 in thousands both as the code_g total and as
        ' the balance's revenue; the approved 8,000 is the line's and the total's budget.
        Assert.True({"mab20=5000", "mab23=5000", "mab26=8000", "mab38=8000"}.SequenceEqual(got), String.Join(",", got) & " / " & String.Join(" / ", seen))
    End Sub
End Class
