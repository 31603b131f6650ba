Imports SelbeTo

' One test a job of the consolidated reports, each run from the main window as its menu item and
' buttons run it, on the scope a user chooses: councils A and B of county 05, council C outside it.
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

    ' The rows of a report table as "value value ..." texts (numbers plain), sorted.
    Private Shared Function Lines(ByVal t As DataTable, ByVal ParamArray columns As String()) As String()
        Return t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", columns.Select(Function(c) If(TypeOf r(c) Is String, r(c).ToString().Trim(), CDec(r(c)).ToString("0.##", Globalization.CultureInfo.InvariantCulture))))).OrderBy(Function(x) x).ToArray()
    End Function

    <Fact>
    Public Sub BalancesOfOneAccountTotalEachCouncilOverTheDates()
        Jobs.Councils(1402)
        ' A bank account (1/12/3): A 500 in and 120 out in the range, 1,000 after it; B 300; C 700.
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 500, 0)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/03/01", 1, 12, 3, 0, 0, 0, 120)
        Jobs.Voucher(Jobs.A, 1402, 3, "1402/09/01", 1, 12, 3, 0, 0, 1000, 0)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/04/01", 1, 12, 3, 0, 0, 300, 0)
        Jobs.Voucher(Jobs.C, 1402, 1, "1402/04/01", 1, 12, 3, 0, 0, 700, 0)
        Dim f = Jobs.ReportsWindow(4)
        Jobs.ChooseScope(f)
        ' As the account picker leaves it.
        f.code_ga = 1 : f.code_ka = 12 : f.code_ma = 3
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll1").Text = "1012003"
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll2").Text = "بانک آزمون"
        Jobs.Field(Of Control)(f, "tb1").Text = "1402/01/01"
        Jobs.Field(Of Control)(f, "tb2").Text = "1402/06/31"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of BankDeh)(s.Report)
        Assert.Equal({"دهیاری t-A 380", "دهیاری t-B 300"}, Lines(s.Tables.Single(), "name_dy", "Mab"))
        Assert.Equal("1402/06/31", s.Param("date_s_max"))
    End Sub

    <Fact>
    Public Sub MonthlyStatisticsSetEachCouncilsRevenueAgainstItsBudget()
        Jobs.Councils(1402)
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 1500, 2000, 60)
        Jobs.RevenueBudget(Jobs.B, 1402, 6, 1, 1, 1, 1, 800, 1000, 60)
        Jobs.RevenueBudget(Jobs.C, 1402, 6, 1, 1, 1, 1, 5000, 5000, 60)
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 700)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/02/11", 6, 1, 1, 1, 1, 100, 0)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 250)
        Jobs.Voucher(Jobs.C, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 900)
        Dim f = Jobs.ReportsWindow(5)
        Jobs.ChooseScope(f)
        ' As the account picker leaves it: the revenue head 6/1.
        f.code_ga = 6 : f.code_ka = 1
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll3").Text = "601"
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll4").Text = "درآمد آزمون"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of amare_daramad_va_hazineye_mahanehDeh)(s.Report)
        Assert.Equal({"t-A 2000 600", "t-B 1000 250"}, Lines(s.Tables.Single(), "code_dy", "bodje", "mab"))
    End Sub

    <Fact>
    Public Sub FinancialPerformanceListsTwelveMonthsOfEachCouncil()
        Jobs.Councils(1402)
        ' The common chart names the revenue and current-expense accounts.
        Jobs.Account(Jobs.Common, 1402, 6, 1, 1, 1, 1, "درآمد آزمون")
        Jobs.Account(Jobs.Common, 1402, 7, 1, 1, 1, 1, "هزینه آزمون")
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 700)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/03/05", 7, 1, 1, 1, 1, 300, 0)
        Dim f = Jobs.ReportsWindow(6)
        Jobs.ChooseScope(f)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of amalkardmahRp)(s.Report)
        Dim rows = s.Tables.Single().Rows.Cast(Of DataRow)().ToList()
        For Each c As String In {"t-A", "t-B"}
            Assert.Equal(12, rows.Where(Function(r) r("code_dy").ToString() = c).Count())
        Next
        Assert.Equal({"t-A 2 700 0", "t-B 3 0 300"}, rows.Where(Function(r) CDbl(r("daramad")) + CDbl(r("hazineedari")) <> 0).Select(Function(r) r("code_dy").ToString() & " " & r("r").ToString() & " " & CDbl(r("daramad")) & " " & CDbl(r("hazineedari"))).OrderBy(Function(x) x).ToArray())
    End Sub

    <Fact>
    Public Sub ConsolidatedTrialBalanceTotalsEachAccountOfTheCouncils()
        Jobs.Councils(1402)
        For Each c As String() In {Jobs.A, Jobs.B, Jobs.C}
            Jobs.Account(c, 1402, 1, 12, 0, 0, 0, "بانک")
            Jobs.Account(c, 1402, 1, 12, 3, 0, 0, "بانک ملی")
        Next
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 500, 0)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/03/01", 1, 12, 3, 0, 0, 0, 120)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/03/01", 1, 12, 3, 0, 0, 200, 0)
        Jobs.Voucher(Jobs.C, 1402, 1, "1402/03/01", 1, 12, 3, 0, 0, 1000, 0)
        Dim f = Jobs.ReportsWindow(2)
        Jobs.ChooseScope(f)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of taraz_4_jam)(s.Report)
        Dim rows = s.Tables.Single().Rows.Cast(Of DataRow)().Where(Function(r) CInt(r("code_g")) = 1 AndAlso CInt(r("code_k")) = 12).ToList()
        Dim kol = rows.Single(Function(r) r("noe").ToString() = "4")
        Assert.Equal("بانک", kol("name_k").ToString())
        Assert.Equal({700D, 120D, 580D}, {CDec(kol("mab_bad")), CDec(kol("mab_bas")), CDec(kol("mande"))})
    End Sub

    <Fact>
    Public Sub TrialBalanceAccountPickerOffersDevelopmentHeadsAtTheDeepestLevel()
        Jobs.Councils(1402)
        ' A development project (7/3/1/1) in A and B's charts, with its parents.
        For Each c As String() In {Jobs.A, Jobs.B}
            Jobs.Account(c, 1402, 7, 3, 0, 0, 0, "تملک آزمون")
            Jobs.Account(c, 1402, 7, 3, 1, 0, 0, "عمرانی آزمون")
            Jobs.Account(c, 1402, 7, 3, 1, 1, 0, "پروژه آزمون")
        Next
        Dim f = Jobs.ReportsWindow(2)
        Jobs.ChooseScope(f)
        Dim listed As New List(Of String)
        Jobs.Run(Sub() Jobs.Field(Of Button)(f, "ButtonX7").PerformClick(),
                 Sub(w)
                     If Not TypeOf w Is Frm_EntakhabHesab Then Return
                     Application.DoEvents()
                     ' The deepest level.
                     Jobs.Field(Of ComboBox)(w, "ComboBox8").SelectedIndex = 3
                     Dim grid As Object = Jobs.Field(Of Object)(w, "GridEX1")
                     For i As Integer = 0 To grid.RowCount - 1
                         listed.Add(grid.GetRow(i).Cells(1).Value.ToString().Trim())
                     Next
                 End Sub)
        Assert.Contains("پروژه آزمون", listed)
    End Sub

    <Fact>
    Public Sub BudgetSettlementSplitsRealisedRevenueBySharesAndLeavesTheBalance()
        Jobs.Councils(1402)
        ' Revenue 500,000 rials at 60% to current spending in A, 300,000 at 40% in B, 900,000 in C;
        ' current spending 100,000 in A and 50,000 in B; one development head in the common chart.
        For Each c As String() In {Jobs.A, Jobs.B, Jobs.C}
            Jobs.Account(c, 1402, 6, 1, 1, 0, 0, "عوارض")
            Jobs.Account(c, 1402, 6, 1, 1, 1, 1, "عوارض ساختمانی")
        Next
        Jobs.Account(Jobs.Common, 1402, 7, 3, 1, 0, 0, "عمرانی آزمون")
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 5000000, 5000000, 60)
        Jobs.RevenueBudget(Jobs.B, 1402, 6, 1, 1, 1, 1, 4000000, 4000000, 40)
        Jobs.RevenueBudget(Jobs.C, 1402, 6, 1, 1, 1, 1, 9000000, 9000000, 50)
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 500000)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 300000)
        Jobs.Voucher(Jobs.C, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 900000)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/03/10", 7, 1, 1, 1, 1, 100000, 0)
        Jobs.Voucher(Jobs.B, 1402, 2, "1402/03/10", 7, 1, 1, 1, 1, 50000, 0)
        Dim f = Jobs.ReportsWindow(1)
        Jobs.ChooseScope(f)
        Jobs.Field(Of ComboBox)(f, "c21").SelectedIndex = 2
        Jobs.Field(Of ComboBox)(f, "c11").SelectedIndex = 0
        Jobs.Field(Of Control)(f, "t11").Text = "1402/06/31"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_p_11)(s.Report)
        Dim rows = s.Tables.Single(Function(t) t.TableName = "tafrig").Rows.Cast(Of DataRow)().ToList()
        Assert.Equal({"عوارض", "800", "420", "380"}, {rows(0)("name_daramad").ToString(), rows(0)("jam_d").ToString(), rows(0)("sahm_jar").ToString(), rows(0)("sahm_omrani").ToString()})
        Assert.Equal({"وظيفه خدمات اداري", "150"}, {rows(0)("name_h").ToString(), rows(0)("mahal_j").ToString()})
        ' The development side lists the development head alone.
        Assert.Equal({"عمرانی آزمون"}, rows.Skip(3).Select(Function(r) r("name_h").ToString()).Take(1).ToArray())
        Assert.DoesNotContain(rows, Function(r) r("name_h").ToString() = "عوارض")
        Assert.Equal(650.0, CDbl(rows.Single(Function(r) r("name_h").ToString() = "موجودي آخر دوره")("jam_j")))
        Assert.Equal(800D, CDec(s.Param("sum_k_daramad")))
    End Sub

    <Fact>
    Public Sub BudgetFormsPrintTheApprovedRevenueOfTheScopeForTheYear()
        Jobs.Councils(1402)
        ' The approved revenue of a line in each council, as their sending leaves it; C lies outside the scope.
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 5000, 6000, 60)
        Jobs.RevenueBudget(Jobs.B, 1402, 6, 1, 1, 1, 1, 4000, 4000, 40)
        Jobs.RevenueBudget(Jobs.C, 1402, 6, 1, 1, 1, 1, 9000, 9000, 50)
        Dim f = Jobs.ReportsWindow(0)
        Jobs.ChooseScope(f)
        Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = 1
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_ms_1)(s.Report)
        Assert.Equal({"1400", "1401"}, {s.Param("sal_magabl").ToString(), s.Param("sal_gabl").ToString()})
        Assert.Equal({"t-A 1 5000", "t-B 1 4000"}, Lines(s.Tables.Single(), "code_dy", "code_t2", "mab_boje_m"))
    End Sub

    <Fact>
    Public Sub BudgetSummaryBefore1402PutsTheDevelopmentTotalRightAfterItsHeads()
        Jobs.Councils(1401)
        ' Four approved revenue heads of A, and one development head in the common chart.
        For m As Integer = 1 To 4
            Jobs.RevenueBudget(Jobs.A, 1401, 6, 1, m, 1, 1, 1000, 1000, 60)
        Next
        Jobs.Account(Jobs.Common, 1401, 7, 3, 1, 0, 0, "عمرانی آزمون")
        Dim f = Jobs.ReportsWindow(0)
        Jobs.ChooseScope(f)
        ' Form 8, the summary, of the approved budget.
        Jobs.Field(Of ComboBox)(f, "c2").SelectedIndex = 7
        Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = 1
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_p_8)(s.Report)
        ' The credits side: three current rows and the development heading, then the head and its total.
        Dim credits = s.Tables.Single(Function(t) t.TableName = "tafrig").Rows.Cast(Of DataRow)().Skip(4).Select(Function(r) r("name_h").ToString()).ToArray()
        Assert.Equal({"عمرانی آزمون", "جمع كل اعتبارات عمراني روستا", ""}, credits)
    End Sub

    <Fact>
    Public Sub OneCouncilsVouchersListEachVoucherWithItsTotals()
        Jobs.Councils(1402)
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 500, 0)
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 500)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/03/01", 7, 1, 1, 1, 1, 120, 0)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/02/10", 1, 12, 3, 0, 0, 900, 0)
        Dim f = Jobs.ReportsWindow(3)
        Jobs.ChooseScope(f, Jobs.A)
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
        Assert.Equal({"t-A", "001"}, {modPublic.code_dy, modPublic.code_da})
    End Sub

    <Fact>
    Public Sub ChoosingAFiscalYearSetsTheYearTheReportsRead()
        Jobs.Councils(1402)
        Jobs.Exec(Jobs.Db("CalriRoRAD"), "insert into sal_mali (code, name, shoro, payan, code_a, code_dy) values (1401, N'1401', '1401/01/01', '1401/12/29', '91', 't-A')")
        Dim fr = Jobs.MainWindow()
        Assert.Equal("1402", set_data.id_salmali)
        Dim s = Jobs.Run(Sub() Jobs.Field(Of ToolStripMenuItem)(fr, "انتخابسالمالیToolStripMenuItem1").PerformClick(),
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
    Public Sub UploadListShowsTheCouncilsThatSentTheirAccountsLatestFirst()
        Jobs.Councils(1402)
        For Each sent In {({"t-A", "1402/01/05"}), ({"t-B", "1402/11/20"})}
            Jobs.Exec(Jobs.Db("CalriRoRAD"), "insert into Ersal (code_a, code_sh, code_b, code_da, code_dy, DateErsal, SalErsal) values ('91', '05', '01', '001', @p0, @p1, '1402')", sent(0), sent(1))
        Next
        Dim fr = Jobs.MainWindow()
        Dim listed As New List(Of String)
        Jobs.Run(Sub() Jobs.Field(Of ToolStripMenuItem)(fr, "لیستارسالهاToolStripMenuItem1").PerformClick(),
                 Sub(w) listed.AddRange(Jobs.Field(Of DataGridView)(w, "DataGridView1").Rows.Cast(Of DataGridViewRow)().Select(Function(r) r.Cells(4).Value.ToString()).Where(Function(v) v.StartsWith("t-"))))
        Assert.Equal({"t-B", "t-A"}, listed)
    End Sub

    <Fact>
    Public Sub StartCarriesTheCommonChartForwardAndRefreshesTheCouncils()
        Jobs.Councils(1402)
        Jobs.Account(Jobs.Common, 1396, 6, 1, 1, 1, 1, "عوارض")
        ' The user's rights keep the consolidated reports from the user.
        Jobs.Exec(Jobs.Db("Fensaro_Sys"), "insert into vorod_tajmi (code, a1, a2, a3) values (@p0, 0, 1, 1)", Jobs.User)
        Dim fr = Jobs.MainWindow()
        Assert.False(Jobs.Field(Of ToolStripMenuItem)(fr, "گزارشاتتجمیعیToolStripMenuItem").Enabled)
        ' The consolidated database of the main program's company.
        Assert.Equal({"CalriRoRAD", "FensaroCompany"}, {set_data.con.Database, set_data.DatabaseName})
        Dim years = Jobs.Query(Jobs.Db("CalriRoRAD"), "select salmali from Coding where CodeA = '91' and CodeDy = '00' order by salmali")
        Assert.Equal({1396, 1397, 1398, 1399}, years.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
        ' Closed and started again, the start carries no account twice.
        Jobs.Run(Sub() fr.Close())
        Jobs.MainWindow()
        years = Jobs.Query(Jobs.Db("CalriRoRAD"), "select salmali from Coding where CodeA = '91' and CodeDy = '00' order by salmali")
        Assert.Equal({1396, 1397, 1398, 1399}, years.Rows.Cast(Of DataRow)().Select(Function(r) CInt(r(0))).ToArray())
        ' The councils of the main program's company.
        Dim dy = Jobs.Query(Jobs.Db("CalriRoRADSys"), "select name_dy from dehyari where code_a = '91' order by code_dy")
        Assert.Equal({"دهیاری t-A", "دهیاری t-B", "دهیاری t-C"}, dy.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString()).ToArray())
    End Sub

    <Fact>
    Public Sub SessionEndDropsItsScope()
        Jobs.Councils(1402)
        Dim f = Jobs.ReportsWindow(4)
        Jobs.ChooseScope(f)
        Dim session As Integer = CInt(modPublic.IdDeh)
        Assert.NotEmpty(Jobs.Query(Jobs.Db("CalriRoRADSys"), "select Id from dehyarientekab where Id = @p0", session).Rows)
        Dim fr = Application.OpenForms.OfType(Of Frm_main)().Single()
        Jobs.Run(Sub() fr.Close())
        Assert.Empty(Jobs.Query(Jobs.Db("CalriRoRADSys"), "select Id from dehyarientekab where Id = @p0", session).Rows)
    End Sub

    <Fact>
    Public Sub TheBackupItemBacksUpTheCompanyToTheFileChosen()
        Jobs.Councils(1402)
        Dim fr = Jobs.MainWindow()
        Dim file As String = Path.Combine(Path.GetTempPath(), "selbeto_" & Guid.NewGuid().ToString("N") & ".bak")
        Try
            ' In the save dialog: the file's name typed, then Save.
            Dim s = Jobs.Run(Sub() Jobs.Field(Of ToolStripMenuItem)(fr, "ToolStripMenuItem9").PerformClick(),
                             Sub(w)
                                 Dim name = Jobs.Controls(w).OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList)
                                 If name Is Nothing Then Return
                                 name.Text = file
                                 CType(w.AcceptButton, Button).PerformClick()
                             End Sub)
            Assert.True(IO.File.Exists(file), String.Join("|", s.Messages))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub

    <Fact>
    Public Sub SeedingGivesACouncilWithoutAccountsTheTemplatesChart()
        Jobs.Councils(1402)
        Dim rad = Jobs.Db("CalriRoRAD")
        Dim co = Jobs.Db("FensaroCompany")
        ' A council of province 03 (in the main program's company and uploaded) with no chart yet, the
        ' template council's chart, and the user's rights on province 03.
        Jobs.Exec(co, "insert into astan (code_a, name_a) values ('03', N'استان 03')")
        Jobs.Exec(co, "insert into shahrastan (code_a, code_sh, name_sh) values ('03', '02', N'شهرستان 02')")
        Jobs.Exec(co, "insert into bakhsh (code_a, code_sh, code_b, name_b) values ('03', '02', '02', N'بخش 02')")
        Jobs.Exec(co, "insert into dahastan (code_a, code_sh, code_b, code_da, name_da) values ('03', '02', '02', '0001', N'دهستان 0001')")
        For Each target In {co, rad}
            Jobs.Exec(target, "insert into dehyari (code_a, code_sh, code_b, code_da, code_dy, name_dy, Sabt) values ('03', '02', '02', '0001', 't-03dy', N'دهیاری بی حساب', 1)")
        Next
        Jobs.Exec(rad, "insert into Coding (CodeA, CodeSh, CodeB, CodeDa, CodeDy, salmali, codeg, codek, CodeM, codet1, codet2, CodeH, name, Sath, Sabt) values ('03', '02', '02', '0001', '012032267', 1402, 1, 12, 0, 0, 0, '112', N'بانک', 2, 0)")
        Jobs.Exec(rad, "insert into Ersal (code_a, code_sh, code_b, code_da, code_dy, DateErsal) values ('03', '02', '02', '0001', '012032267', '1402/05/01')")
        Jobs.Exec(Jobs.Db("Fensaro_Sys"), "update UserD set code_a = '03' where id = @p0", Jobs.User)
        Try
            ' The council chosen with the scope pickers.
            Jobs.ChooseScope(Jobs.ReportsWindow(4), {"03", "02", "02", "0001", "t-03dy"})
            Dim scope = Jobs.Query(Jobs.Db("CalriRoRADSys"), "select code_dy, Sath from dehyarientekabMaxSath where Id = @p0", CInt(modPublic.IdDeh)).Rows.Cast(Of DataRow)().Single()
            Assert.Equal({"t-03dy", "5"}, {scope(0).ToString().Trim(), scope(1).ToString()})
            Dim fr = Application.OpenForms.OfType(Of Frm_main)().Single()
            ' The hidden copy button: the copy runs on a thread of its own.
            GetType(Frm_main).GetMethod("Button1_Click_1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(fr, {fr, EventArgs.Empty})
            Dim copied As DataTable = Nothing
            For i = 1 To 100
                copied = Jobs.Query(rad, "select CodeA, salmali, codeg, codek, name from Coding where CodeDy = 't-03dy'")
                If copied.Rows.Count > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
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
            ' The template's sending is carried too.
            Assert.Equal({"1402/05/01"}, Jobs.Query(rad, "select DateErsal from Ersal where code_dy = 't-03dy'").Rows.Cast(Of DataRow)().Select(Function(x) x(0).ToString()).ToArray())
        Finally
            Jobs.Exec(rad, "delete from Coding where CodeDy in ('t-03dy', '012032267')")
        End Try
    End Sub
End Class
