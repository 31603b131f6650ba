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

    ' A request number typed digit by digit (1, then 12) leaves this user holding request 12 only
    ' while the form is open, so request 1 stays open to other users.
    <Fact>
    Public Sub FundRequestNumberTypedHoldsOnlyItsOwnLock()
        Using w = AccountingWindow.Open()
            Exec("delete from FrmFlag where FrmName='Form_Kh_Darkhast1'", sys:=True)
            Dim held As DataTable = Nothing
            Dim seen = ClickThrough(w.Item("درخواستوجهToolStripMenuItem"),
                Sub(f)
                    TypeIn(f, "t1", "1")
                    TypeIn(f, "t1", "12")
                    held = Query("select code from FrmFlag where FrmName='Form_Kh_Darkhast1' and CodeKarbar=@u", sys:=True, args:={"@u", Val(set_data.code)})
                End Sub)
            Assert.True(held IsNot Nothing, String.Join(" / ", seen))
            Assert.Equal({"12"}, held.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
        End Using
    End Sub

    ' A cash payment (پرداخت): cash ticked and its amount typed make the header; the payer (a bank
    ' account, the picker's bank list) and the recipient are picked with F1 in t5 and t9, which opens
    ' the recipient's related-party box t11. Save asks for that party, which F1 in t11 picks; Save then
    ' books it in a new voucher, debit recipient (with its party) and credit payer.
    <Fact>
    Public Sub CashPaymentIsSavedWithItsRecipientInItsVoucher()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from pardakht1 where salmali=@y and code_dy='0'; delete from pardakht2 where salmali=@y and code_dy='0'", args:={"@y", y})
                ' The year's settings row, which the fiscal-year window makes with the year.
                If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Account(y, "لوازم اداری", 8, 3, 9)
                Dim shown As String = ""
                ' The recipient's related party, as the chart keeps it.
                Exec("delete from zirgroh_vabaste where salmali=@y and code_groh=4 and code_dy='0'; delete from ertabat_zirgroh_vabaste where salmali=@y and code_groh=4 and code_dy='0'; insert into zirgroh_vabaste (salmali,code_groh,code_m,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,4,2,N'رضایی',0,'0','0','0','0','0'); insert into ertabat_zirgroh_vabaste (salmali,code_groh,code_zirgroh,code_g,code_k,code_m,code_t,code_t2,ertabat,code_h,code_v,code_a,code_sh,code_b,code_da,code_dy) values (@y,4,2,8,3,9,0,0,1,'803009','42','0','0','0','0','0')", args:={"@y", y})
                Dim seen = ClickThrough(w.Item("انتخابشرکتToolStripMenuItem"),
                    Sub(f)
                        Try
                            TypeIn(f, "t15", "خرید لوازم")
                            Ctl(Of CheckBox)(f, "ch1").Checked = True
                            TypeIn(f, "t13", "300000")
                            Raise(Ctl(Of Control)(f, "t13"), "OnKeyUp", New KeyEventArgs(Keys.D0))
                            Raise(Ctl(Of Control)(f, "t5"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                            Raise(Ctl(Of Control)(f, "t9"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                            Press(f, "SaveToolStripButton")
                            Assert.True(Ctl(Of Control)(f, "t11").Enabled, "the recipient's party box is closed")
                            Raise(Ctl(Of Control)(f, "t11"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                            Assert.Equal("رضایی", Ctl(Of Control)(f, "t12").Text)
                            Press(f, "SaveToolStripButton")
                            ' Opened again by its number, it shows both accounts' codes and names.
                            Dim saved = Query("select code_d from pardakht1 where salmali=@y and code_dy='0'", args:={"@y", y})
                            If saved.Rows.Count = 1 Then
                                TypeIn(f, "t1", "")
                                TypeIn(f, "t1", saved.Rows(0)(0).ToString())
                                shown = String.Join(":", {"t5", "t6", "t9", "t10"}.Select(Function(n) Trim(Ctl(Of Control)(f, n).Text)))
                            End If
                        Finally
                            ' An unsaved payment refuses to close: it is deleted (F5) as a person leaves it.
                            If Trim(Ctl(Of Control)(f, "t4").Text) = "" Then Press(f, "ToolStripButton1")
                        End Try
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(p) Picking(p, "803009"),
                    Sub(v) Choose(Ctl(Of DataGridView)(v, "DataGridView1"), Function(r) Bound(r, "code_zirgroh") = "2"),
                    Sub(v) Press(v, "NewToolStripButton"))
                Assert.Contains("لطفا وابسته ریافت کننده را انتخاب نمایید", seen)
                Dim head = Query("select mablag_nagd,code_g_daryaftkonande,code_k_daryaftkonande,code_m_daryaftkonande,code_t_daryaftkonande,code_g_daramad,code_k_daramad,code_m_daramad,sharh,sanad from pardakht1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"300000", "1", "11", "2", "1", "8", "3", "9", "خرید لوازم"}, head.Rows(0).ItemArray.Take(9).Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), v.ToString().Trim())).ToArray())
                Dim lines = Query("select mab_bad, mab_bas, code_g, code_k, code_m, code_t, code_goroh, code_zirgoroh from sanad2 where salmali=@y and code_s=@s and code_dy='0' order by r", args:={"@y", y, "@s", Val(head.Rows(0)("sanad").ToString())})
                Assert.Equal({"8-3-9-0-4-2:300000:0", "1-11-2-1-0-0:0:300000"}, lines.Rows.Cast(Of DataRow).Select(Function(r) String.Join("-", r.ItemArray.Skip(2).Select(Function(c) Val(c.ToString()))) & ":" & CDec(r(0)).ToString("0") & ":" & CDec(r(1)).ToString("0")).ToArray())
                Assert.Equal("111002001:بانک ملی:803009:لوازم اداری", shown)
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' A payment number typed digit by digit (7, then 70) with no payment under it is held by no one
    ' once the window is left: no FrmFlag row keeps 7 shown to another user as open.
    <Fact>
    Public Sub PaymentNumberWithoutAPaymentIsNotLeftHeld()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Exec("delete from pardakht1 where salmali=@y and code_dy='0'", args:={"@y", set_data.id_salmali})
                Dim seen = ClickThrough(w.Item("انتخابشرکتToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "t1", "7")
                        TypeIn(f, "t1", "70")
                    End Sub)
                Assert.True(Query("select * from FrmFlag where FrmName='Form_Kh_Pardakht1' and code=7", sys:=True).Rows.Count = 0, String.Join(" / ", seen))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Payments by cheque: a cash payment is saved; after New the next one, partly by cheque (the grid's
    ' new row, its amount, number and date typed), is saved too, its cheque left on the payable (debit
    ' recipient, credit "اسناد پرداختنی"). The payment cheques' operations window (پاس), loaded, lists the
    ' cheque with its payer and recipient; ticked and saved as cashed, its voucher debits the payable
    ' and credits the paying bank: the payable is cleared and the bank pays all that the recipient got.
    <Fact>
    Public Sub IssuedChequeIsListedForCashingAndItsPassClearsThePayable()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from pardakht1 where salmali=@y and code_dy='0'; delete from pardakht2 where salmali=@y and code_dy='0'; delete from PardakhtAmaliyat1 where salmali=@y and code_dy='0'; delete from PardakhtAmaliyat2 where salmali=@y and code_dy='0'; delete from ertabat_zirgroh_vabaste where salmali=@y and code_g=8 and code_k=3 and code_m=9 and code_dy='0'", args:={"@y", y})
                If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Account(y, "لوازم اداری", 8, 3, 9)
                ' The payment cheques' default accounts (the defaults window's rows 33, 35 and 36).
                Exec("delete from pish_farz where salmali=@y and r in (33,35,36) and code_dy='0'", args:={"@y", y})
                For Each d In {({"33", "اسناد پرداختنی", "2", "12", "1"}), ({"35", "اسناد پرداختنی انتظامی", "9", "17", "1"}), ({"36", "طرف اسناد پرداختنی", "9", "18", "1"})}
                    Account(y, d(1), CInt(d(2)), CInt(d(3)), CInt(d(4)))
                    Exec("insert into pish_farz (salmali,r,name_h,code_h,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy) values (@y,@r,@n,@h,@g,@k,@m,0,0,'0','0','0','0','0')",
                         args:={"@y", y, "@r", CInt(d(0)), "@n", d(1), "@h", d(2) & d(3) & "00" & d(4), "@g", CInt(d(2)), "@k", CInt(d(3)), "@m", CInt(d(4))})
                Next
                Dim seen = ClickThrough(w.Item("انتخابشرکتToolStripMenuItem"),
                    Sub(f)
                        Dim cash = Sub(amount As String)
                                       TypeIn(f, "t15", "خرید لوازم")
                                       Ctl(Of CheckBox)(f, "ch1").Checked = True
                                       TypeIn(f, "t13", amount)
                                       Raise(Ctl(Of Control)(f, "t13"), "OnKeyUp", New KeyEventArgs(Keys.D0))
                                       Raise(Ctl(Of Control)(f, "t5"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                                       Raise(Ctl(Of Control)(f, "t9"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                                   End Sub
                        Try
                            cash("50000")
                            Press(f, "SaveToolStripButton")
                            Press(f, "NewToolStripButton")
                            cash("100000")
                            Press(f, "ToolStripMenuItem5")
                            Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                            For Each cell In {({3, "200000"}), ({4, "777"}), ({5, ThisShamsiYear & "/12/01"})}
                                g.CurrentCell = g.Rows(0).Cells(CInt(cell(0)))
                                Typing(g, CStr(cell(1)))
                            Next
                            Press(f, "SaveToolStripButton")
                        Finally
                            If Trim(Ctl(Of Control)(f, "t4").Text) = "" Then Press(f, "ToolStripButton1")
                        End Try
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(p) Picking(p, "803009"),
                    Sub(v) Press(v, "NewToolStripButton"),
                    Sub(p) Picking(p, "111002001"),
                    Sub(p) Picking(p, "803009"),
                    Sub(v) Press(v, "NewToolStripButton"))
                Dim paid = Query("select sanad from pardakht1 where salmali=@y and code_dy='0' order by code_d", args:={"@y", y})
                Assert.True(paid.Rows.Count = 2 AndAlso Val(paid.Rows(1)(0) & "") > 0, String.Join(" / ", seen))
                Assert.Equal({"8-3-9:100000:0", "1-11-2:0:100000", "8-3-9:200000:0", "2-12-1:0:200000"}, VoucherLines(y, CInt(Val(paid.Rows(1)(0) & "")), "پرداخت"))
                Dim listed As List(Of String()) = Nothing
                seen.AddRange(ClickThrough(w.Item("تعریفشرکتToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r1").Checked = True
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        listed = Rows(g)
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "777").Cells(6)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(v) Press(v, "NewToolStripButton")))
                Assert.True(listed IsNot Nothing AndAlso listed.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"200000", "777", ThisShamsiYear & "/12/01", "111002001", "803009", "بانک ملی", "لوازم اداری"},
                             {1, 2, 3, 7, 8, 15, 16}.Select(Function(i) listed(0)(i)).ToArray())
                Dim vouchers = paid.Rows.Cast(Of DataRow).Select(Function(r) Val(r(0) & "")).Concat(Query("select code_s from PardakhtAmaliyat1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) Val(r(0) & ""))).ToArray()
                Assert.True(vouchers.Length = 3 AndAlso vouchers(2) > 0, String.Join(" / ", seen))
                Dim balances = Query("select code_g, code_k, code_m, sum(mab_bad), sum(mab_bas) from sanad2 where salmali=@y and code_dy='0' and code_s in (@a,@b,@c) group by code_g, code_k, code_m order by code_g, code_k, code_m", args:={"@y", y, "@a", vouchers(0), "@b", vouchers(1), "@c", vouchers(2)})
                Assert.Equal({"1-11-2:-350000", "2-12-1:0", "8-3-9:350000"}, balances.Rows.Cast(Of DataRow).Select(Function(r) Val(r(0) & "") & "-" & Val(r(1) & "") & "-" & Val(r(2) & "") & ":" & (CDec(r(3)) - CDec(r(4))).ToString("0")).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' With the samat setting that copies cheque rows (copyradifchek) on, Enter in the payee column of a
    ' typed cheque row adds the next row as its copy: the amount and the payee as that row has them.
    <Fact>
    Public Sub ChequeRowIsCopiedWhenTheSettingIsOn()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from pardakht1 where salmali=@y and code_dy='0'; delete from pardakht2 where salmali=@y and code_dy='0'", args:={"@y", y})
                If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
                Exec("update samat set copyradifchek=1 where code_dy='0'")
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Account(y, "لوازم اداری", 8, 3, 9)
                Dim rows As DataTable = Nothing
                Dim seen = ClickThrough(w.Item("انتخابشرکتToolStripMenuItem"),
                    Sub(f)
                        Try
                            TypeIn(f, "t15", "خرید لوازم")
                            Ctl(Of CheckBox)(f, "ch1").Checked = True
                            TypeIn(f, "t13", "100000")
                            Raise(Ctl(Of Control)(f, "t13"), "OnKeyUp", New KeyEventArgs(Keys.D0))
                            Raise(Ctl(Of Control)(f, "t5"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                            Raise(Ctl(Of Control)(f, "t9"), "OnKeyUp", New KeyEventArgs(Keys.F1))
                            Press(f, "ToolStripMenuItem5")
                            Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                            For Each cell In {({3, "200000"}), ({4, "777"}), ({5, ThisShamsiYear & "/12/01"}), ({10, "رضایی"})}
                                g.CurrentCell = g.Rows(0).Cells(CInt(cell(0)))
                                Typing(g, CStr(cell(1)))
                            Next
                            g.CurrentCell = g.Rows(0).Cells(10)
                            g.CurrentCell.Selected = True
                            Key(g, Keys.Enter)
                            rows = Query("select r, mablag_chek, saheb_chek from pardakht2 where salmali=@y and code_dy='0' order by r", args:={"@y", y})
                        Finally
                            If Trim(Ctl(Of Control)(f, "t4").Text) = "" Then Press(f, "ToolStripButton1")
                        End Try
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(p) Picking(p, "803009"))
                Assert.True(rows IsNot Nothing, String.Join(" / ", seen))
                Assert.Equal({"1:200000:رضایی", "2:200000:رضایی"}, rows.Rows.Cast(Of DataRow).Select(Function(r) Val(r(0) & "") & ":" & Val(r(1) & "") & ":" & Trim(r(2) & "")).ToArray())
            End Using
        Finally
            Exec("update samat set copyradifchek=0 where code_dy='0'")
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' A cheque received with a receipt (ReceivedCheque) is deposited through "نقد و واگذاری": deposit
    ' chosen, the bank picked with F1, the cheques loaded and this one ticked; Save books the deposit:
    ' debit the cheques at the banks and credit their contra account (the defaults), and the
    ' receipt's cheques-at-the-cashbox pair reversed, with the cheque's related party on its side. The cheque is then at that bank.
    <Fact>
    Public Sub ReceivedChequeIsDepositedAtTheBank()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Dim seen = ReceivedCheque(w, y)
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "t6", "واگذاری به بانک ملی")
                        Ctl(Of RadioButton)(f, "r2").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(8)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim cheque = Query("select vaziat, code_g_bank, code_k_bank, code_m_bank, code_t_bank from daryaft2 where salmali=@y and code_dy='0' and sh_chek='123456'", args:={"@y", y})
                Assert.True(cheque.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal("nazdebank:1:11:2:1", String.Join(":", cheque.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim())))
                Dim deposit = Query("select code_s from nagde_vagozari_daryafty1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(deposit.Rows.Count = 1 AndAlso Val(deposit.Rows(0)("code_s").ToString()) > 0, String.Join(" / ", seen))
                Assert.Equal({"9-15-2:400000:0/3-1", "9-16-2:0:400000", "9-16-1:400000:0", "9-15-1:0:400000/3-1"}, VoucherLines(y, CInt(deposit.Rows(0)("code_s")), "نقد چک"))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' A received cheque due in three days, the settings window's due-cheques reminder days set to 10
    ' ("اعلام سررسید چکها"), is deposited at bank 111002001 through "نقد و واگذاری" and the deposit's
    ' slip printed ("چاپ مستقیم"): the slip holds the cheque with its due date, and the due-cheques
    ' reminder ("گزارش سررسید چکها") lists it.
    <Fact>
    Public Sub ChequeDueWithinTheDaysIsRemindedAndPrintedOnItsDepositSlip()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim pc As New Globalization.PersianCalendar, day As Date = Date.Now.AddDays(3)
                Dim due As String = pc.GetYear(day) & "/" & pc.GetMonth(day).ToString("00") & "/" & pc.GetDayOfMonth(day).ToString("00")
                Dim seen = ReceivedCheque(w, y, due)
                seen.AddRange(ClickThrough(w.Item("تعToolStripMenuItem"),
                    Sub(t)
                        CallByName(Ctl(Of Control)(t, "TabControl1"), "SelectedTab", CallType.Let, Member(t, "TabItem5"))
                        TypeIn(t, "TextBox9", "10")
                    End Sub))
                Dim folder As String = Path.Combine(Environment.CurrentDirectory, "print")
                Dim slips = Function() If(Directory.Exists(folder), Directory.GetFiles(folder, "nagde_chek-*.html"), New String() {})
                Dim before = slips()
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r2").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(8)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                        Press(f, "PrintToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim printed = slips().Except(before).ToArray()
                Assert.True(printed.Length = 1, String.Join(" / ", seen))
                Dim html As String = File.ReadAllText(printed(0))
                File.Delete(printed(0))
                Dim cells = Function(row As String, tag As String) Text.RegularExpressions.Regex.Matches(row, "<" & tag & ">(.*?)</" & tag & ">").Cast(Of Text.RegularExpressions.Match).Select(Function(m) Net.WebUtility.HtmlDecode(m.Groups(1).Value).Trim()).ToList()
                Dim heads = cells(html, "th")
                Dim lines = Text.RegularExpressions.Regex.Matches(html, "<tr><td>.*?</tr>").Cast(Of Text.RegularExpressions.Match).Select(Function(m) cells(m.Value, "td")).ToList()
                Assert.Equal({"123456|" & due & "|400000"}, lines.Select(Function(l) l(heads.IndexOf("sh_chek")) & "|" & l(heads.IndexOf("date_chek")) & "|" & Val(l(heads.IndexOf("mablag_chek")))).ToArray())
                Dim reminded As List(Of String()) = Nothing
                seen.AddRange(ClickThrough(w.Item("ButtonItem28"), Sub(f) reminded = Rows(Ctl(Of DataGridView)(f, "DataGridView1"))))
                Assert.True(reminded IsNot Nothing, String.Join(" / ", seen))
                Assert.Equal({due & "|123456|400000"}, reminded.Select(Function(r) r(2) & "|" & r(3) & "|" & Val(r(4).Replace(",", ""))).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Cashing (نقد) takes the cheques due by today: the one ticked leaves the cashbox and is cashed; the
    ' voucher debits the bank, credits its income and reverses its cashbox pair with its related party.
    <Fact>
    Public Sub DueChequeIsCashed()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01")
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r1").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(8)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(v) Press(v, "NewToolStripButton")))
                Assert.Equal("nageshode", Query("select vaziat from daryaft2 where salmali=@y and code_dy='0' and sh_chek='123456'", args:={"@y", y}).Rows(0)(0).ToString())
                Dim code_s = Query("select code_s from nagde_vagozari_daryafty1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(code_s.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"1-11-2:400000:0", modPublic.CodeGDaramad & "-1-2:0:400000", "9-16-1:400000:0", "9-15-1:0:400000/3-1"}, VoucherLines(y, CInt(code_s.Rows(0)(0)), "نقد چک"))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Cashing (نقد) with "انتخاب نشده" (the cheques not yet ticked) lists a due cheque at the cashbox
    ' once, as cashing books it, not a second time as a deposit would.
    <Fact>
    Public Sub ChequesNotTickedForCashingListADueChequeOnce()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01")
                Dim listed As Integer = -1
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r1").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Ctl(Of ComboBox)(f, "c1").SelectedIndex = 2
                        Press(f, "ButtonX1")
                        listed = Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Count(Function(r) Trim(r.Cells(2).Value & "") = "123456")
                    End Sub,
                    Sub(p) Picking(p, "111002001")))
                Assert.True(listed = 1, listed & ": " & String.Join(" / ", seen))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' An opening cheque at the cashbox (اول دوره اسناد دریافتنی نزد صندوق) takes the account picked
    ' with F1 in its income column, and the row is saved with it as its income split.
    <Fact>
    Public Sub OpeningChequeAtTheCashboxTakesTheAccountPickedForItsIncome()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from daryaft2 where salmali=@y and code_dy='0'; delete from daryaft_daramad where salmali=@y and code_dy='0'; delete from nagde_vagozari_bank where salmali=@y and code_dy='0'", args:={"@y", y})
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Dim seen = ClickThrough(w.Item("اولدورهاسناددریافتنینزدصندوقToolStripMenuItem"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows(0).Cells(8)
                        Key(g, Keys.F1)
                    End Sub,
                    Sub(p) Picking(p, "111002001"))
                Dim split = Query("select code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad from daryaft_daramad where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(split.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"1", "11", "2", "1"}, split.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Returning (عودت) a cheque at the cashbox to its payer: with "عودت سند" (r1) ticked, the cheque
    ' ticked in the returnable cheques is returned and Save reverses its cashbox pair.
    <Fact>
    Public Sub ChequeAtTheCashboxIsReturned()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from odat_chek_dayafti1 where salmali=@y and code_dy='0'; delete from odat_chek_dayafti2 where salmali=@y and code_dy='0'", args:={"@y", y})
                Dim seen = ReceivedCheque(w, y)
                seen.AddRange(ClickThrough(w.Item("عودتاسناددریافتیToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "t4", "عودت به پرداخت کننده")
                        Ctl(Of RadioButton)(f, "r1").Checked = True
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(3).Value & "") = "123456").Cells(7)
                        g.BeginEdit(False)
                        CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                        g.NotifyCurrentCellDirty(True)
                        g.EndEdit()
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(v) Press(v, "NewToolStripButton")))
                Assert.Equal("odati", Query("select vaziat from daryaft2 where salmali=@y and code_dy='0' and sh_chek='123456'", args:={"@y", y}).Rows(0)(0).ToString())
                Dim code_s = Query("select code_s from odat_chek_dayafti1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(code_s.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"9-16-1:400000:0", "9-15-1:0:400000/3-1"}, VoucherLines(y, CInt(Val(code_s.Rows(0)(0).ToString())), "عودت چک"))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' "اسناد سررسید نشده" lists a received cheque at the cashbox that falls due after the document's
    ' date; ticked, it makes the document (daryaft1kh Noe 0) and links the cheque. Its receipt's voucher
    ' booked it (debit the cheques at the cashbox with its related party, credit their contra account)
    ' with the cash (debit the bank, credit the income with the party picked in t11), so Save books it
    ' no second time and, with no line to write, writes no voucher, as with no cheque ticked.
    <Fact>
    Public Sub ChequeNotYetDueIsBookedAtTheCashbox()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from daryaft1kh where salmali=@y and code_dy='0'", args:={"@y", y})
                Dim seen = ReceivedCheque(w, y)
                Dim vouchers = Function() Query("select count(*) from sanad1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows(0)(0).ToString()
                Dim before = vouchers()
                seen.AddRange(ClickThrough(w.Item("ToolStripMenuItem4"),
                    Sub(f)
                        TypeIn(f, "t3", "چکهای اجاره")
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(4).Value & "") = "123456").Cells(0)
                        g.BeginEdit(False)
                        CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                        g.NotifyCurrentCellDirty(True)
                        g.EndEdit()
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim doc = Query("select h.sanad, d.IdKh from daryaft1kh h join daryaft2 d on d.IdKh=h.code_d and d.salmali=h.salmali where h.Noe=0 and h.salmali=@y and h.code_dy='0' and d.sh_chek='123456'", args:={"@y", y})
                Assert.True(doc.Rows.Count = 1 AndAlso Val(doc.Rows(0)("sanad").ToString()) = 0, String.Join(" / ", seen))
                Assert.Equal(before, vouchers())
                Dim receipt As Integer = CInt(Val(Query("select sanad from daryaft1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows(0)(0).ToString()))
                Dim gd As Integer = modPublic.CodeGDaramad
                Assert.Equal({"1-11-2:250000:0", gd & "-1-3:0:250000/5-1", "9-15-1:400000:0/3-1", "9-16-1:0:400000"}, VoucherLines(y, receipt, "دریافت"))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Two "اسناد سررسید نشده" registers in a row, the menu keeping its window: the first ticks 123456
    ' and makes document 1; opened again, the window starts the next document, so 123457 ticked there
    ' makes document 2, which holds it alone.
    <Fact>
    Public Sub SecondNotYetDueRegisterIsTheNextDocument()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from daryaft1kh where salmali=@y and code_dy='0'", args:={"@y", y})
                Dim seen = ReceivedCheque(w, y, parties:={1})
                For Each c In {({"چکهای اجاره", "123456"}), ({"چکهای عوارض", "123457"})}
                    seen.AddRange(ClickThrough(w.Item("ToolStripMenuItem4"),
                        Sub(f)
                            TypeIn(f, "t3", c(0))
                            Press(f, "ButtonX1")
                            Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                            g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(4).Value & "") = c(1)).Cells(0)
                            g.BeginEdit(False)
                            CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                            g.NotifyCurrentCellDirty(True)
                            g.EndEdit()
                            Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                            Press(f, "SaveToolStripButton")
                        End Sub,
                        Sub(v) Press(v, "NewToolStripButton")))
                Next
                Dim docs = Query("select h.code_d, h.sharh, d.sh_chek from daryaft1kh h join daryaft2 d on d.IdKh=h.code_d and d.salmali=h.salmali and d.code_dy=h.code_dy where h.Noe=0 and h.salmali=@y and h.code_dy='0' order by h.code_d, d.sh_chek", args:={"@y", y})
                Assert.Equal({"1:چکهای اجاره:123456", "2:چکهای عوارض:123457"}, docs.Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray.Select(Function(v) v.ToString().Trim()))).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Cashing a due cheque whose income share is booked: the document's bank (t4) is 111002001, but
    ' F1 in the ticked cheque's bank column opens its bank lines (Form_entakhab_hasab_bank), where F1
    ' picks 111002002; the cheque is then at that bank and the voucher debits it with the share.
    <Fact>
    Public Sub ChequeCashedAtTheBankPickedForItIsDebitedThere()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim gd As Integer = modPublic.CodeGDaramad
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Account(y, "بانک ملت", 1, 11, 2, 2)
                Account(y, "اجاره", gd, 1, 2)
                Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01")
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r1").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Dim row = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456")
                        g.CurrentCell = row.Cells(8)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        g.CurrentCell = row.Cells(6)
                        Key(g, Keys.F1)
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(b)
                        Dim lines = Ctl(Of DataGridView)(b, "DataGridView1")
                        lines.CurrentCell = lines.Rows(0).Cells(0)
                        Key(lines, Keys.F1)
                    End Sub,
                    Sub(p) Picking(p, "111002002"),
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim cheque = Query("select vaziat, code_t_bank from daryaft2 where salmali=@y and code_dy='0' and sh_chek='123456'", args:={"@y", y})
                Assert.True(cheque.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal("nageshode:2", String.Join(":", cheque.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim())))
                Dim code_s = Query("select code_s from nagde_vagozari_daryafty1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(code_s.Rows.Count = 1, String.Join(" / ", seen))
                Dim banks = Query("select code_t, mab_bad from sanad2 where salmali=@y and code_s=@s and code_g=1 and code_k=11 and code_dy='0'", args:={"@y", y, "@s", CInt(code_s.Rows(0)(0))})
                Assert.Equal({"2:400000"}, banks.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & ":" & CDec(r(1)).ToString("0")).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' The collection window (وصول و برگشتی) lists a cheque deposited at bank 111002001; its filter
    ' (F3's دیالوگ, Form_Kh_Vosol_Filter) on the bank picked with F1 keeps it for that bank and
    ' drops it for another (111002002).
    <Fact>
    Public Sub CollectionListIsFilteredByTheChequesBank()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from vosol_bargashti1 where salmali=@y and code_dy='0'; delete from vosol_bargashti2 where salmali=@y and code_dy='0'", args:={"@y", y})
                Account(y, "بانک ملی", 1, 11, 2, 1)
                Account(y, "بانک ملت", 1, 11, 2, 2)
                Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01")
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r2").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(8)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim listed As New List(Of Integer)
                seen.AddRange(ClickThrough(w.Item("وصولوبرگشتیاسناددریافتیToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r1").Checked = True
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Dim count = Function() g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Trim(r.Cells(2).Value & "") = "123456")
                        listed.Add(count())
                        Press(f, "ToolStripButton4")
                        listed.Add(count())
                        Press(f, "ToolStripButton4")
                        listed.Add(count())
                    End Sub,
                    AddressOf FilteringByBank, Sub(p) Picking(p, "111002002"),
                    AddressOf FilteringByBank, Sub(p) Picking(p, "111002001")))
                Assert.True(listed.Count = 3, String.Join(" / ", seen))
                Assert.Equal({1, 0, 1}, listed.ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' A cheque deposited at bank 111002001 is collected (وصول, r1), bounced (برگشت, r2) or returned to
    ' the cashbox (r3) in the collection window (DepositedAndTaken).
    ' Collected, its voucher debits the bank, credits its income and reverses its pair of cheques at
    ' the banks; bounced or returned, it books the pair of bounced cheques or of cheques at the cashbox
    ' (the defaults) and reverses the pair at the banks, each with the cheque's related party on its side.
    <Theory>
    <InlineData("r1", "vosokshode", "1-11-2:400000:0|{0}-1-2:0:400000|9-16-2:400000:0|9-15-2:0:400000/3-1")>
    <InlineData("r2", "bargashti", "9-15-3:400000:0/3-1|9-16-3:0:400000|9-16-2:400000:0|9-15-2:0:400000/3-1")>
    <InlineData("r3", "nazdesandogbargashti", "9-15-1:400000:0/3-1|9-16-1:0:400000|9-16-2:400000:0|9-15-2:0:400000/3-1")>
    Public Sub DepositedChequeIsCollectedBouncedOrReturned(operation As String, state As String, lines As String)
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim seen = DepositedAndTaken(w, y, operation)
                Assert.True(Query("select * from daryaft2 where salmali=@y and code_dy='0' and sh_chek='123456' and vaziat=@v", args:={"@y", y, "@v", state}).Rows.Count = 1, String.Join(" / ", seen))
                Dim code_s = Query("select code_s from vosol_bargashti1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(code_s.Rows.Count = 1 AndAlso Val(code_s.Rows(0)(0) & "") > 0, String.Join(" / ", seen))
                Assert.Equal(String.Format(lines, modPublic.CodeGDaramad).Split("|"c), VoucherLines(y, CInt(code_s.Rows(0)(0)), "وصول چک"))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Legal action (اقدام حقوقی) on a bounced cheque in a year the fiscal-year window made by copy: the
    ' next year made (copied from this one), this year deleted and made again under its code and dates
    ' (copied from the last year). In the returned-cheques window with "حقوقی کردن سند" (r2) ticked,
    ' the bounced cheque ticked is under legal action ('hogogi') and Save books it to the legal pair
    ' (the year's defaults 'اسناد حقوقی' and 'طرف اسناد حقوقی') and reverses its bounced pair.
    <Fact>
    Public Sub BouncedChequeIsTakenToLegalAction()
        set_narmafzar.system_daryaft = True
        Dim made As Integer = 0
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim year = Query("select shoro,payan from sal_mali where code=@y and code_dy='0'", args:={"@y", y}).Rows(0)
                Dim seen = ClickThrough(w.Item("ایجادسالمالیToolStripMenuItem"),
                    Sub(f)
                        Press(f, "NewToolStripButton")
                        made = CInt(Ctl(Of Control)(f, "TextBoxX1").Text)
                        TypeIn(f, "TextBoxX2", "سال بعد آزمون")
                        Press(f, "SaveToolStripButton")
                        TypeIn(f, "TextBoxX1", y.ToString())
                        Press(f, "ToolStripButton4")
                        TypeIn(f, "TextBoxX1", y.ToString())
                        TypeIn(f, "TextBoxX2", "سال از نو آزمون")
                        TypeIn(f, "TextBoxX3", Trim(year(0) & ""))
                        TypeIn(f, "TextBoxX4", Trim(year(1) & ""))
                        Press(f, "SaveToolStripButton")
                    End Sub)
                Assert.True(Query("select * from sal_mali where code=@y and name=N'سال از نو آزمون' and code_dy='0'", args:={"@y", y}).Rows.Count = 1, String.Join(" / ", seen))
                Exec("delete from odat_chek_dayafti1 where salmali=@y and code_dy='0'; delete from odat_chek_dayafti2 where salmali=@y and code_dy='0'", args:={"@y", y})
                seen.AddRange(DepositedAndTaken(w, y, "r2"))
                seen.AddRange(ClickThrough(w.Item("عودتاسناددریافتیToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "t4", "اقدام حقوقی")
                        Ctl(Of RadioButton)(f, "r2").Checked = True
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(3).Value & "") = "123456").Cells(7)
                        g.BeginEdit(False)
                        CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                        g.NotifyCurrentCellDirty(True)
                        g.EndEdit()
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(v) Press(v, "NewToolStripButton")))
                Assert.Equal("hogogi", Query("select vaziat from daryaft2 where salmali=@y and code_dy='0' and sh_chek='123456'", args:={"@y", y}).Rows(0)(0).ToString())
                Dim code_s = Query("select code_s from odat_chek_dayafti1 where salmali=@y and code_dy='0'", args:={"@y", y})
                Assert.True(code_s.Rows.Count = 1 AndAlso Val(code_s.Rows(0)(0) & "") > 0, String.Join(" / ", seen))
                Assert.Equal({"9-15-4:400000:0/3-1", "9-16-4:0:400000", "9-16-3:400000:0", "9-15-3:0:400000/3-1"}, VoucherLines(y, CInt(Val(code_s.Rows(0)(0).ToString())), "عودت چک"))
            End Using
        Finally
            set_narmafzar.system_daryaft = False
            Exec("delete from sal_mali where code=@c and code_dy='0'", args:={"@c", made})
        End Try
    End Sub

    ' A received cheque (ReceivedCheque) due this year, deposited at bank 111002001 through "نقد و واگذاری",
    ' then collected, bounced or returned (operation) in the collection window: loaded, ticked with Space, saved.
    Private Function DepositedAndTaken(w As Opened, y As Integer, operation As String) As List(Of String)
        Exec("delete from vosol_bargashti1 where salmali=@y and code_dy='0'; delete from vosol_bargashti2 where salmali=@y and code_dy='0'", args:={"@y", y})
        Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01")
        seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
            Sub(f)
                Ctl(Of RadioButton)(f, "r2").Checked = True
                Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                Press(f, "ButtonX1")
                Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(8)
                Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                Press(f, "SaveToolStripButton")
            End Sub,
            Sub(p) Picking(p, "111002001"),
            Sub(v) Press(v, "NewToolStripButton")))
        seen.AddRange(ClickThrough(w.Item("وصولوبرگشتیاسناددریافتیToolStripMenuItem"),
            Sub(f)
                Ctl(Of RadioButton)(f, operation).Checked = True
                Press(f, "ButtonX1")
                Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(6)
                Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                Press(f, "SaveToolStripButton")
            End Sub,
            Sub(v) Press(v, "NewToolStripButton")))
        Return seen
    End Function

    ' The collection filter: the bank picked with F1 in t9 (the next step) is both ends of its range; Show.
    Private Sub FilteringByBank(filter As Form)
        Key(Ctl(Of Control)(filter, "t9"), Keys.F1)
        Assert.Equal(Ctl(Of Control)(filter, "t9").Text, Ctl(Of Control)(filter, "t11").Text)
        Press(filter, "ToolStripButton1")
    End Sub

    ' A cheque of 400,000, number 123456, due on the 15th of next year's first month (or due), typed complete
    ' into a new receipt's cheque grid (its row made with "ایجاد سطر"), after the cash amount that makes the
    ' receipt: its account number (column 5), bank branch (F1 in column 6), income account (F1 in column 7)
    ' and the related party of its account (F1 in column 9). The receipt lands in bank 111002001 (F1 in t5)
    ' from the income 'عوارض' (F1 in t9), whose related party Save asks for and F1 in t11 picks; Save posts
    ' it in a new voucher. The year's defaults hold the cheque accounts (off the balance sheet), as the
    ' defaults window sets them; the legal pair is the one the fiscal-year window made. parties: further
    ' cheques of 100,000 (123457 on), each in a row made from the first ("ایجاد سطر" on it), typed, with
    ' its bank branch (تجارت - 6677), income and related party 3-p picked.
    Private Function ReceivedCheque(w As Opened, y As Integer, Optional due As String = Nothing, Optional parties As Integer() = Nothing) As List(Of String)
        Dim gd As Integer = modPublic.CodeGDaramad
        Exec("delete from daryaft1 where salmali=@y and code_dy='0'; delete from daryaft2 where salmali=@y and code_dy='0'; delete from daryaft_daramad where salmali=@y and code_dy='0'; delete from nagde_vagozari_daryafty1 where salmali=@y and code_dy='0'; delete from nagde_vagozari_daryafty2 where salmali=@y and code_dy='0'; delete from nagde_vagozari_bank where salmali=@y and code_dy='0'; delete from pish_farz where salmali=@y and code_dy='0' and r not in (13,14)", args:={"@y", y})
        If Query("select * from samat where code_dy='0'").Rows.Count = 0 Then Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
        For Each d In {({"اسناد دریافتنی نزد صندوق", "1"}), ({"طرف اسناد دریافتنی نزد صندوق", "2"}), ({"اسناد دریافتنی نزد بانکها", "3"}), ({"طرف اسناد دریافتنی نزد بانکها", "4"}), ({"اسناد دریافتنی برگشتی", "5"}), ({"طرف اسناد دریافتنی برگشتی", "6"}), ({"اسناد حقوقی", "7"}), ({"طرف اسناد حقوقی", "8"})}
            Dim k As Integer = If(CInt(d(1)) Mod 2 = 1, 15, 16), m As Integer = (CInt(d(1)) + 1) \ 2
            Account(y, d(0), 9, k, m)
            If m < 4 Then Exec("insert into pish_farz (salmali,r,name_h,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy) values (@y,@r,@n,9,@k,@m,0,0,'0','0','0','0','0')", args:={"@y", y, "@r", 20 + CInt(d(1)), "@n", d(0), "@k", k, "@m", m})
        Next
        Account(y, "بانک ملی", 1, 11, 2, 1)
        Account(y, "اجاره", gd, 1, 2)
        Account(y, "عوارض", gd, 1, 3)
        ' The bank and branch (the banks window's tables), the related party of the cheques account and
        ' that of the income 'عوارض', as the chart keeps them.
        Exec("delete from zirgroh_vabaste where salmali=@y and code_groh in (3,5) and code_dy='0'; delete from ertabat_zirgroh_vabaste where salmali=@y and code_groh in (3,5) and code_dy='0'; delete from shobe where code in (91,92) and code_dy='0'; delete from bank where code_b in ('91','92') and code_dy='0'; insert into bank (code_b,name_b,code_a,code_sh,code_ba,code_da,code_dy) values ('91',N'ملت','0','0','0','0','0'); insert into bank (code_b,name_b,code_a,code_sh,code_ba,code_da,code_dy) values ('92',N'تجارت','0','0','0','0','0'); insert into shobe (code,code_b,fax,En,code_a,code_sha,code_b1,code_da,code_dy) values (91,'91','5566',0,'0','0','0','0','0'); insert into shobe (code,code_b,fax,En,code_a,code_sha,code_b1,code_da,code_dy) values (92,'92','6677',0,'0','0','0','0','0'); insert into zirgroh_vabaste (salmali,code_groh,code_m,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,3,1,N'احمدی',0,'0','0','0','0','0'); insert into zirgroh_vabaste (salmali,code_groh,code_m,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,5,1,N'کریمی',0,'0','0','0','0','0'); insert into ertabat_zirgroh_vabaste (salmali,code_groh,code_zirgroh,code_g,code_k,code_m,code_t,code_t2,ertabat,code_h,code_v,code_a,code_sh,code_b,code_da,code_dy) values (@y,3,1,9,15,1,0,0,1,'915001','31','0','0','0','0','0'); insert into ertabat_zirgroh_vabaste (salmali,code_groh,code_zirgroh,code_g,code_k,code_m,code_t,code_t2,ertabat,code_h,code_v,code_a,code_sh,code_b,code_da,code_dy) values (@y,5,1,@g,1,3,0,0,1,@h,'51','0','0','0','0','0')", args:={"@y", y, "@g", gd, "@h", gd & "01003"})
        If parties IsNot Nothing Then Exec("insert into zirgroh_vabaste (salmali,code_groh,code_m,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,3,2,N'رحیمی',0,'0','0','0','0','0'); insert into ertabat_zirgroh_vabaste (salmali,code_groh,code_zirgroh,code_g,code_k,code_m,code_t,code_t2,ertabat,code_h,code_v,code_a,code_sh,code_b,code_da,code_dy) values (@y,3,2,9,15,1,0,0,1,'915001','32','0','0','0','0','0')", args:={"@y", y})
        Dim party As Action(Of Form) = Sub(v) Choose(Ctl(Of DataGridView)(v, "DataGridView1"), Function(r) Bound(r, "code_zirgroh") = "1")
        parties = If(parties, New Integer() {})
        Dim further As New List(Of Action(Of Form))
        For Each p In parties
            further.AddRange(New Action(Of Form)() {Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code") = "92"), Sub(x) Picking(x, gd & "01002"), Sub(v) Choose(Ctl(Of DataGridView)(v, "DataGridView1"), Function(r) Bound(r, "code_groh") = "3" AndAlso Bound(r, "code_zirgroh") = CStr(p))})
        Next
        Return ClickThrough(w.Item("دریافتToolStripMenuItem1"), New Action(Of Form)() {
            Sub(f)
                TypeIn(f, "t2", set_data.date_roze)
                TypeIn(f, "t15", "اجاره")
                Ctl(Of CheckBox)(f, "ch1").Checked = True
                TypeIn(f, "t13", "250000")
                Raise(Ctl(Of Control)(f, "t13"), "OnKeyUp", New KeyEventArgs(Keys.D0))
                For Each box In {"t5", "t9", "t11"}
                    Raise(Ctl(Of Control)(f, box), "OnKeyUp", New KeyEventArgs(Keys.F1))
                Next
                Press(f, "ToolStripMenuItem5")
                Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                For Each cell In {({2, "400000"}), ({3, "123456"}), ({4, If(due, (ThisShamsiYear + 1) & "/01/15")}), ({5, "7788"})}
                    g.CurrentCell = g.Rows(0).Cells(CInt(cell(0)))
                    Typing(g, CStr(cell(1)))
                Next
                For Each c In {6, 7, 9}
                    g.CurrentCell = g.Rows(0).Cells(c)
                    Key(g, Keys.F1)
                Next
                For i As Integer = 1 To parties.Length
                    g.CurrentCell = g.Rows(0).Cells(2)
                    g.CurrentCell.Selected = True
                    Press(f, "ToolStripMenuItem5")
                    For Each cell In {({2, "100000"}), ({3, CStr(123456 + i)}), ({4, If(due, (ThisShamsiYear + 1) & "/01/15")}), ({5, "7788"})}
                        g.CurrentCell = g.Rows(i).Cells(CInt(cell(0)))
                        Typing(g, CStr(cell(1)))
                    Next
                    For Each c In {6, 7, 9}
                        g.CurrentCell = g.Rows(i).Cells(c)
                        Key(g, Keys.F1)
                    Next
                Next
                Press(f, "SaveToolStripButton")
            End Sub}.Concat(New Action(Of Form)() {
            Sub(p) Picking(p, "111002001"), Sub(p) Picking(p, gd & "01003"), party,
            Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code") = "91"),
            Sub(p) Picking(p, gd & "01002"), party}).Concat(further).Concat(New Action(Of Form)() {
            Sub(v) Press(v, "NewToolStripButton")}).ToArray())
    End Function

    ' The lines a treasury document booked in voucher code_s (noe_atf names the kind): account, debit, credit
    ' and the related party (group-party) where one is booked.
    Private Function VoucherLines(y As Integer, code_s As Integer, kind As String) As String()
        Return Query("select code_g, code_k, code_m, mab_bad, mab_bas, code_goroh, code_zirgoroh from sanad2 where salmali=@y and code_s=@s and noe_atf=@n and code_dy='0' order by r", args:={"@y", y, "@s", code_s, "@n", kind}).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & "-" & r(1).ToString().Trim() & "-" & r(2).ToString().Trim() & ":" & CDec(r(3)).ToString("0") & ":" & CDec(r(4)).ToString("0") & If(Val(r(5) & "") > 0, "/" & Val(r(5) & "") & "-" & Val(r(6) & ""), "")).ToArray()
    End Function

    ' The taxpayer terminal's sheet (ثبت درآمد پایانه مودیان): a new sheet with its place of receipt
    ' picked by F1 and its description is written when Enter is pressed in the description; its
    ' first line then shows, and the account code, quantity and unit price typed into it are saved.
    ' Save posts it to a new voucher: debit the place of receipt, credit the line's account.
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
                    Press(f, "SaveToolStripButton")
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "3"),
                Sub(v) Press(v, "NewToolStripButton"))
            Dim head = Query("select date_s,sharh,code_g,code_m,noe_kala from DaramadTax1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({set_data.date_roze, "فروش آب", "1", "3", "فروش بدون اطلاعات خریدار"}, head.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal({"402007:4:2:7:3:120000:360000"}, SavedLines("DaramadTax2", y))
            Dim code_s = Query("select IdSanad from DaramadTax1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.Equal({"1-1-3:360000:0", "4-2-7:0:360000"}, VoucherLines(y, CInt(Val(code_s.Rows(0)(0).ToString())), "درآمد پایانه"))
        End Using
    End Sub
    ' A line of the taxpayer terminal's sheet on an expense account of an organisation (NoeMali 1),
    ' with one cost-centre allocation: a new quantity (column 7) or unit price (column 8) gives the
    ' line its new amount, and the allocation takes that amount. No window of the suite writes a
    ' cost-centre allocation (sanad2markazhazines), so the line's one allocation is put in place.
    <Theory>
    <InlineData(7, "4", 480000)>
    <InlineData(8, "150000", 450000)>
    Public Sub TaxpayerSheetLineEditMovesItsOneAllocation(col As Integer, typed As String, amount As Integer)
        Dim kind As Integer = set_narmafzar.NoeMali
        Try
            Using w = AccountingWindow.Open()
                set_narmafzar.NoeMali = 1
                Dim y As Integer = set_data.id_salmali
                Exec("delete from DaramadTax1 where salmali=@y and code_dy='0'; delete from DaramadTax2 where salmali=@y and code_dy='0'; delete from sanad2markazhazines where salmali=@y and code_dy='0'", args:={"@y", y})
                Account(y, "بانک ملی", 1, 1, 3)
                Account(y, "هزینه آب", 8, 2, 7)
                Dim mab As String = ""
                Dim seen = ClickThrough(w.Item("ثبتدرآمدپایانهمودیانToolStripMenuItem1"),
                    Sub(f)
                        Press(f, "NewToolStripButton")
                        Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                        Ctl(Of ComboBox)(f, "ComboBox19").SelectedIndex = 1
                        Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                        TypeIn(f, "TextBox3", "آب")
                        Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        SheetLine(g, "802007", "3", "120000")
                        Exec("insert into sanad2markazhazines (salmali,code_s,r,code_a,code_sh,code_b,code_da,code_dy,code_goroh,code_zirgoroh,mab) values (@y,@s,@r,'0','0','0','0','0',1,1,360000)",
                             args:={"@y", y, "@s", CInt(Val(Ctl(Of Control)(f, "TextBox1").Text)), "@r", CInt(Val(g.Rows(0).Cells(21).Value & ""))})
                        g.CurrentCell = g.Rows(0).Cells(col)
                        Typing(g, typed)
                        mab = String.Join(";", Query("select mab from sanad2markazhazines where salmali=@y and code_dy='0'", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) CDec(r(0)).ToString("0")))
                    End Sub,
                    Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "3"))
                Assert.True(mab = CStr(amount), mab & " / " & String.Join(" / ", seen))
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub
    ' An itemised procurement sheet (صورت ریز اقلام) gets its place of payment from the F1 picker and is
    ' written when Enter is pressed in its description; the line typed into it takes its account
    ' and amount. Its ticked line is posted by Save to a new voucher: debit the line's account,
    ' credit the place of payment.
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
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    SheetLine(g, "803009", "4", "25000")
                    g.CurrentCell = g.Rows(0).Cells(1)
                    g.BeginEdit(False)
                    CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                    g.NotifyCurrentCellDirty(True)
                    g.EndEdit()
                    Press(f, "SaveToolStripButton")
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "4"),
                Sub(v) Press(v, "NewToolStripButton"))
            Dim head = Query("select sharh,code_g,code_m from SoratAglam1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"خرید لوازم التحریر", "1", "4"}, head.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
            Assert.Equal({"803009:8:3:9:4:25000:100000"}, SavedLines("SoratAglam2", y))
            Dim code_s = Query("select IdSanad from SoratAglam1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.Equal({"8-3-9:100000:0", "1-1-4:0:100000"}, VoucherLines(y, CInt(Val(code_s.Rows(0)(0).ToString())), "صورت اقلام"))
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

    ' A contractor's statement (صورت وضعیت): its contract amount, its contractor picked with F1 and its
    ' description (Enter) make it with its first line, which takes the contractor's account; the lines
    ' inserted before it get a kind, an account code and a percent; Enter in the amount gives each its
    ' share (expenses debit, deductions credit), the contractor's net is typed, and Save books it.
    <Fact>
    Public Sub ContractorStatementIsTypedAndBooked()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from soratVazyat1 where salmali=@y and code_dy='0'; delete from soratVazyat2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "پیمانکار ساختمان", 3, 1, 5)
            Account(y, "هزینه ساختمان", 8, 3, 7)
            Account(y, "بیمه پیمانکاران", 3, 2, 1)
            Dim seen = ClickThrough(w.Item("صورتوضعیتToolStripMenuItem"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    TypeIn(f, "TextBoxX4", "1000000")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    TypeIn(f, "TextBox3", "صورت وضعیت اول")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    For Each line In {({"هزینه ها", "803007", "100"}), ({"بیمه", "302001", "5"})}
                        g.CurrentCell = g.Rows(0).Cells(1)
                        g.CurrentCell.Selected = True
                        Press(f, "ToolStripMenuItem1")
                        For c As Integer = 0 To 2
                            g.CurrentCell = g.Rows(0).Cells({1, 2, 5}(c))
                            Typing(g, line(c))
                        Next
                    Next
                    Key(Ctl(Of Control)(f, "TextBoxX4"), Keys.Enter)
                    g.CurrentCell = g.Rows(2).Cells(7)
                    Typing(g, "950000")
                    Press(f, "SaveToolStripButton")
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "3" AndAlso Bound(r, "code_m") = "5"),
                Sub(v) Press(v, "NewToolStripButton"))
            Dim head = Query("select IdSanad from soratVazyat1 where salmali=@y and code_dy='0'", args:={"@y", y})
            Assert.True(head.Rows.Count = 1 AndAlso Val(head.Rows(0)(0) & "") > 0, String.Join(" / ", seen))
            Assert.Equal({"3-1-5:0:950000", "3-2-1:0:50000", "8-3-7:1000000:0"}, VoucherLines(y, CInt(head.Rows(0)(0)), "صورت وضعيت").OrderBy(Function(l) l).ToArray())
        End Using
    End Sub

    ' The register of received cheques (دفتر اسناد دریافتنی) lists nothing until its filter (F3)
    ' lists the cheques its conditions keep (a cheque-number range); "حذف فیلتر" lists them all again.
    <Fact>
    Public Sub ReceivedChequesRegisterListsAfterTheFilter()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim seen = ReceivedCheque(w, y)
                Dim listed As New List(Of String)
                seen.AddRange(ClickThrough(w.Item("ButtonItem24"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Dim shown = Sub() listed.Add(String.Join("|", g.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Trim(r.Cells(5).Value & "") & ":" & Val(r.Cells(4).Value & ""))))
                        shown()
                        Key(f, Keys.F3)
                        shown()
                        Key(f, Keys.F3)
                        shown()
                        Press(f, "ToolStripButton1")
                        shown()
                    End Sub,
                    Sub(flt) ChequeNumbers(flt, "123456", "123456"),
                    Sub(flt) ChequeNumbers(flt, "200000", "300000")))
                Assert.True(listed.Count = 4, String.Join(" / ", seen))
                Assert.Equal({"", "123456:400000", "", "123456:400000"}, listed.ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' The register's filter by related party (F1 in t13 and t15 pick 3-1 as both ends): of three cheques
    ' received, the register lists the two of that party, and its print (F6) after it prints those two.
    <Fact>
    Public Sub ReceivedChequesRegisterFilterByPartyHoldsForItsPrint()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim seen = ReceivedCheque(w, y, parties:={1, 2})
                Dim listed As String = Nothing, printed As String = Nothing
                Dim party As Action(Of Form) = Sub(v) Choose(Ctl(Of DataGridView)(v, "DataGridView1"), Function(r) Bound(r, "code_groh") = "3" AndAlso Bound(r, "code_zirgroh") = "1")
                seen.AddRange(ClickThrough(w.Item("ButtonItem24"),
                    Sub(f)
                        Key(f, Keys.F3)
                        listed = String.Join("|", Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) r(5)).OrderBy(Function(n) n))
                        Key(f, Keys.F6)
                    End Sub,
                    Sub(flt)
                        Key(Ctl(Of Control)(flt, "t13"), Keys.F1)
                        Key(Ctl(Of Control)(flt, "t15"), Keys.F1)
                        Press(flt, "ToolStripButton1")
                    End Sub,
                    party, party,
                    Sub(g) printed = PrintedCheques(g)))
                Assert.True(listed = "123456|123457", listed & " / " & String.Join(" / ", seen))
                Assert.Equal(listed, printed)
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' The register (دفتر اسناد دریافتنی) closed after a party filter (F3) and opened again has no filter:
    ' its print (F6) holds the three cheques that its list shows once "حذف فیلتر" lists them, not the
    ' last filter's two. Its first tab shows status, kind, amount, number, due date, account number and
    ' bank branch, each under its own heading; its second tab ("اسناد دریافتنی ریز"), listed again,
    ' shows each cheque's status, kind, amount, number, due date and branch (two branches) as well.
    <Fact>
    Public Sub ReceivedChequesRegisterReopenedPrintsWhatItLists()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim seen = ReceivedCheque(w, y, parties:={1, 2})
                Dim filtered As Integer = -1, printed As String = Nothing, listed As List(Of String()) = Nothing, detailed As List(Of String()) = Nothing
                Dim party As Action(Of Form) = Sub(v) Choose(Ctl(Of DataGridView)(v, "DataGridView1"), Function(r) Bound(r, "code_groh") = "3" AndAlso Bound(r, "code_zirgroh") = "1")
                seen.AddRange(ClickThrough(w.Item("ButtonItem24"),
                    Sub(f)
                        Key(f, Keys.F3)
                        filtered = Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Count
                    End Sub,
                    Sub(flt)
                        Key(Ctl(Of Control)(flt, "t13"), Keys.F1)
                        Key(Ctl(Of Control)(flt, "t15"), Keys.F1)
                        Press(flt, "ToolStripButton1")
                    End Sub,
                    party, party))
                seen.AddRange(ClickThrough(w.Item("ButtonItem24"),
                    Sub(f)
                        Key(f, Keys.F6)
                        Press(f, "ToolStripButton1")
                        listed = Rows(Ctl(Of DataGridView)(f, "DataGridView1")).OrderBy(Function(r) r(5)).ToList()
                        CallByName(Ctl(Of Control)(f, "TabControl1"), "SelectedTab", CallType.Let, Member(f, "TabItem2"))
                        Press(f, "ToolStripButton1")
                        detailed = Rows(Ctl(Of DataGridView)(f, "DataGridView11")).OrderBy(Function(r) r(5)).ToList()
                    End Sub,
                    Sub(g) printed = PrintedCheques(g)))
                Assert.True(filtered = 2, String.Join(" / ", seen))
                Assert.Equal("123456|123457|123458", String.Join("|", listed.Select(Function(r) r(5))))
                Assert.Equal("123456|123457|123458", printed)
                Dim due As String = (ThisShamsiYear + 1) & "/01/15"
                Assert.Equal({"نزد صندوق", "چک عادی", "400000", "123456", due, "7788", "ملت - 5566"}, listed(0).Skip(2).Take(7).ToArray())
                Assert.Equal({"نزد صندوق|چک عادی|400000|123456|" & due & "|ملت - 5566", "نزد صندوق|چک عادی|100000|123457|" & due & "|تجارت - 6677", "نزد صندوق|چک عادی|100000|123458|" & due & "|تجارت - 6677"},
                             detailed.Select(Function(r) String.Join("|", r.Skip(2).Take(5).Concat({r(9)}))).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' The register (دفتر اسناد دریافتنی) with a cheque deposited at bank 111002001 (123456) and one still at
    ' the cashbox (123457), listed again ("حذف فیلتر"): its filter (F3) by agreed date keeps both, as their
    ' agreed date, none changed, is their due date; by income amount (100,000 to 400,000) it lists both, on
    ' the first tab and, all states chosen, on the second (with that agreed date), each with its income
    ' account, its bank account (the deposited one), the debit and credit accounts and party its receipt
    ' booked, and its receipt and deposit stages (document, date, voucher, voucher date). The boxes under
    ' the first tab's grid name the accounts of the line entered.
    <Fact>
    Public Sub ReceivedChequesRegisterShowsAccountsAndStagesUnderItsFilters()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim seen = ReceivedCheque(w, y, parties:={1})
                seen.AddRange(ClickThrough(w.Item("نقدToolStripMenuItem"),
                    Sub(f)
                        Ctl(Of RadioButton)(f, "r2").Checked = True
                        Key(Ctl(Of Control)(f, "t4"), Keys.F1)
                        Press(f, "ButtonX1")
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(2).Value & "") = "123456").Cells(8)
                        Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Picking(p, "111002001"),
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim agreed As Integer = -1, boxes As String = Nothing, listed As List(Of String()) = Nothing, detailed As List(Of String()) = Nothing
                Dim amounts As Action(Of Form) = Sub(flt)
                                                     TypeIn(flt, "t58", "100000")
                                                     TypeIn(flt, "t59", "400000")
                                                     Press(flt, "ToolStripButton1")
                                                 End Sub
                seen.AddRange(ClickThrough(w.Item("ButtonItem24"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Press(f, "ToolStripButton1")
                        Key(f, Keys.F3)
                        agreed = Rows(g).Count
                        Key(f, Keys.F3)
                        listed = Rows(g).OrderBy(Function(r) r(5)).ToList()
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(5).Value & "") = "123456").Cells(5)
                        boxes = String.Join("|", {"ListBox3", "ListBox7", "ListBox1", "ListBox2", "ListBox6"}.Select(Function(n) Ctl(Of Control)(f, n).Text.Trim()))
                        CallByName(Ctl(Of Control)(f, "TabControl1"), "SelectedTab", CallType.Let, Member(f, "TabItem2"))
                        Ctl(Of ComboBox)(f, "c1").SelectedIndex = 0
                        Key(f, Keys.F3)
                        detailed = Rows(Ctl(Of DataGridView)(f, "DataGridView11")).OrderBy(Function(r) r(5)).ToList()
                    End Sub,
                    Sub(flt)
                        TypeIn(flt, "t60", ThisShamsiYear & "/01/01")
                        TypeIn(flt, "t61", (ThisShamsiYear + 1) & "/12/29")
                        Press(flt, "ToolStripButton1")
                    End Sub,
                    amounts, amounts))
                Assert.True(agreed = 2 AndAlso listed.Count = 2, agreed & " / " & String.Join(" / ", seen))
                Dim receipt = Query("select code_d, sanad from daryaft1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray()
                Dim deposit = Query("select code, code_s from nagde_vagozari_daryafty1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray()
                Dim today As String = set_data.date_roze
                Dim received = {receipt(0), today, receipt(1), today}
                Dim deposited = {deposit(0), today, deposit(1), today}
                Dim income As String = "اجاره", debit As String = "اسناد دریافتنی نزد صندوق|احمدی|طرف اسناد دریافتنی نزد صندوق|"
                Assert.Equal(String.Join("|", {"نزد بانک", "400000", "123456", "بانک ملی", income, debit}.Concat(received).Concat(deposited)),
                             String.Join("|", {2, 4, 5, 9, 10, 11, 12, 13, 14, 16, 17, 18, 19, 20, 21, 22, 23}.Select(Function(c) listed(0)(c))))
                Assert.Equal(String.Join("|", {"نزد صندوق", "100000", "123457", "", income, debit}.Concat(received).Concat({"", "", "", ""})),
                             String.Join("|", {2, 4, 5, 9, 10, 11, 12, 13, 14, 16, 17, 18, 19, 20, 21, 22, 23}.Select(Function(c) listed(1)(c))))
                Assert.Equal(income & "|بانک ملی|اسناد دریافتنی نزد صندوق|احمدی|طرف اسناد دریافتنی نزد صندوق", boxes)
                Dim gd As String = modPublic.CodeGDaramad & "01002", due As String = (ThisShamsiYear + 1) & "/01/15"
                Assert.Equal({String.Join("|", {"123456", due, gd, "400000", "111002001", debit}.Concat(received).Concat(deposited)),
                              String.Join("|", {"123457", due, gd, "100000", "", debit}.Concat(received).Concat({"", "", "", ""}))},
                             detailed.Select(Function(r) String.Join("|", {5, 7, 10, 11, 12, 14, 15, 16, 17, 19, 20, 21, 22, 23, 24, 25, 26}.Select(Function(c) r(c)))).ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' The cheque numbers the register's print (Form_gozaresh's viewer) holds, in order.
    Private Function PrintedCheques(g As Form) As String
        Dim viewer = CType(Member(g, "CrystalReportViewer1"), Control)
        Dim data = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).First(Function(t) t IsNot Nothing AndAlso t.Columns.Contains("sh_chek"))
        Return String.Join("|", data.Rows.Cast(Of DataRow).Select(Function(r) r("sh_chek").ToString().Trim()).OrderBy(Function(n) n))
    End Function

    ' The register's filter: a cheque-number range, then Show.
    Private Sub ChequeNumbers(filter As Form, first As String, last As String)
        TypeIn(filter, "t3", first)
        TypeIn(filter, "t4", last)
        Press(filter, "ToolStripButton1")
    End Sub

    ' The cheque register ("دفتر چک"): a filled-in cheque of a bank account and book picked with F1
    ' is printed (چاپ چک) with its layout, the payee and the amount in words each placed and saved;
    ' another bank account's layout, saved before, stays as it was, and the print window's preview
    ' spells the amount.
    <Fact>
    Public Sub ChequeLayoutIsSavedForItsOwnAccountOnly()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Dim org As String = " and code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"
            Exec("delete from dasta_chek where salmali=@y" & org & "; delete from moror_dasta_chek where salmali=@y" & org & "; delete from moshakhasat_chek where salmali=@y" & org, args:={"@y", y})
            Account(y, "بانک ملی جاری", 1, 11, 2, 1)
            Account(y, "بانک ملت جاری", 1, 12, 2, 1)
            ' The other account's layout (its payee and amount-in-words positions), saved before.
            Exec("insert into moshakhasat_chek (salmali,code_1,code_2,nomode,v_ch,h_ch,v_mab_a,h_mab_a,v_mab_h,h_mab_h,v_date_a,h_date_a,v_date_h,h_date_h,v_vagh,h_vagh,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy) values (@y,'103','112002001',N'هیچکدام','0',0,'0','0','9','1','0','0','0','0','4','7',1,12,2,1,0,'0','0','0','0','0')", args:={"@y", y})
            Exec("insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,tadad,code_t2,code_a,code_sh,code_b,code_da,code_dy) values(@y,1,11,2,1,'111002001',N'بانک ملی جاری',7,N'دسته هفتم',1,0,'0','0','0','0','0')", args:={"@y", y})
            Exec("insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_t2b,code_d,name_d,sh_chek,r,vazeat,code_a,code_sh,code_b,code_da,code_dy) values(@y,'111002001',N'بانک ملی جاری',1,11,2,1,0,7,N'دسته هفتم','100201',1,'0','0','0','0','0','0')", args:={"@y", y})
            Dim words As String = Nothing
            Dim seen = ClickThrough(w.Item("ButtonItem47"),
                Sub(f)
                    ' The cheque's amount, date and purpose as the register keeps them (its columns,
                    ' which the window adds when it opens).
                    Exec("update moror_dasta_chek set mablagd=1250000000300,date_chd=@d,babatd=N'قرارداد نگهداری' where salmali=@y and sh_chek='100201'" & org, args:={"@y", y, "@d", ThisShamsiYear & "/01/15"})
                    Key(Ctl(Of Control)(f, "TextBox1"), Keys.F1)
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.F1)
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Bound(r, "sh_chek") = "100201").Cells(2)
                    Press(f, "ToolStripButton1")
                End Sub,
                Sub(p) Picking(p, "111002001"),
                Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code_dasta") = "7"),
                Sub(c)
                    ' The window's preview of the cheque: its amount in words.
                    Dim viewer = CType(Member(c, "CrystalReportViewer1"), Control)
                    words = viewer.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Where(Function(i) i.SubItems(0).Text = "mab_h").Select(Function(i) i.SubItems(1).Text).FirstOrDefault()
                    ' The payee's place (در وجه), saved; then the amount in words' (مبلغ حروفی), saved.
                    For Each placed In {({5, "3", "2"}), ({4, "5", "6"})}
                        Ctl(Of ComboBox)(c, "ComboBox1").SelectedIndex = CInt(placed(0))
                        TypeIn(c, "MaskedTextBox6", CStr(placed(1)))
                        TypeIn(c, "MaskedTextBox5", CStr(placed(2)))
                        Press(c, "SaveToolStripButton")
                    Next
                End Sub)
            Dim layouts = Query("select code_k,v_vagh,h_vagh,v_mab_h,h_mab_h from moshakhasat_chek where salmali=@y" & org & " order by code_k", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) String.Join(":", r.ItemArray.Select(Function(v) v.ToString().Trim()))).ToArray()
            Exec("delete from dasta_chek where salmali=@y" & org & "; delete from moror_dasta_chek where salmali=@y" & org & "; delete from moshakhasat_chek where salmali=@y" & org, args:={"@y", y})
            Assert.True({"11:3:2:5:6", "12:4:7:9:1"}.SequenceEqual(layouts), String.Join(",", layouts) & " / " & String.Join(" / ", seen))
            ' 1,250,000,000,300 rials, a cheque of over a trillion.
            Assert.Equal("###يك تريليون و دويست و پنجاه ميليارد و سيصد ریال", words)
        End Using
    End Sub

    ' A cheque voided (ابطال) in the cheque-book review (دفتر چک) is voided in the open year; the
    ' same leaf of the book kept in the next year stays unused.
    <Fact>
    Public Sub ChequeVoidedInTheReviewIsVoidedInItsYearOnly()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Dim org As String = " and code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"
            Dim clear As String = "delete from dasta_chek where salmali in (@y,@n)" & org & "; delete from moror_dasta_chek where salmali in (@y,@n)" & org
            Exec(clear, args:={"@y", y, "@n", y + 1})
            Account(y, "بانک ملی جاری", 1, 11, 2, 1)
            For Each c In {y, y + 1}
                Exec("insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_h,name_h,code_dasta,name_dasta,tadad,code_t2,code_a,code_sh,code_b,code_da,code_dy) values(@y,1,11,2,1,'111002001',N'بانک ملی جاری',7,N'دسته هفتم',1,0,'0','0','0','0','0')", args:={"@y", c})
                Exec("insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_t2b,code_d,name_d,sh_chek,r,vazeat,code_a,code_sh,code_b,code_da,code_dy) values(@y,'111002001',N'بانک ملی جاری',1,11,2,1,0,7,N'دسته هفتم','100201',1,'0','0','0','0','0','0')", args:={"@y", c})
            Next
            Dim seen = ClickThrough(w.Item("ButtonItem47"),
                Sub(f)
                    Key(Ctl(Of Control)(f, "TextBox1"), Keys.F1)
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.F1)
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Bound(r, "sh_chek") = "100201").Cells(2)
                    Press(f, "ButtonX2")
                End Sub,
                Sub(p) Picking(p, "111002001"),
                Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code_dasta") = "7"))
            Dim states = Query("select vazeatd from moror_dasta_chek where salmali in (@y,@n) and sh_chek='100201'" & org & " order by salmali", args:={"@y", y, "@n", y + 1}).Rows.Cast(Of DataRow).Select(Function(r) Val(r(0) & "")).ToArray()
            Exec(clear, args:={"@y", y, "@n", y + 1})
            Assert.True({2.0, 0.0}.SequenceEqual(states), String.Join(",", states) & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' A taxpayer sheet opened again by its number (typed into the number box after New) is not the
    ' sheet this window made: Enter in its description is refused as opened by another user, and
    ' the description it was saved with stays.
    <Fact>
    Public Sub TaxpayerSheetOpenedAgainByItsNumberKeepsItsDescription()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from DaramadTax1 where salmali=@y and code_dy='0'; delete from DaramadTax2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملی", 1, 1, 3)
            Account(y, "فروش آب", 4, 2, 7)
            Dim seen = ClickThrough(w.Item("ثبتدرآمدپایانهمودیانToolStripMenuItem1"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    TypeIn(f, "TextBox3", "فروش آب")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                    SheetLine(Ctl(Of DataGridView)(f, "DataGridView1"), "402007", "3", "120000")
                    Dim number As String = Ctl(Of Control)(f, "TextBox1").Text
                    Press(f, "NewToolStripButton")
                    TypeIn(f, "TextBox1", number)
                    TypeIn(f, "TextBox3", "فروش برق")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "3"))
            Assert.True(seen.Any(Function(m) m.Contains("توسط کاربر دیگری باز شده است")), String.Join(" / ", seen))
            Assert.Equal({"فروش آب"}, Query("select sharh from DaramadTax1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
        End Using
    End Sub

    ' The taxpayer sheet's store request (برگ درخواست از انبار) shows the sheet's line in the viewer:
    ' its account code, quantity and unit price.
    <Fact>
    Public Sub TaxpayerSheetStoreRequestShowsItsLine()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from DaramadTax1 where salmali=@y and code_dy='0'; delete from DaramadTax2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "بانک ملی", 1, 1, 3)
            Account(y, "فروش آب", 4, 2, 7)
            Dim printed As String = Nothing
            Dim seen = ClickThrough(w.Item("ثبتدرآمدپایانهمودیانToolStripMenuItem1"),
                Sub(f)
                    Press(f, "NewToolStripButton")
                    Key(Ctl(Of Control)(f, "TIdBank"), Keys.F1)
                    TypeIn(f, "TextBox3", "فروش آب")
                    Key(Ctl(Of Control)(f, "TextBox3"), Keys.Enter)
                    SheetLine(Ctl(Of DataGridView)(f, "DataGridView1"), "402007", "3", "120000")
                    Press(f, "برگدرخواستازانبارToolStripMenuItem")
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView3"), Function(r) Bound(r, "code_g") = "1" AndAlso Bound(r, "code_m") = "3"),
                Sub(g)
                    Dim viewer = CType(Member(g, "CrystalReportViewer1"), Control)
                    Dim lines = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Where(Function(p) p.Text = "DaramadTax2").Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).SingleOrDefault()
                    If lines IsNot Nothing Then printed = String.Join("/", lines.Rows.Cast(Of DataRow).Select(Function(r) r("code_h").ToString().Trim() & ":" & Val(r("tadad").ToString()) & ":" & Val(r("mab_bad").ToString())))
                End Sub)
            Assert.True(printed IsNot Nothing, String.Join(" / ", seen))
            Assert.Equal("402007:3:120000", printed)
        End Using
    End Sub

    ' The collection register (اسناد در جریان وصول) takes the two cheques at the cashbox (400,000 and
    ' 100,000, due); the collected-cheques window (اسناد وصول شده) lists them, both ticked give their
    ' count and total, and the first unticked leaves the second's amount.
    <Fact>
    Public Sub CollectedChequeUntickedLeavesTheOthersTotal()
        set_narmafzar.system_daryaft = True
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from daryaft1kh where salmali=@y and Noe in (1,2)", args:={"@y", y})
                Dim totals As New List(Of String)
                Dim tick = Sub(f As Form, row As DataGridViewRow, value As Boolean)
                               Dim g = row.DataGridView
                               g.CurrentCell = row.Cells(0)
                               g.BeginEdit(False)
                               CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = value
                               g.NotifyCurrentCellDirty(True)
                               g.EndEdit()
                               Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                               totals.Add(Ctl(Of Control)(f, "t2").Text & ":" & Ctl(Of Control)(f, "t1").Text)
                           End Sub
                Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01", {1})
                seen.AddRange(ClickThrough(w.Item("ToolStripMenuItem5"),
                    Sub(f)
                        Press(f, "ButtonX1")
                        For Each r In Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).ToList()
                            tick(f, r, True)
                        Next
                    End Sub))
                totals.Clear()
                seen.AddRange(ClickThrough(w.Item("ToolStripMenuItem6"),
                    Sub(f)
                        Press(f, "ButtonX1")
                        Dim rows = Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).ToList()
                        rows.ForEach(Sub(r) tick(f, r, True))
                        tick(f, rows.First(Function(r) Trim(r.Cells(5).Value & "") = "123456"), False)
                    End Sub))
                Assert.Equal({"1:400,000", "2:500,000", "1:100,000"}, totals.ToArray())
            End Using
        Finally
            set_narmafzar.system_daryaft = False
        End Try
    End Sub

    ' Collected cheques (ToolStripMenuItem6, Form_Kh_AsnadVosola) booked in one sum (samat
    ' SabtTDAsnadV = 1), the grid's first cheque left unticked: Save's new voucher still gets the
    ' collection's credit to 701001001 for the total of the cheques ticked.
    <Fact>
    Public Sub CollectionInOneSumWithTheFirstChequeUntickedIsCredited()
        set_narmafzar.system_daryaft = True
        Dim before As DataTable = Nothing
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Exec("delete from daryaft1kh where salmali=@y and Noe in (1,2)", args:={"@y", y})
                Dim tick = Sub(row As DataGridViewRow)
                               Dim g = row.DataGridView
                               g.CurrentCell = row.Cells(0)
                               g.BeginEdit(False)
                               CType(g.CurrentCell, DataGridViewCheckBoxCell).EditingCellFormattedValue = True
                               g.NotifyCurrentCellDirty(True)
                               g.EndEdit()
                               Raise(g, "OnKeyUp", New KeyEventArgs(Keys.Space))
                           End Sub
                Dim seen = ReceivedCheque(w, y, ThisShamsiYear & "/01/01", {1})
                before = Query("select SabtTDAsnadV from samat where code_dy='0'")
                Exec("update samat set SabtTDAsnadV=1 where code_dy='0'")
                seen.AddRange(ClickThrough(w.Item("ToolStripMenuItem5"),
                    Sub(f)
                        Press(f, "ButtonX1")
                        Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).ToList().ForEach(tick)
                    End Sub))
                Dim total As String = ""
                seen.AddRange(ClickThrough(w.Item("ToolStripMenuItem6"),
                    Sub(f)
                        Press(f, "ButtonX1")
                        Dim rows = Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).ToList()
                        rows.Skip(1).ToList().ForEach(tick)
                        total = Replace(Ctl(Of Control)(f, "t1").Text, ",", "")
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(v) Press(v, "NewToolStripButton")))
                Dim code_s = Query("select code_s from sanad2 where salmali=@y and noe_atf=N'وصول' and code_dy='0' group by code_s", args:={"@y", y})
                Assert.True(code_s.Rows.Count = 1 AndAlso Val(total) > 0, String.Join(" / ", seen))
                Assert.Contains("7-1-1:0:" & total, VoucherLines(y, CInt(code_s.Rows(0)(0)), "وصول"))
            End Using
        Finally
            If before IsNot Nothing AndAlso before.Rows.Count > 0 Then Exec("update samat set SabtTDAsnadV=@v where code_dy='0'", args:={"@v", before.Rows(0)(0)})
            set_narmafzar.system_daryaft = False
        End Try
    End Sub
End Class
