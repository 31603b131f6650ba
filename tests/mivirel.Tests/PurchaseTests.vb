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
End Class
