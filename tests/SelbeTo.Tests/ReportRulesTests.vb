Imports SelbeTo

' The checks, rules and branches the report jobs rest on, run through the reports window.
Public Class ReportRulesTests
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

    ' ---- What a report refuses ----

    <Fact>
    Public Sub BalancesAskForAnAccountThenForValidDates()
        Jobs.Councils(1402)
        Dim f = Jobs.ReportsWindow(4)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.Null(s.Report)
        Assert.Contains(s.Messages, Function(m) m.Contains("لطفا حساب مورد نظر را انتخاب نمایید"))
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll2").Text = "بانک"
        Jobs.Field(Of Control)(f, "tb1").Text = "1402/13/45"
        s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.Null(s.Report)
        Assert.Contains(s.Messages, Function(m) m.Contains("لطفا تاریخ را صحیح وارد  نمایید"))
    End Sub

    <Fact>
    Public Sub VouchersOpenOnlyForExactlyOneCouncil()
        Jobs.Councils(1402)
        Dim f = Jobs.ReportsWindow(3)
        ' A county: its councils A and B, no single council.
        Jobs.ChooseScope(f)
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.Empty(s.Forms.OfType(Of Form_moro_asnad)())
        Assert.Contains(s.Messages, Function(m) m.Contains("لطفا فقط یک دهیاری انتخاب نمایید"))
    End Sub

    <Fact>
    Public Sub SettlementRefusesADateThatIsNoDate()
        Jobs.Councils(1402)
        Dim f = Jobs.ReportsWindow(1)
        Jobs.Field(Of Control)(f, "t11").Text = "1402/02/40"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.Null(s.Report)
        Assert.Contains(s.Messages, Function(m) m.Contains("لطفا تاريخ را صحيح وارد نماييد"))
    End Sub

    ' ---- Rules ----

    <Fact>
    Public Sub OpeningTheReportsNumbersEachAccountByItsLevel()
        Jobs.Councils(1402)
        Jobs.Account(Jobs.A, 1402, 1, 12, 0, 0, 0, "بانک")
        Jobs.Account(Jobs.A, 1402, 1, 12, 3, 0, 0, "بانک ملی")
        Jobs.Account(Jobs.A, 1402, 1, 12, 3, 4, 7, "شعبه")
        Jobs.ReportsWindow(4)
        Dim codes = Jobs.Query(Jobs.Db("CalriRoRAD"), "select CodeH from Coding where CodeA = '91' order by CodeM, codet1")
        Assert.Equal({"112", "112003", "112003004007"}, codes.Rows.Cast(Of DataRow)().Select(Function(r) r(0).ToString().Trim()).ToArray())
    End Sub

    <Fact>
    Public Sub AUserOfOneCountyCannotWidenTheScope()
        Jobs.Councils(1402)
        Jobs.Exec(Jobs.Db("Fensaro_Sys"), "insert into UserD (id, code_a, code_sh, code_b, code_da, code_dy, Sath) values (@p0, '91', '05', '0', '0', '0', '2')", Jobs.User)
        Dim f = Jobs.ReportsWindow(4)
        Assert.Equal("05", modPublic.IdSh)
        Assert.False(Jobs.Field(Of Control)(f, "BtnHesabDeh").Enabled)
        Assert.False(Jobs.Field(Of Control)(f, "ButtonX1").Enabled)
        Assert.True(Jobs.Field(Of Control)(f, "ButtonX2").Enabled)
        ' The scope is that county, its deepest level.
        Dim row = Jobs.Query(Jobs.Db("CalriRoRADSys"), "select code_sh, Sath from dehyarientekabMaxSath where Id = @p0", CInt(modPublic.IdDeh)).Rows.Cast(Of DataRow)().Single()
        Assert.Equal({"05", "2"}, {row(0).ToString().Trim(), row(1).ToString()})
    End Sub

    <Fact>
    Public Sub TheBlankBudgetFormListsEveryLineOfTheYear()
        Jobs.Councils(1402)
        ' A line of A with its amounts, a line of B with none yet.
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 5000, 5000, 60)
        Jobs.RevenueBudget(Jobs.B, 1402, 6, 1, 1, 1, 2, 0, 0, 0)
        Dim f = Jobs.ReportsWindow(0)
        Jobs.ChooseScope(f)
        Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = 4
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_p_1)(s.Report)
        Assert.Equal(0, CInt(s.Param("noe")))
        Assert.Equal({"t-A 1 5000", "t-B 2 0"}, s.Tables.Single().Rows.Cast(Of DataRow)().Select(Function(r) r("code_dy").ToString().Trim() & " " & CInt(r("code_t2")) & " " & CDec(r("mab_boje_p")).ToString("0")).OrderBy(Function(x) x).ToArray())
    End Sub

    <Fact>
    Public Sub TheTrialBalanceOfDraftsLeavesOutPostedVouchers()
        Jobs.Councils(1402)
        Jobs.Account(Jobs.A, 1402, 1, 12, 0, 0, 0, "بانک")
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 1, 12, 0, 0, 0, 500, 0)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/03/01", 1, 12, 0, 0, 0, 0, 120)
        Jobs.Exec(Jobs.Db("CalriRoRAD"), "update sanad1 set sabt_m = 0 where code_s = 2 and code_dy = 't-A'")
        Dim f = Jobs.ReportsWindow(2)
        Jobs.ChooseScope(f)
        Jobs.Field(Of ComboBox)(f, "cT2").SelectedIndex = 1
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Dim kol = s.Tables.Single().Rows.Cast(Of DataRow)().Single(Function(r) r("noe").ToString() = "4" AndAlso CInt(r("code_k")) = 12)
        Assert.Equal({0D, 120D}, {CDec(kol("mab_bad")), CDec(kol("mab_bas"))})
    End Sub

    <Fact>
    Public Sub StatisticsInThousandsScaleTheBudget()
        Jobs.Councils(1402)
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 1500, 2000, 60)
        Dim f = Jobs.ReportsWindow(5)
        Jobs.ChooseScope(f)
        f.code_ga = 6 : f.code_ka = 1
        Jobs.Field(Of Control)(f, "TextboxX_chekadAll3").Text = "601"
        Jobs.Field(Of ComboBox)(f, "c4").SelectedIndex = 1
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.Equal(2000000D, CDec(s.Tables.Single().Rows.Cast(Of DataRow)().Single(Function(r) r("code_dy").ToString() = "t-A")("bodje")))
    End Sub

    <Fact>
    Public Sub BeforeYear1402TheBudgetSummaryIsBuiltFromTheApprovedShares()
        Jobs.Councils(1401)
        For Each c As String() In {Jobs.A, Jobs.B}
            Jobs.Account(c, 1401, 6, 1, 1, 0, 0, "عوارض")
            Jobs.Account(c, 1401, 6, 1, 1, 1, 1, "عوارض ساختمانی")
        Next
        Jobs.RevenueBudget(Jobs.A, 1401, 6, 1, 1, 1, 1, 50000, 50000, 60)
        Jobs.RevenueBudget(Jobs.B, 1401, 6, 1, 1, 1, 1, 30000, 30000, 40)
        Dim f = Jobs.ReportsWindow(0)
        Jobs.ChooseScope(f)
        Jobs.Field(Of ComboBox)(f, "c2").SelectedIndex = 7
        Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = 1
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_p_8)(s.Report)
        Dim first = s.Tables.Single(Function(t) t.TableName = "tafrig").Rows(0)
        Assert.Equal({"عوارض", "80000", "42000", "38000"}, {"name_daramad", "jam_d", "sahm_jar", "sahm_omrani"}.Select(Function(c) first(c).ToString()).ToArray())
        ' Other forms of those years have no layout in the suite: the window says so.
        Jobs.Field(Of ComboBox)(f, "c2").SelectedIndex = 0
        s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.Null(s.Report)
        Assert.Contains(s.Messages, Function(m) m.Contains("این فرم برای سال های پیش از 1402 موجود نیست"))
    End Sub

    <Fact>
    Public Sub PerformanceAlsoComesAsYearTotalsAndAsMonthlyFigures()
        Jobs.Councils(1402)
        Jobs.Account(Jobs.Common, 1402, 6, 1, 1, 1, 1, "درآمد آزمون")
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 700)
        Dim f = Jobs.ReportsWindow(6)
        Jobs.ChooseScope(f)
        Dim totals = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton3"))
        Dim monthly = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton1"))
        Assert.IsType(Of amalkard)(totals.Report)
        Assert.Equal({"بخش 05", "دهیاری t-A", "700"}, totals.Tables.Single().Rows.Cast(Of DataRow)().Single(Function(r) r(2).ToString() = "دهیاری t-A").ItemArray.Skip(1).Take(3).Select(Function(v) v.ToString()).ToArray())
        Assert.IsType(Of amalkardmahRp2)(monthly.Report)
        Dim second = monthly.Tables.Single().Rows.Cast(Of DataRow)().Single(Function(r) r("code_dy").ToString() = "t-A" AndAlso r("Mah").ToString() = "2")
        Assert.Equal(700.0, CDbl(second("daramad")))
    End Sub

    <Fact>
    Public Sub TheSettlementFormsProcedureSetsRealisedRevenueBesideTheBudget()
        Jobs.Councils(1402)
        For Each c As String() In {Jobs.A, Jobs.B}
            Jobs.Account(c, 1402, 6, 1, 1, 1, 1, "عوارض ساختمانی")
        Next
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 50000, 60000, 60)
        Jobs.RevenueBudget(Jobs.B, 1402, 6, 1, 1, 1, 1, 20000, 30000, 60)
        Jobs.Voucher(Jobs.A, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 10000)
        Jobs.Voucher(Jobs.A, 1402, 2, "1402/08/10", 6, 1, 1, 1, 1, 0, 5000)
        Jobs.Voucher(Jobs.B, 1402, 1, "1402/02/10", 6, 1, 1, 1, 1, 0, 4000)
        ' Opening the window writes the procedure; form 9 reads it with the date and scope it is given.
        Dim f = Jobs.ReportsWindow(1)
        Jobs.ChooseScope(f)
        Dim cmd As New Data.SqlClient.SqlCommand("tafrig_bodje_9", Jobs.Db("CalriRoRAD")) With {.CommandType = CommandType.StoredProcedure}
        cmd.Parameters.AddWithValue("@sal", 1402)
        cmd.Parameters.AddWithValue("@date", "1402/06/31")
        cmd.Parameters.AddWithValue("@Id", ClsFunction.SetChapDehSp())
        Dim t As New DataTable
        Using da As New Data.SqlClient.SqlDataAdapter(cmd)
            da.Fill(t)
        End Using
        ' One row a council: its revenue to the date and its budget (thousands).
        Assert.Equal({"10 50 60", "4 20 30"}, t.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", {"jam_vosoli", "mab_boje_m", "mab_boje_motamem"}.Select(Function(c) CDec(r(c)).ToString("0")))).OrderBy(Function(x) x).ToArray())
    End Sub
End Class
