Imports calriro

' The voucher reviews written from their callers: "مرور اسناد" and
' "اسناد حذف شده", each through the accounting window's side-bar item.
Public Class VoucherReviewTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    Private Shared Sub Voucher(y As Integer, s As Integer, sharh As String, amount As Integer)
        Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@d,@n,1,0,1,0,'0','0','0','0','0')",
             args:={"@y", y, "@s", s, "@d", set_data.date_roze, "@n", sharh})
        For Each side In {({1, amount, 0}), ({2, 0, amount})}
            Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,sharh_articl,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@r,'101001',1,1,1,0,0,@n,@b,@c,'0','0','0','0','0')",
                 args:={"@y", y, "@s", s, "@r", side(0), "@n", sharh, "@b", side(1), "@c", side(2)})
        Next
    End Sub

    ' "مرور اسناد" lists the year's vouchers with their totals; the filter narrows them to a number
    ' range, and a voucher opens from its row with its narration and lines.
    <Fact>
    Public Sub VouchersAreListedFilteredAndOpened()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Voucher(y, 1, "خرید نقدی", 5000)
            Voucher(y, 2, "پرداخت حقوق", 7000)
            Dim listed As New List(Of String)
            Dim shown As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem8"),
                Sub(f)
                    Dim g = Ctl(Of DataGridView)(f, "GridAsnad")
                    listed.Add(String.Join(";", Rows(g).Select(Function(r) r(0) & " " & r(3) & " " & Val(r(4)))))
                    Press(f, "ButtonFilter")
                    listed.Add(String.Join(";", Rows(g).Select(Function(r) r(0))))
                    Choose(g, Function(r) Bound(r, "code_s") = "2")
                End Sub,
                Sub(filter)
                    TypeIn(filter, "TextBox16", "2")
                    TypeIn(filter, "TextBox15", "2")
                    Press(filter, "Button3")
                End Sub,
                Sub(v) shown = Ctl(Of Control)(v, "TextBox1").Text & " " & Ctl(Of Control)(v, "TextBox3").Text & " " & Val(Ctl(Of Control)(v, "TextBox5").Text.Replace(",", "")) & " " & Ctl(Of DataGridView)(v, "DataGridView1").Rows.Count)
            Assert.Equal({"1 خرید نقدی 5000;2 پرداخت حقوق 7000", "2"}, listed.ToArray())
            Assert.True(shown.StartsWith("2 پرداخت حقوق 7000 "), shown & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' A voucher typed and saved in the voucher window, its print preview (پیش نمایش چاپ) showing
    ' its lines, is deleted there with F5: it leaves the year's vouchers, and "اسناد حذف شده" lists
    ' it with its totals; it opens with its lines.
    <Fact>
    Public Sub DeletedVoucherIsListedAndOpened()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'; delete from Sanad1Del where salmali=@y and code_dy='0'; delete from Sanad2Del where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "صندوق", 1, 1, 1)
            Account(y, "بستانکاران", 3, 1, 1)
            Dim seen As New List(Of String)
            Dim code_s = TypedVoucher(w.Form, "سند حذفی", {({"101001", "5", "4000"}), ({"301001", "6", "4000"})}, seen)
            Dim previewed As DataTable = Nothing
            seen.AddRange(Working(w.Item("سندحسابداریToolStripMenuItem"), "Form_sanad_ha1a",
                Sub(f)
                    Ctl(Of Control)(f, "TextBox1").Text = code_s.ToString()
                    seen.AddRange(Working(Item(f, "ToolStripButton9"), "Form_gozaresh",
                        Sub(g) previewed = CType(Member(g, "CrystalReportViewer1"), Control).Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).Single(Function(t) t.TableName = "chap_sanad")))
                    Raise(Ctl(Of Control)(f, "TextBox1"), "OnKeyUp", New KeyEventArgs(Keys.F5))
                End Sub))
            Assert.True(previewed IsNot Nothing, String.Join(" / ", seen))
            Dim printed = previewed.Rows.Cast(Of DataRow).Select(Function(r) r("code_hk").ToString().Trim() & ":" & CDec(r("mab")).ToString("0")).ToList()
            Assert.True(printed.Contains("101:4000") And printed.Contains("301:-4000"), String.Join(" / ", printed))
            Assert.Equal(0, Query("select code_s from sanad1 where salmali=@y and code_dy='0' union all select code_s from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows.Count)
            Dim listed As String = ""
            Dim shown As String = ""
            seen.AddRange(ClickThrough(w.Item("ButtonItem56"),
                Sub(f)
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    listed = String.Join(";", Rows(g).Select(Function(r) r(0) & " " & r(2) & " " & Val(r(4)) & " " & Val(r(5))))
                    Choose(g, Function(r) Bound(r, "code_s") = code_s.ToString())
                End Sub,
                Sub(v) shown = Val(Ctl(Of Control)(v, "TextBox5").Text.Replace(",", "")) & " " & Ctl(Of DataGridView)(v, "DataGridView1").Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)))
            Assert.True(listed = code_s & " سند حذفی 4000 4000", listed & " / " & String.Join(" / ", seen))
            Assert.True(shown = "4000 2", shown & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' "دفتر روزنامه" lists each voucher's general-ledger accounts with their amounts; a row opens its voucher.
    <Fact>
    Public Sub JournalListsTheVouchersGeneralAccounts()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "صندوق", 1, 1, 1)
            Account(y, "موجودی نقد", 1, 1)
            Account(y, "سرمایه", 3, 1, 1)
            Account(y, "سرمایه اولیه", 3, 1)
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'آورده',1,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
            For Each l In {({1, 101001, 1, 9000, 0}), ({2, 301001, 3, 0, 9000})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,0,0,@b,@c,'0','0','0','0','0')",
                     args:={"@y", y, "@r", l(0), "@h", l(1).ToString(), "@g", l(2), "@b", l(3), "@c", l(4)})
            Next
            Dim listed As String = ""
            Dim shown As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem11"),
                Sub(f) Press(f, "ToolStripButton3"),
                Sub(j)
                    Dim g = Ctl(Of DataGridView)(j, "DataGridView1")
                    listed = String.Join(";", Rows(g).Select(Function(r) r(0) & " " & r(2) & " " & r(3) & " " & Val(r(5)) & " " & Val(r(6))))
                    Choose(g, Function(r) Bound(r, "code_hk") = "301")
                End Sub,
                Sub(v) shown = Ctl(Of Control)(v, "TextBox1").Text & " " & Ctl(Of Control)(v, "TextBox3").Text)
            Assert.True(listed = "1 101 موجودی نقد 9000 0;1 301 سرمایه اولیه 0 9000", listed & " / " & String.Join(" / ", seen))
            Assert.Equal("1 آورده", shown)
        End Using
    End Sub

    ' The voucher's line search ("جستجو" in the voucher window, "نمایش" in the search) lists the
    ' voucher's lines; Enter on a found line makes that line the voucher window's current one, as a
    ' double click does, also when the lines' keys r are not their row numbers.
    <Fact>
    Public Sub EnterOnAFoundLineGoesToThatLine()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'جستجو',0,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
            For Each l In {({3, 1, 7000, 0}), ({7, 3, 0, 7000})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,sharh_articl,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,0,0,N'جستجو',@b,@c,'0','0','0','0','0')",
                     args:={"@y", y, "@r", l(0), "@h", l(1) & "01001", "@g", l(1), "@b", l(2), "@c", l(3)})
            Next
            Dim found As String = ""
            Dim current As String = ""
            Dim seen = Working(w.Item("سندحسابداریToolStripMenuItem"), "Form_sanad_ha1a",
                Sub(f)
                    Ctl(Of Control)(f, "TextBox1").Text = "1"
                    Working(Item(f, "ToolStripButton3"), "Form_search_sanad",
                        Sub(s) Working(Item(s, "ToolStripButton1"), "Form_yaft_sanad",
                            Sub(r)
                                Dim g = Ctl(Of DataGridView)(r, "DataGridView1")
                                found = String.Join(",", g.Rows.Cast(Of DataGridViewRow).Where(Function(x) Not x.IsNewRow).Select(Function(x) x.Cells(0).Value & ""))
                                Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(x) Val(x.Cells(0).Value & "") = 7)
                                g.CurrentCell = row.Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
                                Key(g, Keys.Enter)
                            End Sub))
                    current = Ctl(Of DataGridView)(f, "DataGridView1").CurrentRow.Cells(18).Value & ""
                End Sub)
            Assert.True(found = "3,7", found & " / " & String.Join(" / ", seen))
            Assert.True(current = "7", current & " / " & String.Join(" / ", seen))
        End Using
    End Sub
End Class
