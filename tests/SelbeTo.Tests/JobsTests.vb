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
End Class
