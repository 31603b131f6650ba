Imports calriro

' Treasury and procurement sheets of the accounting window.
Public Class TreasuryTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' A fund request (درخواست وجه) is made from its date and description (Enter in each box); its
    ' line's account is picked with F1 and its amount typed; Save books it in a new voucher.
    <Fact>
    Public Sub FundRequestIsSaved()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from darkhast1 where salmali=@y and code_dy='0'; delete from darkhast2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "درخواست وجه تنخواه", 6, 8, 1)
            Dim seen = ClickThrough(w.Item("درخواستوجهToolStripMenuItem"),
                Sub(f)
                    TypeIn(f, "t2", set_data.date_roze)
                    Key(Ctl(Of Control)(f, "t2"), Keys.Enter)
                    TypeIn(f, "t3", "خرید لوازم")
                    Key(Ctl(Of Control)(f, "t3"), Keys.Enter)
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    g.CurrentCell = g.Rows(0).Cells(1)
                    g.CurrentCell.Selected = True
                    Key(g, Keys.F1)
                    g.CurrentCell = g.Rows(0).Cells(6)
                    Typing(g, "750000")
                    Press(f, "SaveToolStripButton")
                End Sub,
                Sub(p) Picking(p, "608001"),
                Sub(v) Press(v, "NewToolStripButton"))
            Dim line = Query("select d.sharh, l.code_g, l.code_k, l.mab, d.sanad from darkhast1 d join darkhast2 l on l.salmali=d.salmali and l.code_d=d.code_d and l.code_dy=d.code_dy where d.salmali=@y and d.code_dy='0'", args:={"@y", y})
            Assert.True(line.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"خرید لوازم", "6", "8", "750000"}, line.Rows(0).ItemArray.Take(4).Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal(1, Query("select * from sanad2 where salmali=@y and code_s=@s and code_g=6 and code_k=8 and code_dy='0'", args:={"@y", y, "@s", Val(line.Rows(0)("sanad").ToString())}).Rows.Count)
        End Using
    End Sub

    ' The taxpayer terminal's sheet (ثبت درآمد پایانه مودیان): a new sheet with its place of receipt
    ' picked by F1 and its description is written when Enter is pressed in the description; its
    ' first line then shows, and the account code, quantity and unit price typed into it are saved.
    <Fact>
    Public Sub TaxpayerSheetIsWrittenWithItsPlaceOfReceiptAndLine()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from DaramadTax1 where salmali=@y and code_dy='0'; delete from DaramadTax2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملی", 1, 1, 3)
            Account(y, "فروش آب", 4, 2, 7)
            Dim seen = ClickThrough(w.Item("ثبتدرآمدپایانهمودیانToolStripMenuItem1"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    Ctl(Of ComboBox)(f, "ComboBox19").SelectedIndex = 1
                    Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                    TypeIn(f, "TextBox3", "فروش آب")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                    SheetLine(Ctl(Of DataGridView)(f, "DataGridView1"), "402007", "3", "120000")
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "3"))
            Dim head = Query("select date_s,sharh,code_g,code_m,noe_kala from DaramadTax1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({set_data.date_roze, "فروش آب", "1", "3", "فروش بدون اطلاعات خریدار"}, head.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal({"402007:4:2:7:3:120000:360000"}, SavedLines("DaramadTax2", y))
        End Using
    End Sub
    ' An itemised procurement sheet (صورت ریز اقلام) gets its place of payment from the F1 picker and is
    ' written when Enter is pressed in its description; the line typed into it takes its account
    ' and amount.
    <Fact>
    Public Sub ProcurementSheetIsWrittenWithItsPlaceOfPaymentAndLine()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from SoratAglam1 where salmali=@y and code_dy='0'; delete from SoratAglam2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملت", 1, 1, 4)
            Account(y, "لوازم التحریر", 8, 3, 9)
            Dim seen = ClickThrough(w.Item("ToolStripMenuItem2"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    TypeIn(f, "TextBox3", "خرید لوازم التحریر")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                    SheetLine(Ctl(Of DataGridView)(f, "DataGridView1"), "803009", "4", "25000")
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "4"))
            Dim head = Query("select sharh,code_g,code_m from SoratAglam1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"خرید لوازم التحریر", "1", "4"}, head.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal({"803009:8:3:9:4:25000:100000"}, SavedLines("SoratAglam2", y))
        End Using
    End Sub

    ' The sheet's first line as a person types it: account code, quantity and unit price.
    Private Sub SheetLine(g As DataGridView, code_h As String, tadad As String, mab_bad As String)
        Assert.True(g.Rows.Count = 1, "the new sheet shows " & g.Rows.Count & " lines")
        For Each cell In {({2, code_h}), ({7, tadad}), ({8, mab_bad})}
            g.CurrentCell = g.Rows(0).Cells(CInt(cell(0)))
            Typing(g, CStr(cell(1)))
        Next
    End Sub

    ' Each saved line of the test year's sheets: code, account, quantity, unit price, payable.
    Private Function SavedLines(table As String, y As Integer) As String()
        Return Query("select code_h,code_g,code_k,code_m,tadad,mab_bad,mab_pardakht from " & table & " where salmali=@y and code_dy='0'", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray.Select(Function(v) If(TypeOf v Is Decimal OrElse TypeOf v Is Double, CDec(v).ToString("0"), v.ToString().Trim())))).ToArray()
    End Function
End Class
