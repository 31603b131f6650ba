Imports mivirel

' Closing the year: its temporary accounts, listed by the "please wait" window the button opens.
Public Class YearClosingTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub ClosingListsTheYearsTemporaryAccountsWithTheirNetOnTheOtherSide()
        Connect()
        Sql("delete from sanad1 where salmali=@p0", CInt(Year))
        Sql("delete from sanad2 where salmali=@p0", CInt(Year))
        Sql("delete from pish_farz where salmali=@p0 and r in (4, 5)", CInt(Year))
        Sql("insert into sanad1 (salmali, code_s, date_s, [Date], Sabt, noe) values (@p0, 1, '1402/12/20', '1402/12/20', 1, 0)", CInt(Year))
        For Each line In {({"1", "6101", "هزینه حقوق", "5000", "0"}), ({"2", "7101", "درآمد عوارض", "0", "8000"}), ({"3", "1101", "صندوق", "3000", "0"})}
            Sql("insert into sanad2 (salmali, code_s, r, code_h, name_h_m, mab_bad, mab_bas) values (@p0, 1, @p1, @p2, @p3, @p4, @p5)", CInt(Year), CInt(line(0)), line(1), line(2), CInt(line(3)), CInt(line(4)))
        Next
        Dim f = DefaultForm("Form_bastan_hasab_a")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Display(f)
            Run(f, "ToolStripButton3_Click", Nothing, EventArgs.Empty)
            Dim grid = CType(Member(f, "DataGridView1"), DataGridView)
            Dim rows = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).ToDictionary(Function(r) CStr(r.Cells(0).Value))
            ' Only accounts 600-899 close; a debit balance is closed by a credit and the other way round.
            Assert.Equal({"6101", "7101"}, rows.Keys.OrderBy(Function(k) k).ToArray())
            Assert.Equal(5000.0, CDbl(rows("6101").Cells(3).Value))
            Assert.Equal(8000.0, CDbl(rows("7101").Cells(2).Value))
            Assert.True(Txt(f, "TextBox9") = "3000", String.Join(" / ", seen))
        Finally
            t.Stop()
            f.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ClosingIsNotPostedWhileAPurchaseInvoiceOfTheYearHasNoVoucher()
        Base()
        For Each tb In {"sanad1", "sanad2", "factor_kharid1"}
            Sql("delete from " & tb & " where salmali=@p0", CInt(Year))
        Next
        Sql("delete from pish_farz where salmali=@p0 and r in (4, 5)", CInt(Year))
        Sql("insert into sanad1 (salmali, code_s, date_s, [Date], Sabt, noe) values (@p0, 1, '1402/12/20', '1402/12/20', 1, 0)", CInt(Year))
        For Each line In {({"1", "6101", "هزینه حقوق", "5000", "0"}), ({"2", "7101", "درآمد عوارض", "0", "8000"}), ({"3", "1101", "صندوق", "3000", "0"})}
            Sql("insert into sanad2 (salmali, code_s, r, code_h, name_h_m, mab_bad, mab_bas) values (@p0, 1, @p1, @p2, @p3, @p4, @p5)", CInt(Year), CInt(line(0)), line(1), line(2), CInt(line(3)), CInt(line(4)))
        Next
        ' A purchase invoice of the year that no voucher has taken up yet.
        Sql("insert into factor_kharid1 (salmali, code_f, [Date], sum_kol) values (@p0, 1, '1402/12/10', 2000)", CInt(Year))
        Dim f = DefaultForm("Form_bastan_hasab_a")
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            Display(f)
            Run(f, "ToolStripButton3_Click", Nothing, EventArgs.Empty)
            Click(f, "SaveToolStripButton")
            Application.DoEvents()
            Assert.True(CInt(Sql("select count(*) from sanad1 where salmali=@p0 and noe=1", CInt(Year))) = 0, String.Join(" / ", seen))
            Assert.Contains(seen, Function(m) m.Contains("اسناد ثبت نشده است"))
        Finally
            t.Stop()
            f.Close()
            Sql("delete from factor_kharid1 where salmali=@p0", CInt(Year))
        End Try
    End Sub
End Class
