Imports SelbeTo

' Reports read the rows of their own source (the procedure their formulas and @-parameters name)
' as the reports window prints them.
Public Class ReportTests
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

    ' Settlement form 10 (the expense budget against the spending to the date) of the kind chosen
    ' (c31: development duties, code_k 3) lists the procedure's rows of that kind only, in
    ' thousand rials.
    <Fact>
    Public Sub SettlementForm10ShowsTheExpenseRowsOfTheKindChosen()
        Jobs.Councils(1402)
        ' Council A chosen; council B's spending of the same kind is left out.
        For Each c As String() In {Jobs.A, Jobs.B}
            For Each k In {1, 3}
                Jobs.Exec(Jobs.Db("CalriRoRAD"), "insert into budje_pishnahadi_hazinejari (salmali, code_g, code_k, code_m, code_t, code_t2, mab_pishnadi, mab_mosavab, mab_motamem, mab_motamem_p, code_a, code_sh, code_b, code_da, code_dy) values (1402, 7, @p0, 1, 1, 1, @p1, @p1, @p1, @p1, @p2, @p3, @p4, @p5, @p6)",
                          k, k * 30000000D, c(0), c(1), c(2), c(3), c(4))
                Jobs.Voucher(c, 1402, k, "1402/03/10", 7, k, 1, 1, 1, k * 2000000D, 0)
            Next
        Next
        ' Spending after the date is left out.
        Jobs.Voucher(Jobs.A, 1402, 9, "1402/09/10", 7, 3, 1, 1, 1, 1000000D, 0)
        Dim f = Jobs.ReportsWindow(1)
        Jobs.ChooseScope(f, Jobs.A)
        Jobs.Field(Of ComboBox)(f, "c21").SelectedIndex = 1
        Jobs.Field(Of ComboBox)(f, "c11").SelectedIndex = 0
        Jobs.Field(Of ComboBox)(f, "c31").SelectedIndex = 2
        Jobs.Field(Of Control)(f, "t11").Text = "1402/06/31"
        Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
        Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
        Assert.IsType(Of bodje_p_10)(s.Report)
        Dim rows = s.Tables.Single().Rows.Cast(Of DataRow)().Select(Function(r) String.Join(" ", {r("code_k"), r("code_t2"), r("mab_boje_m"), r("sahme_etabarat_jari"), r("sahme_etabarat_omrani")}.Select(Function(v) CDec(v).ToString("0")))).ToArray()
        Assert.Equal({"3 1 90000 0 6000"}, rows)
    End Sub

    ' A council's budget dates as its sending leaves them: proposed, approved, amended proposed, amended approved.
    Private Shared Sub BudgetDates(ByVal c As String(), ByVal year As Integer, ByVal ParamArray dates As String())
        Jobs.Exec(Jobs.Db("CalriRoRAD"), "insert into budje_date (salmali, code_a, code_sh, code_b, code_da, code_dy, date_pishnahadi, date_mosavab, date_motamem_p, date_motamem) values (@p0, @p1, @p2, @p3, @p4, @p5, @p6, @p7, @p8, @p9)",
                  year, c(0), c(1), c(2), c(3), c(4), dates(0), dates(1), dates(2), dates(3))
    End Sub

    ' The budget forms (c1: the stage) and settlement form 11 (c11: approved or amended approved)
    ' head the report with the date of that stage of the council chosen; council C's dates, outside
    ' the scope, are left out.
    <Fact>
    Public Sub BudgetFormsAndSettlementShowTheDateOfTheStage()
        Jobs.Councils(1402)
        Jobs.RevenueBudget(Jobs.A, 1402, 6, 1, 1, 1, 1, 5000, 6000, 60)
        BudgetDates(Jobs.A, 1402, "1401/11/20", "1401/12/15", "1402/05/01", "1402/06/10")
        BudgetDates(Jobs.C, 1402, "1401/11/25", "1401/12/25", "1402/05/09", "1402/06/19")
        Dim f = Jobs.ReportsWindow(0)
        Jobs.ChooseScope(f, Jobs.A)
        Dim shown As New List(Of String)
        For Each stage In {0, 1, 2, 3}
            Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = stage
            Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
            Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
            shown.Add(s.Param("tatarikh").ToString())
        Next
        Assert.Equal({"1401/11/20", "1401/12/15", "1402/05/01", "1402/06/10"}, shown)
        Jobs.Field(Of ComboBox)(f, "ComboBox8").SelectedIndex = 1
        Jobs.Field(Of ComboBox)(f, "c21").SelectedIndex = 2
        Jobs.Field(Of Control)(f, "t11").Text = "1402/06/31"
        shown.Clear()
        For Each stage In {0, 1}
            Jobs.Field(Of ComboBox)(f, "c11").SelectedIndex = stage
            Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
            Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
            shown.Add(s.Param("tatarikh").ToString())
        Next
        Assert.Equal({"بودجه مصوب مورخه : 1401/12/15", "اصلاح و متمم مصوب بودجه : 1402/06/10"}, shown)
    End Sub

    ' Before 1402 the budget summary (form 8) heads each stage with its date in the council chosen.
    <Fact>
    Public Sub BudgetSummaryBefore1402ShowsTheDateOfTheStage()
        Jobs.Councils(1401)
        Jobs.RevenueBudget(Jobs.A, 1401, 6, 1, 1, 1, 1, 1000, 1000, 60)
        BudgetDates(Jobs.A, 1401, "1400/11/20", "1400/12/15", "1401/05/01", "1401/06/10")
        BudgetDates(Jobs.C, 1401, "1400/11/25", "1400/12/25", "1401/05/09", "1401/06/19")
        Dim f = Jobs.ReportsWindow(0)
        Jobs.ChooseScope(f, Jobs.A)
        Jobs.Field(Of ComboBox)(f, "c2").SelectedIndex = 7
        Dim shown As New List(Of String)
        For Each stage In {0, 1, 2}
            Jobs.Field(Of ComboBox)(f, "c1").SelectedIndex = stage
            Dim s = Jobs.Run(Sub() Jobs.Press(f, "ToolStripButton9"))
            Assert.True(s.Report IsNot Nothing, String.Join("|", s.Messages))
            shown.Add(s.Param("tatarikh").ToString())
        Next
        Assert.Equal({"بودجه پيشنهادي مورخه : 1400/11/20", "بودجه مصوب مورخه : 1400/12/15", "اصلاح و متمم پيشنهادي بودجه مورخه : 1401/05/01"}, shown)
    End Sub
End Class
