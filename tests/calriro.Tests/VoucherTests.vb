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
End Class
