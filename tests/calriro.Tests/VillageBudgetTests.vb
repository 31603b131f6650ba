Imports calriro

' Villages, the approved budget's voucher, settlement, the village credit
' ledger, statistics and the supplement, each from its own item of the accounting window.
Public Class VillageBudgetTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    Private Shared ReadOnly Unit As String = " code_a='0' and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'"
    Private Const Codes As String = "'0','0','0','0','0'"

    ' The accounting window as the village entry opens it (NoeMali 3), for a user whose village
    ' rights row (Vorod_dehyari) gives every right, as Vorod_mali does outside the villages.
    Private Shared Function Village() As Opened
        Rights = set_data.dtab
        Exec("delete from Vorod_dehyari where code=1", sys:=True)
        Dim cols = Query("select * from Vorod_dehyari where 1=0", sys:=True).Columns.Cast(Of DataColumn).Select(Function(c) c.ColumnName).Where(Function(c) Not {"code", "name", "ramze"}.Contains(c)).ToList()
        Exec("insert into Vorod_dehyari (code,name,ramze," & String.Join(",", cols) & ") values (1,N'test',@r," & String.Join(",", cols.Select(Function(c) "1")) & ")", sys:=True, args:={"@r", set_data.ramz})
        ' With exactly one registered village the village entry takes that village's codes
        ' (set_data.LodesetDeh); these tests' rows are the company's own (unit 0), so the villages
        ' other tests registered are set aside until LeaveVillage.
        Registered = Query("select code_a,code_sh,code_b,code_da,code_dy from dehyari where sabt='1'")
        Exec("update dehyari set sabt='0' where sabt='1'")
        set_narmafzar.NoeMali = 3
        ' The village entry (Fensaro's VorodMali) chooses the year of this Shamsi year itself.
        set_data.id_salmali = AccountingWindow.ThisYear
        set_data.salmali = ThisShamsiYear
        set_data.NameSalmali = "سال مالی :سال آزمایش"
        Return AccountingWindow.Open()
    End Function

    ' The sign-in's rights row and kind, which the village window's start replaces, and the villages set
    ' aside, back for the next tests.
    Private Shared Rights As DataTable
    Private Shared Registered As New DataTable
    Private Shared Sub LeaveVillage(kind As Integer)
        set_narmafzar.NoeMali = kind
        set_data.dtab = Rights
        set_data.NameSalmali = ""
        For Each r As DataRow In Registered.Rows
            Exec("update dehyari set sabt='1' where code_a=@a and code_sh=@sh and code_b=@b and code_da=@da and code_dy=@dy", args:={"@a", r(0), "@sh", r(1), "@b", r(2), "@da", r(3), "@dy", r(4)})
        Next
        Registered = New DataTable
    End Sub

    Private Shared Sub Clear(y As Integer)
        For Each t In {"budje_date", "boje", "sanad1", "sanad2", "budje_pishnahadi_daramad", "budje_pishnahadi_hazinejari", "budje_pishnahadi_hazinejariE", "budje_masaref"}
            Exec("delete from " & t & " where salmali=@y and" & Unit, args:={"@y", y})
        Next
    End Sub

    ' A registered voucher of the year: each line (account, g, k, m, t, debit, credit).
    Private Shared Sub Voucher(y As Integer, sharh As String, ParamArray lines As Object()())
        Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,@s,1,0,1,0," & Codes & ")", args:={"@y", y, "@d", set_data.date_roze, "@s", sharh})
        For i As Integer = 0 To lines.Length - 1
            Dim l = lines(i)
            Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,sharh_articl,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,@k,@m,@t,0,@s,@b,@c," & Codes & ")",
                 args:={"@y", y, "@r", i + 1, "@h", l(0), "@g", l(1), "@k", l(2), "@m", l(3), "@t", l(4), "@s", sharh, "@b", l(5), "@c", l(6)})
        Next
    End Sub

    ' One level of the village's area defined in its list (Form_Tarif_Deh_Os): code, name, Save.
    Private Shared Function Area(code As String, name As String) As Action(Of Form)
        Return Sub(o)
                   TypeIn(o, "TextBox1", code)
                   TypeIn(o, "TextBox2", name)
                   Press(o, "SaveToolStripButton")
               End Sub
    End Function

    Private Shared Sub ClearVillage()
        Exec("delete from dehyari where code_dy='75001'; delete from astan where code_a='71'; delete from shahrastan where code_a='71'; delete from bakhsh where code_a='71'; delete from dahastan where code_a='71'")
    End Sub

    ' A village typed in "مدیریت دهیاری", its province, county, district and rural district
    ' defined with F1 in their code boxes, is listed once saved.
    <Fact>
    Public Sub SavedVillageIsListed()
        ClearVillage()
        Rights = set_data.dtab
        Try
            Using w = AccountingWindow.Open()
                Dim listed As New List(Of String)
                Dim seen = ClickThrough(w.Item("مشخصاتشرکتToolStripMenuItem"),
                    Sub(f)
                        For Each b In {({"TextBox1", "71"}), ({"TextBox3", "72"}), ({"TextBox5", "73"}), ({"TextBox7", "74"})}
                            TypeIn(f, b(0), b(1))
                            Raise(Ctl(Of Control)(f, b(0)), "OnKeyUp", New KeyEventArgs(Keys.F1))
                        Next
                        TypeIn(f, "TextBox9", "75001")
                        TypeIn(f, "TextBox10", "دهیاری آزمون")
                        Press(f, "ToolStripButton5")
                        listed.AddRange(Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) String.Join(" ", r.Take(6))))
                    End Sub, Area("71", "استان آزمون"), Area("72", "شهرستان آزمون"), Area("73", "بخش آزمون"), Area("74", "دهستان آزمون"))
                Assert.True(listed.Contains("75001 دهیاری آزمون دهستان آزمون بخش آزمون شهرستان آزمون استان آزمون"), String.Join(";", listed) & " / " & String.Join(" / ", seen))
            End Using
        Finally
            ClearVillage()
            ' The village window's save keeps its lookup in set_data.dtab, the sign-in's rights row.
            set_data.dtab = Rights
        End Try
    End Sub

    ' A village chosen in the list of "مدیریت دهیاری" shows its own details, also after a village of
    ' another rural district with the same village code was chosen.
    <Fact>
    Public Sub ChosenVillageShowsItsOwnDetails()
        ClearVillage()
        Rights = set_data.dtab
        Exec("insert into astan (code_a,name_a) values ('71',N'استان آزمون'); insert into shahrastan (code_a,code_sh,name_sh) values ('71','72',N'شهرستان آزمون'); insert into bakhsh (code_a,code_sh,code_b,name_b) values ('71','72','73',N'بخش آزمون')")
        For Each v In {({"74", "دهستان یک", "دهیاری یک", "1111"}), ({"76", "دهستان دو", "دهیاری دو", "2222"})}
            Exec("insert into dahastan (code_a,code_sh,code_b,code_da,name_da) values ('71','72','73',@da,@nda)", args:={"@da", v(0), "@nda", v(1)})
            Exec("insert into dehyari (code_a,code_sh,code_b,code_da,code_dy,name_dy,tel,codeing_p,Sabt,Bostan,AtashNeshani,GameZobale,HamleZpbale,GolzarShohada,Aramestan,Gasalkhane) values ('71','72','73',@da,'75001',@n,@t,0,1,'0','0','0','0','0','0','0')", args:={"@da", v(0), "@n", v(2), "@t", v(3)})
        Next
        Try
            Using w = AccountingWindow.Open()
                Dim shown As New List(Of String)
                Dim seen = ClickThrough(w.Item("مشخصاتشرکتToolStripMenuItem"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        For Each da In {"74", "76"}
                            Dim r = g.Rows.Cast(Of DataGridViewRow).First(Function(x) Trim(x.Cells(0).Value & "") = "75001" AndAlso Trim(x.Cells(9).Value & "") = da)
                            g.CurrentCell = r.Cells(1)
                            Raise(g, "OnCellClick", New DataGridViewCellEventArgs(1, r.Index))
                            shown.Add(String.Join(" ", {"TextBox7", "TextBox10", "TextBox12"}.Select(Function(b) Ctl(Of Control)(f, b).Text)))
                        Next
                    End Sub)
                Assert.Equal({"74 دهیاری یک 1111", "76 دهیاری دو 2222"}, shown.ToArray())
            End Using
        Finally
            ClearVillage()
            set_data.dtab = Rights
        End Try
    End Sub

    ' The approved current expense of a village's account (its expense group 7, a service
    ' function, code_k 2: code_k 1 has no related level in a village) is typed into its related sub-group (Form_Budget_M_Hazine_JariE99, column 11 of the approved expense
    ' window); registering the approved budget issues its voucher, which debits the approved revenue
    ' (group 6) and credits the budget account of that expense (code_k raised by 3, its code with it).
    <Fact>
    Public Sub ApprovedBudgetVoucherCreditsTheTypedExpense()
        Dim kind As Integer = set_narmafzar.NoeMali
        Try
            Using w = Village()
                Dim y As Integer = set_data.id_salmali
                Clear(y)
                Exec("delete from zirgroh_vabaste where salmali=@y and code_groh=8 and" & Unit, args:={"@y", y})
                Account(y, "عوارض ساختمانی", 6, 1, 1, 1, 1)
                Account(y, "حقوق کارکنان", 7, 2, 1, 1)
                ' The registered proposal, the approved revenue and the related sub-group of the chart.
                Exec("insert into budje_date (salmali,sabt_pishnahadi,code_a,code_sh,code_b,code_da,code_dy) values (@y,1," & Codes & ")", args:={"@y", y})
                Exec("insert into budje_pishnahadi_daramad (salmali,code_g,code_k,code_m,code_t,code_t2,mab_boje_m,sahm_jari_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,6,1,1,1,1,3000000,100," & Codes & ")", args:={"@y", y})
                Exec("insert into zirgroh_vabaste (salmali,code_groh,code_m,code_m1,code_m2,code_m3,name_m,code_boje,code_a,code_sh,code_b,code_da,code_dy) values (@y,8,1,1,1,1,N'کارکنان رسمی','80111'," & Codes & ")", args:={"@y", y})
                Dim seen = ClickThrough(w.Item("jariMosavab"),
                    Sub(f)
                        Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                        Dim r = g.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(x) Val(x.Cells(6).Value & "") = 7 AndAlso Val(x.Cells(7).Value & "") = 2)
                        If r Is Nothing Then Throw New Exception(String.Join(";", Rows(g).Select(Function(x) String.Join(" ", x))))
                        g.CurrentCell = r.Cells(11)
                        Raise(g, "OnClick", EventArgs.Empty)
                    End Sub,
                    Sub(m)
                        Dim g = Ctl(Of DataGridView)(m, "DataGridView1")
                        g.CurrentCell = g.Rows(0).Cells(3)
                        Typing(g, "3000000")
                    End Sub)
                seen.AddRange(ClickThrough(w.Item("Mosavabekolli"), Sub(f) Press(f, "ButtonSabt"), Sub(s) Press(s, "NewToolStripButton")))
                Dim lines = Query("select code_g,code_k,code_m,code_t,mab_bad,mab_bas,code_h,code_t2 from sanad2 where salmali=@y and" & Unit & " and noe_atf=N'ثبت بودجه مصوب' order by r", args:={"@y", y})
                Dim got = String.Join(";", lines.Rows.Cast(Of DataRow).Select(Function(r) String.Join("/", r.ItemArray.Take(6).Select(Function(v) CDec(v).ToString("0")))))
                Assert.True(got = "6/1/1/1/3000000/0;6/5/1/1/0/3000000", got & " / " & String.Join(" / ", seen))
                ' Each line's code_h is its own account's code, in the digits the company's settings give.
                Using chart As New Form_tarif_hasab()
                    For Each r As DataRow In lines.Rows
                        Assert.Equal(chart.code_hasab(r(0), r(1), r(2), r(3), r(7)), Trim(r(6) & ""))
                    Next
                End Using
                ' Registered, the approved expense window opens locked: Save is off.
                Dim saving As Boolean = True
                seen.AddRange(ClickThrough(w.Item("jariMosavab"), Sub(f) saving = CType(Member(f, "SaveToolStripButton"), ToolStripItem).Enabled))
                Assert.False(saving, String.Join(" / ", seen))
                Clear(y)
            End Using
        Finally
            LeaveVillage(kind)
        End Try
    End Sub

    ' The village's settlement, form 9 (previewed), shows what its revenue line (group 6,
    ' the village's revenue group) received by the date.
    <Fact>
    Public Sub VillageSettlementShowsTheVillageRevenue()
        Dim kind As Integer = set_narmafzar.NoeMali
        Dim lines As DataTable = Nothing
        Dim seen As New List(Of String)
        Try
            Using w = Village()
                Dim y As Integer = set_data.id_salmali
                Clear(y)
                Account(y, "صندوق", 1, 1, 1)
                Account(y, "عوارض", 6, 2, 1, 1)
                Voucher(y, "وصول عوارض", {"101001", 1, 1, 1, 0, 7000, 0}, {"602001001", 6, 2, 1, 1, 0, 7000})
                seen.AddRange(ClickThrough(w.Item("ButtonItem7"),
                    Sub(f)
                        Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                        Press(f, "ToolStripButton4")
                        Ctl(Of ComboBox)(f, "c11").SelectedIndex = 4
                        Press(f, "ToolStripButton9")
                    End Sub,
                    Sub(g)
                        Dim viewer = CType(Member(g, "CrystalReportViewer1"), Control)
                        Dim grids = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) p.Controls.OfType(Of DataGridView)().Single()).ToList()
                        If grids.Count = 1 Then lines = CType(grids(0).DataSource, DataTable)
                        seen.AddRange(viewer.Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Select(Function(i) i.SubItems(0).Text & "=" & i.SubItems(1).Text))
                    End Sub))
                Clear(y)
            End Using
        Finally
            LeaveVillage(kind)
        End Try
        Assert.True(lines IsNot Nothing, "no rows: " & String.Join(" / ", seen))
        Dim got = lines.Rows.Cast(Of DataRow).Select(Function(r) r("code_h_t2").ToString().Trim() & ":" & CDec(r("jam_vosoli")).ToString("0")).ToArray()
        Assert.True({"602001001:7000"}.SequenceEqual(got), String.Join(",", got) & " / " & String.Join(" / ", seen))
    End Sub

    ' The village's credit ledger of a year from 1402 takes its account from the picker
    ' ("انتخاب حساب", ButtonX5) among the kind chosen, here its revenue (group 6), and shows the
    ' approved budget and what was received.
    <Fact>
    Public Sub VillageCreditLedgerPicksItsAccount()
        Dim kind As Integer = set_narmafzar.NoeMali
        Try
            Using w = Village()
                Dim y As Integer = set_data.id_salmali
                Clear(y)
                Account(y, "صندوق", 1, 1, 1)
                Account(y, "عوارض ساختمانی", 6, 1, 1, 1)
                Exec("insert into budje_date (salmali,sabt_mosavab,code_a,code_sh,code_b,code_da,code_dy) values (@y,1," & Codes & ")", args:={"@y", y})
                Exec("insert into boje (salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,sabt_b,code_a,code_sh,code_b,code_da,code_dy) values (@y,6,1,1,1,0,1000000,0,0,'601001001',1," & Codes & ")", args:={"@y", y})
                Voucher(y, "عوارض", {"101001", 1, 1, 1, 0, 250000, 0}, {"601001001", 6, 1, 1, 1, 0, 250000})
                Dim listed As String = ""
                Dim seen = ClickThrough(w.Item("ButtonItem6"),
                    Sub(f)
                        Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
                        Press(f, "ButtonX5")
                        Press(f, "ToolStripButton3")
                    End Sub,
                    Sub(p) Picking(p, "601001001"),
                    Sub(s) listed = String.Join(";", Rows(Ctl(Of DataGridView)(s, "DataGridView1")).Select(Function(r) r(1) & " " & Val(r(5)) & " " & Val(r(6)))))
                Assert.True(listed = " 0 1000000;1 250000 750000", listed & " / " & String.Join(" / ", seen))
                Clear(y)
            End Using
        Finally
            LeaveVillage(kind)
        End Try
    End Sub

    ' The monthly statistics of a village from its revenue head (group 6, approved in
    ' budje_pishnahadi_daramad) to its expense head (group 7, approved in budje_pishnahadi_hazinejari)
    ' compare each budget with what was received or spent.
    <Fact>
    Public Sub VillageStatisticsShowTheApprovedBudget()
        Dim kind As Integer = set_narmafzar.NoeMali
        Try
            Using w = Village()
                Dim y As Integer = set_data.id_salmali
                Clear(y)
                Account(y, "صندوق", 1, 1, 1)
                Account(y, "عوارض ساختمانی", 6, 1, 1, 1)
                Account(y, "درآمد عوارض", 6, 1)
                Account(y, "حقوق کارکنان", 7, 1, 1, 1)
                Account(y, "حقوق و دستمزد", 7, 1)
                Exec("insert into budje_pishnahadi_daramad (salmali,code_g,code_k,code_m,code_t,code_t2,mab_boje_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,6,1,1,1,0,2000000," & Codes & ")", args:={"@y", y})
                Exec("insert into budje_pishnahadi_hazinejari (salmali,code_g,code_k,code_m,code_t,code_t2,mab_mosavab,code_a,code_sh,code_b,code_da,code_dy) values (@y,7,1,1,1,0,1000000," & Codes & ")", args:={"@y", y})
                Voucher(y, "عوارض و حقوق", {"101001", 1, 1, 1, 0, 500000, 0}, {"601001001", 6, 1, 1, 1, 0, 500000}, {"701001001", 7, 1, 1, 1, 250000, 0}, {"101001", 1, 1, 1, 0, 0, 250000})
                Dim listed As String = ""
                Dim head = Function(code As String) CType(Sub(p As Form) Choose(Ctl(Of DataGridView)(p, "DataGridView1"), Function(r) r.Cells(0).Value.ToString().Trim() = code), Action(Of Form))
                Dim seen = ClickThrough(w.Item("ButtonItem13"),
                    Sub(f)
                        Ctl(Of ComboBox)(f, "ComboBox3").SelectedIndex = 15
                        Press(f, "ButtonX5")
                        Press(f, "ButtonX1")
                        Press(f, "ToolStripButton3")
                    End Sub,
                    head("601"), head("701"),
                    Sub(s)
                        Press(s, "ButtonX1")
                        listed = String.Join(";", Rows(Ctl(Of DataGridView)(s, "DataGridView1")).Select(Function(r) String.Join(" ", r.Take(6))).OrderBy(Function(r) r))
                    End Sub)
                Assert.True(listed = "601 درآمد عوارض 2000000 500000 1500000 25.00;701 حقوق و دستمزد 1000000 250000 750000 25.00", listed & " / " & String.Join(" / ", seen))
                Clear(y)
            End Using
        Finally
            LeaveVillage(kind)
        End Try
    End Sub

    ' An amount typed into the supplement ("ثبت متمم بودجه") adds to the approved budget
    ' that the credit ledger shows remaining.
    <Fact>
    Public Sub SupplementAddsToTheRemainingBudget()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Clear(y)
            Account(y, "صندوق", 1, 1, 1)
            Account(y, "حقوق کارکنان", 8, 1, 1, 1)
            Exec("insert into budje_date (salmali,sabt_mosavab,code_a,code_sh,code_b,code_da,code_dy) values (@y,1," & Codes & ")", args:={"@y", y})
            ' The approved line, its simple budget not locked (sabt_b 0) while the supplement is typed.
            Exec("insert into boje (salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,sabt_b,code_a,code_sh,code_b,code_da,code_dy) values (@y,8,1,1,1,0,1000000,0,0,'801001001',0," & Codes & ")", args:={"@y", y})
            Voucher(y, "حقوق", {"801001001", 8, 1, 1, 1, 250000, 0}, {"101001", 1, 1, 1, 0, 0, 250000})
            Dim seen = ClickThrough(w.Item("ثبتمتممبودجهToolStripMenuItem"),
                Sub(f)
                    Ctl(Of Control)(f, "ComboBoxEx1").Text = Member(f, "ComboItem2").Text
                    Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                    g.CurrentCell = g.Rows(0).Cells(2)
                    Typing(g, "200000")
                End Sub)
            Dim listed As String = ""
            seen.AddRange(ClickThrough(w.Item("ButtonItem6"),
                Sub(f)
                    Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                    Key(Ctl(Of Control)(f, "TextBox5"), Keys.F1)
                    Press(f, "ToolStripButton3")
                End Sub,
                Sub(p) Picking(p, "801001001"),
                Sub(s)
                    Press(s, "ButtonX1")
                    listed = String.Join(";", Rows(Ctl(Of DataGridView)(s, "DataGridView1")).Select(Function(r) Val(r(1)) & " " & Val(r(5)) & " " & Val(r(6))))
                End Sub))
            Assert.True(listed = "0 0 1200000;1 250000 950000", listed & " / " & String.Join(" / ", seen))
            Clear(y)
        End Using
    End Sub

    ' "برآورد هزینه های عمرانی" (the civil-works proposal, Form_Budget_Pishnahadi_Hazine_Omrani99
    ' from 1399 on): a project registered in the proposal, picked with New (F2) and "همه" in the
    ' picker, has its registration taken back with "برگشت ثبت - F8" and answering Yes, so it is open
    ' for editing again and stays unregistered when the window closes; its address is kept.
    <Fact>
    Public Sub RegisteredProjectIsTakenBack()
        Dim kind As Integer = set_narmafzar.NoeMali
        set_narmafzar.NoeMali = 1
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim del As String = "delete from budje_date where salmali=@y and" & Unit & "; delete from budje_pishnahadi_hazineomrani where salmali=@y and" & Unit & "; delete from zirgroh_vabaste where salmali=@y and code_groh=9 and code_da='0' and code_dy='0'"
                Exec(del, args:={"@y", y})
                Exec("insert into zirgroh_vabaste (salmali,code_groh,code_m,code_m1,code_m2,code_m3,code_boje,name_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,9,3,0,0,0,'903',N'تملک',@c),(@y,9,3,1,0,0,'903001',N'عمران شهری',@c),(@y,9,3,1,1,1,'903001001001',N'پروژه آزمون',@c)".Replace("@c", Codes), args:={"@y", y})
                Exec("insert into budje_pishnahadi_hazineomrani (salmali,code_g,code_k,code_m,code_t,code_t2,pi_address,pi_sabt,code_a,code_sh,code_b,code_da,code_dy) values (@y,9,3,1,1,1,N'خیابان آزمون',1," & Codes & ")", args:={"@y", y})
                Dim before As Boolean = False, after As Boolean = False
                Dim seen = ClickThrough(w.Item("OmraniPishnahadi"),
                    Sub(f)
                        Press(f, "ToolStripButton6")
                        before = CType(Member(f, "SaveToolStripButton"), ToolStripItem).Enabled
                        Press(f, "ToolStripButton1")
                        after = CType(Member(f, "SaveToolStripButton"), ToolStripItem).Enabled
                    End Sub,
                    Sub(p) PickProject(p, "903001001001"))
                Dim saved = Query("select pi_sabt, pi_address from budje_pishnahadi_hazineomrani where salmali=@y and code_g=9 and code_t2=1 and" & Unit, args:={"@y", y})
                Assert.True(saved.Rows.Count = 1, String.Join(" / ", seen))
                Assert.True("False/True/False/خیابان آزمون" = before & "/" & after & "/" & saved.Rows(0)(0).ToString() & "/" & saved.Rows(0)(1).ToString().Trim(),
                            before & "/" & after & "/" & saved.Rows(0)(0).ToString() & "/" & saved.Rows(0)(1).ToString() & " / " & String.Join(" / ", seen))
                Exec(del, args:={"@y", y})
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub

    ' The civil-works proposal's picker (New, "همه", the project's row and its button).
    Private Shared Sub PickProject(p As Form, code_h As String)
        Ctl(Of ComboBox)(p, "cm1").SelectedIndex = 0
        Dim grid = Ctl(Of DataGridView)(p, "DataGridView1")
        Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(0).Value & "") = code_h)
        Raise(grid, "OnCellMouseDown", New DataGridViewCellMouseEventArgs(1, row.Index, 1, 1, New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0)))
        grid.CurrentCell = row.Cells(1)
        Press(p, "ToolStripButton1")
    End Sub

    ' In the civil-works proposal a project is picked and then another one in its place (New each
    ' time); once the window is closed no lock of this user is left on either, so another user
    ' can open the first project again.
    <Fact>
    Public Sub ProjectPickedBeforeAnotherIsNotLeftLocked()
        Dim kind As Integer = set_narmafzar.NoeMali
        set_narmafzar.NoeMali = 1
        Try
            Using w = AccountingWindow.Open()
                Dim y As Integer = set_data.id_salmali
                Dim del As String = "delete from budje_date where salmali=@y and" & Unit & "; delete from budje_pishnahadi_hazineomrani where salmali=@y and" & Unit & "; delete from zirgroh_vabaste where salmali=@y and code_groh=9 and code_da='0' and code_dy='0'"
                Exec(del, args:={"@y", y})
                Exec("insert into zirgroh_vabaste (salmali,code_groh,code_m,code_m1,code_m2,code_m3,code_boje,name_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,9,3,0,0,0,'903',N'تملک',@c),(@y,9,3,1,0,0,'903001',N'عمران شهری',@c),(@y,9,3,1,1,1,'903001001001',N'پروژه یکم',@c),(@y,9,3,1,1,2,'903001001002',N'پروژه دوم',@c)".Replace("@c", Codes), args:={"@y", y})
                Dim shown As String = ""
                Dim seen = ClickThrough(w.Item("OmraniPishnahadi"),
                    Sub(f)
                        Press(f, "ToolStripButton6")
                        Press(f, "ToolStripButton6")
                        shown = Ctl(Of Control)(f, "t3").Text
                    End Sub,
                    Sub(p) PickProject(p, "903001001001"),
                    Sub(p) PickProject(p, "903001001002"))
                Dim locks = Query("select code from FrmFlag where CodeKarbar=@k and FrmName like 'Form_Budget_Pishnahadi_Hazine_Omrani99%'", sys:=True, args:={"@k", set_data.code})
                Assert.True("پروژه دوم" = shown.Trim() AndAlso locks.Rows.Count = 0, shown & " / locks " & String.Join(",", locks.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString())) & " / " & String.Join(" / ", seen))
                Exec(del, args:={"@y", y})
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub
End Class
