Imports SelbeTo

' One test a job of the consolidated reports, each run as its button runs it, on a few seeded rows.
Public Class JobsTests
    Implements IDisposable

    Public Sub New()
        fensaro.GridBinding.Install()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Close()
        Next
        Jobs.Clean()
    End Sub

    <Fact>
    Public Sub BalancesOfOneAccountTotalEachCouncilOverTheDates()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        ' A bank account (1/12/3): 500 in, 120 out in the year; a voucher after the range is left out.
        Jobs.Voucher(1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 500, 0)
        Jobs.Voucher(1402, 2, "1402/03/01", 1, 12, 3, 0, 0, 0, 120)
        Jobs.Voucher(1402, 3, "1402/09/01", 1, 12, 3, 0, 0, 1000, 0)
        Dim f = Jobs.ReportsWindow(4)
        ' As the account picker leaves it.
        f.code_ga = 1 : f.code_ka = 12 : f.code_ma = 3
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll1").Text = "1012003"
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll2").Text = "بانک آزمون"
        Jobs.Field(Of Control)(f, "tb1").Text = "1402/01/01"
        Jobs.Field(Of Control)(f, "tb2").Text = "1402/06/31"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of BankDeh)(s.Report)
        Dim row = s.Tables.Single().Rows.Cast(Of DataRow)().Single()
        Assert.Equal("دهیاری آزمون", row("name_dy").ToString())
        Assert.Equal(380D, CDec(row("Mab")))
        Assert.Equal("1402/06/31", s.Param("date_s_max"))
    End Sub

    <Fact>
    Public Sub MonthlyStatisticsSetEachCouncilsRevenueAgainstItsBudget()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        Jobs.RevenueBudget(1402, 6, 1, 1, 1, 1, 1500, 2000, 60)
        Jobs.Voucher(1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 700)
        Jobs.Voucher(1402, 2, "1402/02/11", 6, 1, 1, 1, 1, 100, 0)
        Dim f = Jobs.ReportsWindow(5)
        ' As the account picker leaves it: the revenue head 6/1.
        f.code_ga = 6 : f.code_ka = 1
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll3").Text = "601"
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll4").Text = "درآمد آزمون"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of amare_daramad_va_hazineye_mahanehDeh)(s.Report)
        Dim row = s.Tables.Single().Rows.Cast(Of DataRow)().Single()
        Assert.Equal("t-dy", row("code_dy").ToString())
        Assert.Equal(2000D, CDec(row("bodje")))
        Assert.Equal(600D, CDec(row("mab")))
    End Sub

    <Fact>
    Public Sub FinancialPerformanceListsTwelveMonthsOfEachCouncil()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        ' The common chart (council '00') names the revenue and current-expense accounts.
        Jobs.Account(1402, 6, 1, 1, 1, 1, "درآمد آزمون", "00")
        Jobs.Account(1402, 7, 1, 1, 1, 1, "هزینه آزمون", "00")
        Jobs.Voucher(1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 700)
        Jobs.Voucher(1402, 2, "1402/03/05", 7, 1, 1, 1, 1, 300, 0)
        Dim f = Jobs.ReportsWindow(6)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of amalkardmahRp)(s.Report)
        Dim rows = s.Tables.Single().Rows.Cast(Of DataRow)().Where(Function(r) r("code_dy").ToString() = "t-dy").ToList()
        Assert.Equal(12, rows.Count)
        Assert.Equal(700.0, CDbl(rows.Single(Function(r) CInt(r("r")) = 2)("daramad")))
        Assert.Equal(300.0, CDbl(rows.Single(Function(r) CInt(r("r")) = 3)("hazineedari")))
        Assert.Equal(0.0, rows.Where(Function(r) CInt(r("r")) > 3).Sum(Function(r) CDbl(r("daramad")) + CDbl(r("hazineedari"))))
    End Sub

    <Fact>
    Public Sub ConsolidatedTrialBalanceTotalsEachAccountOfTheCouncils()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        Jobs.Account(1402, 1, 12, 0, 0, 0, "بانک")
        Jobs.Account(1402, 1, 12, 3, 0, 0, "بانک ملی")
        Jobs.Voucher(1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 500, 0)
        Jobs.Voucher(1402, 2, "1402/03/01", 1, 12, 3, 0, 0, 0, 120)
        Dim f = Jobs.ReportsWindow(2)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of taraz_4_jam)(s.Report)
        Dim rows = s.Tables.Single().Rows.Cast(Of DataRow)().Where(Function(r) CInt(r("code_g")) = 1 AndAlso CInt(r("code_k")) = 12).ToList()
        Dim kol = rows.Single(Function(r) r("noe").ToString() = "4")
        Assert.Equal("بانک", kol("name_k").ToString())
        Assert.Equal({500D, 120D, 380D}, {CDec(kol("mab_bad")), CDec(kol("mab_bas")), CDec(kol("mande"))})
        Assert.Equal("بانک ملی", rows.Single(Function(r) r("noe").ToString() = "3")("name_k").ToString())
    End Sub

    <Fact>
    Public Sub BudgetSettlementSplitsRealisedRevenueBySharesAndLeavesTheBalance()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        Jobs.Exec(set_data.con, "insert into sal_mali (code, name, shoro, payan, code_a, code_dy) values (1402, N'1402', '1402/01/01', '1402/12/29', @p0, @p1)", Jobs.Codes(0), Jobs.Codes(4))
        Jobs.Account(1402, 6, 1, 1, 0, 0, "عوارض")
        Jobs.Account(1402, 6, 1, 1, 1, 1, "عوارض ساختمانی")
        ' Approved with 60% to current spending; 10,000 rials realised, 3,000 spent on current duties.
        Jobs.RevenueBudget(1402, 6, 1, 1, 1, 1, 50000, 50000, 60)
        Jobs.Voucher(1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 10000)
        Jobs.Voucher(1402, 2, "1402/03/10", 7, 1, 1, 1, 1, 3000, 0)
        Dim f = Jobs.ReportsWindow(1)
        Jobs.Field(Of ComboBox)(f, "c21").SelectedIndex = 2
        Jobs.Field(Of ComboBox)(f, "c11").SelectedIndex = 0
        Jobs.Field(Of Control)(f, "t11").Text = "1402/06/31"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_p_11)(s.Report)
        Dim rows = s.Tables.Single(Function(t) t.TableName = "tafrig").Rows.Cast(Of DataRow)().ToList()
        Assert.Equal({"عوارض", "10", "6", "4"}, {rows(0)("name_daramad").ToString(), rows(0)("jam_d").ToString(), rows(0)("sahm_jar").ToString(), rows(0)("sahm_omrani").ToString()})
        Assert.Equal({"وظيفه خدمات اداري", "3"}, {rows(0)("name_h").ToString(), rows(0)("mahal_j").ToString()})
        Assert.Equal(7.0, CDbl(rows.Single(Function(r) r("name_h").ToString() = "موجودي آخر دوره")("jam_j")))
        Assert.Equal(10D, CDec(s.Param("sum_k_daramad")))
    End Sub

    <Fact>
    Public Sub BudgetFormsPrintTheApprovedRevenueOfTheScopeForTheYear()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        Jobs.Exec(set_data.con, "insert into sal_mali (code, name, shoro, payan, code_a, code_dy) values (1402, N'1402', '1402/01/01', '1402/12/29', @p0, @p1)", Jobs.Codes(0), Jobs.Codes(4))
        Dim f = Jobs.ReportsWindow(0)
        Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = 1
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_ms_1)(s.Report)
        Assert.Equal({"1400", "1401"}, {s.Param("sal_magabl").ToString(), s.Param("sal_gabl").ToString()})
        Assert.StartsWith("{budje_pishnahadi_daramad_show.salmali}=1402 ", s.Report.RecordSelectionFormula)
        Assert.EndsWith(" and {budje_pishnahadi_daramad_show.Id}=" & Jobs.ScopeId & " ", s.Report.RecordSelectionFormula)
    End Sub

    <Fact>
    Public Sub OneCouncilsVouchersListEachVoucherWithItsTotals()
        Jobs.Start("1402")
        Jobs.OneCouncilInScope()
        Jobs.Voucher(1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 500, 0)
        Jobs.Voucher(1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 500)
        Jobs.Voucher(1402, 2, "1402/03/01", 7, 1, 1, 1, 1, 120, 0)
        Dim f = Jobs.ReportsWindow(3)
        Dim listed As New List(Of String)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"),
                         Sub(w)
                             If Not TypeOf w Is Form_moro_asnad Then Return
                             Jobs.Field(Of Button)(w, "ButtonX2").PerformClick()
                             For Each r As DataGridViewRow In Jobs.Field(Of DataGridView)(w, "DataGridView1").Rows
                                 listed.Add(String.Join(" ", {0, 1, 4, 5, 7}.Select(Function(i) Convert.ToString(r.Cells(i).Value).Trim())))
                             Next
                         End Sub)
        Assert.True(s.Forms.OfType(Of Form_moro_asnad)().Any(), String.Join("|", s.Messages))
        Assert.Equal({"1 1402/02/10 500 500 2", "2 1402/03/01 120 0 1"}, listed.OrderBy(Function(x) x).ToArray())
        Assert.Equal({"t-dy", "03"}, {modPublic.code_dy, modPublic.code_da})
    End Sub

    <Fact>
    Public Sub ScopeChoiceAddsTheCountiesOfTheUsersProvinceToTheSession()
        Jobs.Start("1402")
        Jobs.Council()
        ' The user may report on province 90 (its rights in the main program's system database).
        Jobs.Exec(Fensaro.set_data.con_Sys, "insert into UserD (id, code_a, code_sh, code_b, code_da, code_dy, Sath) values (@p0, @p1, '0', '0', '0', '0', '1')", 9001, Jobs.Codes(0))
        Dim f = Jobs.ReportsWindow(4)
        Dim session As String = modPublic.IdDeh
        Assert.NotEqual("0", session)
        Dim s = Jobs.Run(Sub() Jobs.Field(Of Button)(f, "ButtonX1").PerformClick(),
                         Sub(w) If TypeOf w Is Frm_EntakhabGozareshSharstan Then Jobs.Field(Of Button)(w, "ButtonX4").PerformClick())
        Assert.True(s.Forms.OfType(Of Frm_EntakhabGozareshSharstan)().Any(), String.Join("|", s.Messages))
        Dim chosen = Jobs.Query(set_data.con_Sys, "select code_a, code_sh, Sath from dehyarientekab where Id = @p0 order by Sath", CInt(session))
        Assert.Equal({"90 1", "90 01 2"}, chosen.Rows.Cast(Of DataRow)().Select(Function(r) (r(0).ToString().Trim() & " " & r(1).ToString().Trim() & " " & r(2).ToString()).Replace("  ", " ")).ToArray())
        ' The reports now take in the council of that county.
        Assert.Equal("t-dy", Jobs.Query(set_data.con, "select code_dy from dehyariShow where Id = @p0 and Sath = '2'", CInt(session)).Rows(0)(0).ToString())
    End Sub

    <Fact>
    Public Sub ChoosingAFiscalYearSetsTheYearTheReportsRead()
        Jobs.Start("1402")
        For Each y In {1401, 1402}
            Jobs.Exec(set_data.con, "insert into sal_mali (code, name, shoro, payan, code_a, code_dy) values (@p0, N'سال', @p1, @p2, @p3, @p4)", y, y & "/01/01", y & "/12/29", Jobs.Codes(0), Jobs.Codes(4))
        Next
        Dim s = Jobs.Run(Sub() Jobs.Opened(Of Form_entakhab_salmali)().ShowDialog(),
                         Sub(w)
                             Dim g = Jobs.Field(Of DataGridView)(w, "DataGridView1")
                             Dim row = g.Rows.Cast(Of DataGridViewRow)().Single(Function(r) r.Cells(0).Value.ToString() = "1401")
                             g.CurrentCell = row.Cells(0)
                             ' A double click on the year.
                             GetType(DataGridView).GetMethod("OnCellDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(g, {New DataGridViewCellEventArgs(0, row.Index)})
                         End Sub)
        Assert.True(s.Forms.OfType(Of Form_entakhab_salmali)().Any())
        Assert.Equal("1401", set_data.id_salmali)
    End Sub

    <Fact>
    Public Sub StartCarriesTheCommonChartForwardAndRefreshesTheCouncils()
        Jobs.Start("1402")
        Jobs.Council()
        Jobs.Account(1396, 6, 1, 1, 1, 1, "عوارض", "00")
        Dim fr = Jobs.MainWindow()
        Try
            Dim years = Jobs.Query(set_data.con, "select salmali from Coding where CodeA = @p0 and CodeDy = '00' order by salmali", Jobs.Codes(0))
            Assert.Equal({1396, 1397, 1398, 1399}, years.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
            ' The councils of the main program's company, with their flags cleared.
            Dim dy = Jobs.Query(set_data.con_Sys, "select name_dy, SabtDy from dehyari where code_dy = @p0", Jobs.Codes(4))
            Assert.Equal("دهیاری آزمون", dy.Rows.Cast(Of DataRow)().Single()(0).ToString())
        Finally
            fr.Close()
        End Try
    End Sub

    <Fact>
    Public Sub SessionEndDropsItsScopeAndClearsTheCouncilFlags()
        Jobs.Start("1402")
        Jobs.Council()
        Dim fr = Jobs.MainWindow()
        Jobs.Exec(set_data.con_Sys, "insert into dehyarientekab (Id, code_a, code_sh, code_b, code_da, code_dy, SabtOs, SabtSh, SabtBa, SabtDa, SabtDy, Sath) values (@p0, @p1, '', '', '', '', 1, 0, 0, 0, 0, '1')", Jobs.ScopeId, Jobs.Codes(0))
        Jobs.Exec(set_data.con_Sys, "update dehyari set SabtDy = '1', SabtOs = '1' where code_dy = @p0", Jobs.Codes(4))
        modPublic.IdDeh = Jobs.ScopeId.ToString
        Jobs.Run(Sub() fr.Close())
        StartTests.SignIn()
        Assert.Empty(Jobs.Query(set_data.con_Sys, "select Id from dehyarientekab where Id = @p0", Jobs.ScopeId).Rows)
        Dim flags = Jobs.Query(set_data.con_Sys, "select SabtDy, SabtOs from dehyari where code_dy = @p0", Jobs.Codes(4)).Rows(0)
        Assert.Equal({"0", "0"}, {flags(0).ToString(), flags(1).ToString()})
    End Sub

    <Fact>
    Public Sub SeedingGivesACouncilWithoutAccountsTheTemplatesChart()
        Jobs.Start("1402")
        ' A council of province 03 with no chart yet, and the template council's chart.
        Jobs.Exec(set_data.con_Sys, "insert into dehyarientekab (Id, code_a, code_sh, code_b, code_da, code_dy, SabtOs, SabtSh, SabtBa, SabtDa, SabtDy, Sath) values (9002, '03', '02', '02', '0001', 't-03dy', 1, 1, 1, 1, 1, '5')")
        Jobs.Exec(set_data.con, "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, Sabt) values ('03', '02', '02', '0001', 't-03dy', N'دهیاری بی حساب', 1)")
        Jobs.Exec(set_data.con, "insert into Coding (CodeA, CodeSh, CodeB, CodeDa, CodeDy, salmali, codeg, codek, CodeM, codet1, codet2, CodeH, name, Sath, Sabt) values ('03', '02', '02', '0001', '012032267', 1402, 1, 12, 0, 0, 0, '112', N'بانک', 2, 0)")
        Try
            Dim fr As New Frm_main
            ' The hidden copy button: the copy runs on a thread of its own.
            GetType(Frm_main).GetMethod("Button1_Click_1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(fr, {fr, EventArgs.Empty})
            Dim copied As DataTable = Nothing
            Using watch As New Data.SqlClient.SqlConnection(set_data.con.ConnectionString)
                watch.Open()
                For i = 1 To 100
                    copied = Jobs.Query(watch, "select CodeA, salmali, codeg, codek, name from Coding where CodeDy = 't-03dy'")
                    If copied.Rows.Count > 0 Then Exit For
                    Threading.Thread.Sleep(100)
                Next
            End Using
            ' The copy ends telling "Ok" in a message box of its thread, closed here as a person would.
            Dim done As Form = Nothing
            For i = 1 To 100
                done = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(w) Jobs.MessageText(w) = "Ok")
                If done IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotNull(done)
            done.Invoke(New MethodInvoker(AddressOf done.Close))
            Dim r = copied.Rows.Cast(Of DataRow)().Single()
            Assert.Equal({"03", "1402", "1", "12", "بانک"}, r.ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        Finally
            Jobs.Exec(set_data.con_Sys, "delete from dehyarientekab where Id = 9002")
            Jobs.Exec(set_data.con, "delete from dehyari where code_dy = 't-03dy'")
            Jobs.Exec(set_data.con, "delete from Coding where CodeDy in ('t-03dy', '012032267')")
        End Try
    End Sub
End Class
