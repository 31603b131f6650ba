Imports calriro

' The screens written from their callers, each through the accounting
' window's own item.
Public Class PlaceholderFormTests
    Public Sub New()
        SignedIn.Connect()
    End Sub


    ' "تعریف دسته چک": a cheque book of a bank account chosen with F1 is saved with one unused
    ' cheque per number; the cheque-book review ("دفتر چک") then lists them once the account and
    ' the book are picked with F1.
    <Fact>
    Public Sub ChequeBookIsDefinedWithItsLeaves()
        ' The organisation keeps cheque books (its setting, samat.h_ch; the settings form writes
        ' the other checks too, which the voucher window reads as true or false).
        Exec("delete from samat where code_dy='0'; insert into samat (h_ch,kotrol_sh_chek,kotrol_sh_fish,NMVariz,code_a,code_sh,code_b,code_da,code_dy) values (1,0,0,0,'0','0','0','0','0')")
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from dasta_chek where salmali=@y and code_dy='0'; delete from moror_dasta_chek where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملی جاری", 1, 11, 2, 1)
            Dim seen = ClickThrough(w.Item("تعریفدستهچکToolStripMenuItem"),
                Sub(f)
                    Key(Ctl(Of Control)(f, "TextBox1"), Keys.F1)
                    TypeIn(f, "TextBox3", "7")
                    TypeIn(f, "TextBox4", "دسته هفتم")
                    TypeIn(f, "TextBox5", "100201")
                    TypeIn(f, "TextBox6", "3")
                    Press(f, "ButtonSabt")
                End Sub,
                Sub(p) Picking(p, "111002001"))
            Dim book = Query("select sh_sh,sh_pa,tadad,code_t from dasta_chek where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(book.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"100201", "100203", "3", "1"}, book.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal({"100201", "100202", "100203"}, Query("select sh_chek from moror_dasta_chek where salmali=@y and code_d=7 and vazeat='0' and code_dy='0' order by r", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
            Dim listed As String() = Nothing
            seen = ClickThrough(w.Item("ButtonItem47"),
                Sub(f)
                    Key(Ctl(Of Control)(f, "TextBox1"), Keys.F1)
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.F1)
                    listed = Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) r(2)).ToArray()
                End Sub,
                Sub(p) Picking(p, "111002001"),
                Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code_dasta") = "7"))
            Assert.True(listed IsNot Nothing AndAlso listed.SequenceEqual({"100201", "100202", "100203"}), String.Join(",", If(listed, {})) & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' "تعریف بانکها": a bank is added, and an account of it, picked with F1, is the one the levy
    ' bills name (shobe.En, as Bravara reads it).
    <Fact>
    Public Sub BankAccountIsDefinedForTheBills()
        Using w = AccountingWindow.Open()
            Exec("delete from bank where code_dy='0'; delete from shobe where code_dy='0'")
            Dim seen = ClickThrough(w.Item("تعریفبانکهاToolStripMenuItem"),
                Sub(f)
                    TypeIn(f, "te1", "بانک کشاورزی")
                    Press(f, "ButtonX1")
                    Key(Ctl(Of Control)(f, "te2"), Keys.F1)
                    TypeIn(f, "te3", "0101234567")
                    Ctl(Of CheckBox)(f, "ch1").Checked = True
                    Press(f, "ButtonX2")
                End Sub,
                Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) r.Cells(1).Value.ToString().Trim() = "بانک کشاورزی"))
            Dim bill = Query("SELECT bank.name_b, shobe.fax FROM bank INNER JOIN shobe ON bank.code_b = shobe.code_b AND bank.code_a = shobe.code_a AND bank.code_sh = shobe.code_sha AND bank.code_ba = shobe.code_b1 AND bank.code_da = shobe.code_da AND bank.code_dy = shobe.code_dy WHERE shobe.code_dy='0' and shobe.En = 1")
            Assert.True(bill.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"بانک کشاورزی", "0101234567"}, bill.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        End Using
    End Sub

    ' The chart of accounts' "مشخصات بانک" of a new bank account under the bank ledger: the account
    ' number, holder, IBAN, kind and slip format typed there are saved with the account.
    <Fact>
    Public Sub BankAccountDetailsAreSavedWithTheAccount()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Account(y, "بانک ها", 1, 11, 2)
            Exec("delete from tafsili_hasab where salmali=@y and code_g=1 and code_k=11 and code_m=2 and code_t=5 and code_dy='0'; delete from moshakhasat_bank where salmali=@y and code_dy='0'", args:={"@y", y})
            Dim open = Sub(f As Form, grid As String, code As Integer)
                           Dim g = Ctl(Of DataGridView)(f, grid)
                           Dim row = g.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Val(r.Cells(0).Value & "") = code)
                           If row Is Nothing Then Throw New Exception(grid & ": " & String.Join(",", g.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells(0).Value & "")))
                           g.CurrentCell = row.Cells(0)
                           Raise(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row.Index))
                       End Sub
            Dim seen = ClickThrough(w.Item("تعریفسرفصلهایحسابداریToolStripMenuItem"),
                Sub(f)
                    open(f, "DataGridView1", 1)
                    open(f, "DataGridView2", 11)
                    open(f, "DataGridView3", 2)
                    TypeIn(f, "TextBoxX1", "5")
                    TypeIn(f, "TextBoxX2", "بانک سپه")
                    Press(f, "ButtonX2")
                    Press(f, "SaveToolStripButton")
                End Sub,
                Sub(b)
                    TypeIn(b, "t7", "4455667788")
                    TypeIn(b, "t8", "دهیاری آزمون")
                    TypeIn(b, "TShSheba", "IR120000000004455667788")
                    Ctl(Of ComboBox)(b, "c1").SelectedIndex = 1
                    Ctl(Of ComboBox)(b, "c2").SelectedIndex = 2
                    Press(b, "ButtonOk")
                End Sub)
            Dim bank = Query("select shomare_hesab,name_hesab,ShSheba,noe_hasab,format_chap_chek from moshakhasat_bank where salmali=@y and code_g=1 and code_k=11 and code_m=2 and code_t=5", args:={"@y", y})
            Assert.True(bank.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"4455667788", "دهیاری آزمون", "IR120000000004455667788", "1", "2"}, bank.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        End Using
    End Sub

    ' "تعریف شرح های ثابت": a narration typed is kept under the next number.
    <Fact>
    Public Sub StandardNarrationIsKept()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sharh where salmali=@y and code_dy='0'", args:={"@y", y})
            Dim seen = ClickThrough(w.Item("تعریفشرحهایثابتToolStripMenuItem"),
                Sub(f)
                    TypeIn(f, "TextBox2", "بابت خرید لوازم اداری")
                    Press(f, "ButtonSabt")
                End Sub)
            Dim row = Query("select code_sh,sharh from sharh where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(row.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"1", "بابت خرید لوازم اداری"}, row.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        End Using
    End Sub

    ' The user-activity report's F1 (Form_karbar) picks the signed-in user into its user boxes.
    <Fact>
    Public Sub UserIsPickedForTheActivityReport()
        Using w = AccountingWindow.Open()
            Dim picked As String = ""
            ClickThrough(w.Item("ButtonItem39"),
                Sub(f)
                    Key(Ctl(Of Control)(f, "TextBox1"), Keys.F1)
                    picked = Ctl(Of Control)(f, "TextBox1").Text & ":" & Ctl(Of Control)(f, "TextBox2").Text
                End Sub,
                Sub(k) Choose(Ctl(Of DataGridView)(k, "DataGridView1"), Function(r) Bound(r, "code") = "1"))
            Assert.Equal("1:test", picked)
        End Using
    End Sub

    ' "کنترل اسناد" lists the year's vouchers; ticking a voucher's review and approval marks keeps them.
    <Fact>
    Public Sub VoucherIsMarkedReviewedAndApproved()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,barasi,tayid,code_a,code_sh,code_b,code_da,code_dy) values (@y,12,@d,N'سند آزمون',1,0,0,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
            Dim listed As String = ""
            ClickThrough(w.Item("ButtonItem3"),
                Sub(f)
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    listed = String.Join("|", Rows(g)(0).Take(4))
                    For Each c In {4, 5}
                        g.CurrentCell = g.Rows(0).Cells(c)
                        g.BeginEdit(False)
                        CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                        g.NotifyCurrentCellDirty(True)
                        g.EndEdit()
                    Next
                End Sub)
            Assert.Equal("12|" & set_data.date_roze & "|سند آزمون|موقت", listed)
            Assert.Equal({"1", "1"}, Query("select barasi,tayid from sanad1 where salmali=@y and code_s=12 and code_dy='0'", args:={"@y", y}).Rows(0).ItemArray.Select(Function(v) v.ToString()).ToArray())
        End Using
    End Sub

    ' "درج سند خالی": two blank vouchers after voucher 1 move vouchers 2 and 3, with their lines and
    ' the taxpayer terminal's record of voucher 3, to 4 and 5; the activity report lists the insertion
    ' after voucher 1.
    <Fact>
    Public Sub BlankVouchersAreInsertedAfterAVoucher()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'; delete from daramadIRSabt where salmali=@y and code_dy='0'; insert into daramadIRSabt (salmali,code_s,code_dy) values (@y,3,'0')", args:={"@y", y})
            For Each s In {1, 2, 3}
                Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@d,N'سند',1,'0','0','0','0','0')", args:={"@y", y, "@s", s, "@d", set_data.date_roze})
                Exec("insert into sanad2 (salmali,code_s,r,code_g,code_k,code_m,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,1,1,1,1,@s,0,'0','0','0','0','0')", args:={"@y", y, "@s", s})
            Next
            Dim listed As Integer = 0
            Dim seen = ClickThrough(w.Item("ButtonItem15"),
                Sub(f)
                    listed = Ctl(Of DataGridView)(f, "DataGridView1").Rows.Count
                    TypeIn(f, "TextBox1", "1")
                    TypeIn(f, "TextBox2", "2")
                    Press(f, "ButtonX1")
                End Sub)
            Assert.Equal(3, listed)
            Dim numbers = Function(t As String) Query("select code_s from " & t & " where salmali=@y and code_dy='0' order by code_s", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray()
            Assert.True(numbers("sanad1").SequenceEqual({1, 4, 5}), String.Join(" / ", seen))
            Assert.Equal({1, 4, 5}, numbers("sanad2"))
            Assert.Equal({5}, numbers("daramadIRSabt"))
            Assert.Equal(3D, CDec(Query("select mab_bad from sanad2 where salmali=@y and code_s=5 and code_dy='0'", args:={"@y", y}).Rows(0)(0)))
            Assert.True(Activity(w).Contains("درج سند:1"), String.Join(" / ", seen))
        End Using
    End Sub

    ' "شماره گذاری مجدد" with a start number and no shift closes the gaps from that number on:
    ' vouchers 1, 5 and 9 become 1, 2 and 3, their lines with them; the activity report lists it.
    <Fact>
    Public Sub VouchersAreRenumberedWithoutGaps()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            For Each s In {1, 5, 9}
                Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@d,N'سند',1,'0','0','0','0','0')", args:={"@y", y, "@s", s, "@d", set_data.date_roze})
                Exec("insert into sanad2 (salmali,code_s,r,code_g,code_k,code_m,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,1,1,1,1,@s,0,'0','0','0','0','0')", args:={"@y", y, "@s", s})
            Next
            Dim listed As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem16"),
                Sub(f)
                    TypeIn(f, "TextBox1", "5")
                    Press(f, "ButtonX1")
                    listed = String.Join(";", Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) r(0)))
                End Sub)
            Dim lines = Query("select code_s,mab_bad from sanad2 where salmali=@y and code_dy='0' order by code_s", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) r(0) & ":" & CDec(r(1)).ToString("0"))
            Assert.True(listed = "1;2;3", listed & " / " & String.Join(" / ", seen))
            Assert.Equal({"1:1", "2:5", "3:9"}, lines.ToArray())
            Assert.Contains("شماره گذاری مجدد:5", Activity(w))
        End Using
    End Sub

    ' The rows of "گزارش عملکرد کاربران" (every user and action of the year), each as action:number.
    Private Shared Function Activity(w As AccountingWindow.Opened) As String()
        Dim rows As DataTable = Nothing
        Dim seen = ClickThrough(w.Item("ButtonItem39"),
            Sub(f) Press(f, "PrintToolStripButton"),
            Sub(g) rows = CType(CType(Member(g, "CrystalReportViewer1"), Control).Controls.OfType(Of TabControl)().Single().TabPages(0).Controls.OfType(Of DataGridView)().Single().DataSource, DataTable))
        Assert.True(rows IsNot Nothing, String.Join(" / ", seen))
        Return rows.Rows.Cast(Of DataRow).Select(Function(r) r("amal").ToString().Trim() & ":" & r("sh_m_as").ToString().Trim()).ToArray()
    End Function

    ' The chart's "آدرس" of a ledger account: its holder's name, national number and address are
    ' kept for that account (AddressAll), and show again when it is opened.
    <Fact>
    Public Sub AccountAddressIsKept()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Account(y, "بدهکاران", 1, 1, 3)
            Exec("delete from AddressAll where salmali=@y and code_dy='0'", args:={"@y", y})
            Dim open = Sub(f As Form, grid As String, code As Integer)
                           Dim g = Ctl(Of DataGridView)(f, grid)
                           Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(0).Value & "") = code)
                           g.CurrentCell = row.Cells(0)
                           Raise(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row.Index))
                       End Sub
            Dim shown As String = ""
            Dim seen = ClickThrough(w.Item("تعریفسرفصلهایحسابداریToolStripMenuItem"),
                Sub(f)
                    open(f, "DataGridView1", 1)
                    open(f, "DataGridView2", 1)
                    TypeIn(f, "TextBoxX1", "3")
                    Press(f, "Address")
                    Press(f, "Address")
                End Sub,
                Sub(a)
                    TypeIn(a, "te1", "رضایی")
                    TypeIn(a, "te2", "علی")
                    TypeIn(a, "te5", "0012345678")
                    TypeIn(a, "te7", "خیابان اصلی پلاک ۲")
                    Press(a, "ButtonSabt")
                End Sub,
                Sub(a) shown = Ctl(Of Control)(a, "te1").Text & " " & Ctl(Of Control)(a, "te5").Text)
            Dim kept = Query("select name,nam,ShMeli,Address from AddressAll where salmali=@y and g=1 and k=1 and m=3 and code_dy='0'", args:={"@y", y})
            Assert.True(kept.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"رضایی", "علی", "0012345678", "خیابان اصلی پلاک ۲"}, kept.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal("رضایی 0012345678", shown)
        End Using
    End Sub
End Class
