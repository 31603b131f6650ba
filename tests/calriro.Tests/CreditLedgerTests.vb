Imports calriro

' The credit ledgers written from their callers through "دفتر اعتبارات": an
' approved budget line of 1,000,000 and a registered voucher spending 250,000 of it.
Public Class CreditLedgerTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    Private Shared Sub Seed(y As Integer)
        Exec("delete from budje_date where salmali=@y and code_dy='0'; delete from boje where salmali=@y and code_dy='0'; delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
        Account(y, "صندوق", 1, 1, 1)
        Account(y, "حقوق کارکنان", 8, 1, 1, 1)
        Exec("insert into budje_date (salmali,sabt_mosavab,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,'0','0','0','0','0')", args:={"@y", y})
        Exec("insert into boje (salmali,code_g,code_k,code_m,code_t,code_t2,mab_m,mab_af,mab_ka,code_h,sabt_b,code_a,code_sh,code_b,code_da,code_dy) values (@y,8,1,1,1,0,1000000,0,0,'801001001',1,'0','0','0','0','0')", args:={"@y", y})
        Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'حقوق',1,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
        For Each l In {({1, "801001001", 8, 1, 250000, 0}), ({2, "101001", 1, 0, 0, 250000})}
            Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,sharh_articl,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,@t,0,N'حقوق فروردین',@b,@c,'0','0','0','0','0')",
                 args:={"@y", y, "@r", l(0), "@h", l(1), "@g", l(2), "@t", l(3), "@b", l(4), "@c", l(5)})
        Next
    End Sub

    ' Outside the villages: the account is picked with F1 and the ledger loads with its button.
    <Fact>
    Public Sub CreditLedgerShowsWhatTheBudgetLineSpent()
        Using w = AccountingWindow.Open()
            Seed(set_data.id_salmali)
            Dim listed As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem6"),
                Sub(f)
                    Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                    Key(Ctl(Of Control)(f, "TextBox5"), Keys.F1)
                    Press(f, "ToolStripButton3")
                End Sub,
                Sub(p) Picking(p, "801001001"),
                Sub(s)
                    Press(s, "ButtonX1")
                    listed = String.Join(";", Ctl(Of DataGridView)(s, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) Val(r.Cells(1).Value & "") & " " & Val(r.Cells(5).Value & "") & " " & Val(r.Cells(6).Value & "")))
                End Sub)
            Assert.True(listed = "0 0 1000000;1 250000 750000", listed & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' A village of a year before 1402, all its expenses: the ledger opens on the budget and what was spent.
    <Fact>
    Public Sub VillageCreditLedgerShowsAllExpenses()
        Dim kind As Integer = set_narmafzar.NoeMali, year As Integer = set_data.salmali
        Try
            Using w = AccountingWindow.Open()
                set_narmafzar.NoeMali = 3
                set_data.salmali = 1401
                Seed(set_data.id_salmali)
                Dim listed As String = "", spent As String = ""
                Dim seen = ClickThrough(w.Item("ButtonItem6"),
                    Sub(f)
                        Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 4
                        Press(f, "ToolStripButton3")
                    End Sub,
                    Sub(s)
                        listed = String.Join(";", Rows(Ctl(Of DataGridView)(s, "DataGridView1")).Select(Function(r) r(1) & " " & r(3) & " " & Val(r(5)) & " " & Val(r(6))))
                        spent = Ctl(Of Control)(s, "TextBoxX7").Text
                    End Sub)
                Assert.True(listed = " مبلغ بودجه مصوب 0 1000000;1 حقوق فروردین 250000 750000", listed & " / " & String.Join(" / ", seen))
                Assert.Equal("250,000", spent)
            End Using
        Finally
            set_narmafzar.NoeMali = kind
            set_data.salmali = year
        End Try
    End Sub

    ' A village's ledger whose account is picked among the voucher lines' accounts and their related
    ' accounts (ButtonX1, "حساب وابسته"): it shows that account's budget and what its line spent.
    <Fact>
    Public Sub VillageCreditLedgerShowsTheAccountPickedWithItsRelatedAccount()
        Dim kind As Integer = set_narmafzar.NoeMali
        Try
            Using w = AccountingWindow.Open()
                set_narmafzar.NoeMali = 3
                Seed(set_data.id_salmali)
                Dim listed As String = "", picked As String = ""
                Dim seen = ClickThrough(w.Item("ButtonItem6"),
                    Sub(f)
                        Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                        Press(f, "ButtonX1")
                        picked = Ctl(Of Control)(f, "TextBox5").Text & " " & Ctl(Of Control)(f, "TextBox6").Text
                        Press(f, "ToolStripButton3")
                    End Sub,
                    Sub(p)
                        Dim g = Ctl(Of DataGridView)(p, "DataGridView1")
                        g.CurrentCell = g.Rows.Cast(Of DataGridViewRow).First(Function(r) Bound(r, "code_h") = "801001001").Cells(0)
                        Press(p, "ToolStripButton1")
                    End Sub,
                    Sub(s) listed = String.Join(";", Rows(Ctl(Of DataGridView)(s, "DataGridView1")).Select(Function(r) r(1) & " " & Val(r(5)) & " " & Val(r(6)))))
                Assert.Equal("801001001 حقوق کارکنان", picked)
                Assert.True(listed = " 0 1000000;1 250000 750000", listed & " / " & String.Join(" / ", seen))
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub

    ' "آمار درآمد و هزینه" of a village: the year's budget of the head picked with its button
    ' against what was spent, the difference and the share.
    <Fact>
    Public Sub VillageMonthlyStatisticsCompareBudgetAndSpending()
        Dim kind As Integer = set_narmafzar.NoeMali
        Try
            Using w = AccountingWindow.Open()
                set_narmafzar.NoeMali = 3
                Seed(set_data.id_salmali)
                Account(set_data.id_salmali, "حقوق و دستمزد", 8, 1)
                Dim listed As String = "", picked As String = ""
                Dim seen = ClickThrough(w.Item("ButtonItem13"),
                    Sub(f)
                        Ctl(Of ComboBox)(f, "ComboBox3").SelectedIndex = 15
                        Press(f, "ButtonX5")
                        picked = Ctl(Of Control)(f, "TextBoxX7").Text & " " & Ctl(Of Control)(f, "TextBoxX3").Text
                        Press(f, "ToolStripButton3")
                    End Sub,
                    Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView1"), Function(r) r.Cells(0).Value.ToString().Trim() = "801"),
                    Sub(s)
                        Press(s, "ButtonX1")
                        listed = String.Join(";", Rows(Ctl(Of DataGridView)(s, "DataGridView1")).Select(Function(r) String.Join(" ", r.Take(6))))
                    End Sub)
                Assert.Equal("801 801", picked)
                Assert.True(listed = "801 حقوق و دستمزد 1000000 250000 750000 25.00", listed & " / " & String.Join(" / ", seen))
            End Using
        Finally
            set_narmafzar.NoeMali = kind
        End Try
    End Sub

    ' Outside the villages the statistics' account range is picked in Form_Entekhabe_Hesab_amar.
    <Fact>
    Public Sub MonthlyStatisticsPickTheirAccountRange()
        Using w = AccountingWindow.Open()
            Seed(set_data.id_salmali)
            Account(set_data.id_salmali, "حقوق و دستمزد", 8, 1)
            Dim picked As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem13"),
                Sub(f)
                    Press(f, "ButtonX5")
                    picked = Ctl(Of Control)(f, "TextBoxX7").Text & " " & Ctl(Of Control)(f, "TextBoxX5").Text
                End Sub,
                Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView1"), Function(r) r.Cells(0).Value.ToString().Trim() = "801"))
            Assert.True(picked = "801 حقوق و دستمزد", picked & " / " & String.Join(" / ", seen))
        End Using
    End Sub
End Class
