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
End Class
