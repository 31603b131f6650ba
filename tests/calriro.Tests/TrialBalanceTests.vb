Imports calriro

' The related trial balances written from their callers, through the accounting
' window's side-bar items and Form_Show_Taraz4's load button.
Public Class TrialBalanceTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' A voucher whose lines carry related group 1, sub-group 2 ("پروژه آب").
    Private Shared Sub Seed(y As Integer)
        Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'; delete from zirgroh_vabaste where salmali=@y and code_dy='0'", args:={"@y", y})
        Account(y, "صندوق", 1, 1, 1)
        Account(y, "هزینه", 8, 1, 1)
        Exec("insert into zirgroh_vabaste (salmali,code_groh,code_m,code_m1,code_m2,code_m3,name_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,2,0,0,0,N'پروژه آب','0','0','0','0','0')", args:={"@y", y})
        Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'هزینه پروژه',1,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
        For Each l In {({1, 801001, 8, 6000, 0}), ({2, 101001, 1, 0, 6000})}
            Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,code_mh,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,0,0,0,1,2,0,0,0,@b,@c,'0','0','0','0','0')",
                 args:={"@y", y, "@r", l(0), "@h", l(1).ToString(), "@g", l(2), "@b", l(3), "@c", l(4)})
        Next
    End Sub

    ' "تراز حسابهای وابسته": the related group's movement and balance over the year's vouchers.
    <Fact>
    Public Sub RelatedAccountsBalanceByGroup()
        Using w = AccountingWindow.Open()
            Seed(set_data.id_salmali)
            Dim listed As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem44"),
                Sub(f)
                    Ctl(Of ComboBox)(f, "ComboBox29").SelectedIndex = 2
                    Press(f, "ToolStripButton3")
                End Sub,
                Sub(t)
                    Press(t, "ButtonX1")
                    listed = String.Join(";", Rows(Ctl(Of DataGridView)(t, "DataGridView1")).Select(Function(r) r(0) & " " & r(1) & " " & Val(r(2)) & " " & Val(r(3))))
                End Sub)
            Assert.True(listed = "12 پروژه آب 6000 6000", listed & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' "تراز حساب وابسته" at ledger level: each ledger account by its related group.
    <Fact>
    Public Sub LedgerAccountsBalanceByRelatedGroup()
        Using w = AccountingWindow.Open()
            Seed(set_data.id_salmali)
            Dim listed As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem18"),
                Sub(f)
                    Ctl(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                    Press(f, "ToolStripButton3")
                End Sub,
                Sub(t)
                    Press(t, "ButtonX1")
                    listed = String.Join(";", Rows(Ctl(Of DataGridView)(t, "DataGridView1")).Select(Function(r) r(0) & " " & Val(r(2)) & " " & Val(r(3))))
                End Sub)
            Assert.True(listed = "101001 0 6000;801001 6000 0", listed & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' "تراز کل": F1 in the account box lists the general accounts (the picker asks each screen that
    ' may have opened it, the comparative report's Form_MororHesab2 among them, whose noe is a
    ' number) and the chosen one fills the box.
    <Fact>
    Public Sub GeneralTrialBalancePicksItsAccountWithF1()
        Using w = AccountingWindow.Open()
            Seed(set_data.id_salmali)
            Account(set_data.id_salmali, "هزینه های جاری", 8, 1)
            Dim listed As String = ""
            Dim picked As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem25"),
                Sub(f)
                    Key(Ctl(Of Control)(f, "TextBox5"), Keys.F1)
                    picked = Ctl(Of Control)(f, "TextBox5").Text & " " & Ctl(Of Control)(f, "TextBox6").Text
                End Sub,
                Sub(p)
                    Dim g = Ctl(Of DataGridView)(p, "DataGridView1")
                    listed = String.Join(";", Rows(g).Select(Function(r) r(0)))
                    Choose(g, Function(r) r.Cells(0).Value.ToString().Trim() = "801")
                End Sub)
            Assert.True(listed.Contains("801"), listed & " / " & String.Join(" / ", seen))
            Assert.Equal("801 هزینه های جاری", picked)
        End Using
    End Sub

    ' "سود و زیان": the income and expense ledgers (groups 6 and 7) with their balances and the surplus.
    <Fact>
    Public Sub IncomeStatementShowsTheSurplus()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "صندوق", 1, 1, 1)
            Account(y, "درآمد عوارض", 6, 1, 1)
            Account(y, "حقوق و دستمزد", 7, 1, 1)
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'عملیات',1,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
            For Each l In {({1, 101001, 1, 6000, 0}), ({2, 601001, 6, 0, 10000}), ({3, 701001, 7, 4000, 0})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,0,0,@b,@c,'0','0','0','0','0')",
                     args:={"@y", y, "@r", l(0), "@h", l(1).ToString(), "@g", l(2), "@b", l(3), "@c", l(4)})
            Next
            Dim listed As String = "", result As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem34"),
                Sub(f)
                    Press(f, "ToolStripButton3")
                    listed = String.Join(";", Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) r(0) & " " & r(1) & " " & Val(r(2)) & " " & Val(r(3))))
                    result = Ctl(Of Control)(f, "TextBox3").Text
                End Sub)
            Assert.True(listed = "601001 درآمد عوارض 10000 0;701001 حقوق و دستمزد 0 4000", listed & " / " & String.Join(" / ", seen))
            Assert.Equal("6,000", result)
        End Using
    End Sub

    ' "دفتر معین": "حذف فیلتر" after choosing the reference-number range puts the ledger back on its
    ' date range, from the year's first voucher date to its last, with the number range off.
    <Fact>
    Public Sub RemovingTheLedgerFilterReturnsToTheDateRange()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Dim first As String = Left(set_data.date_roze, 4) & "/01/15"
            For Each v In {({"1", first, "7"}), ({"2", set_data.date_roze, "9"})}
                Exec("insert into sanad1 (salmali,code_s,Atf,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,@s,@a,@d,N'سند',1,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@s", v(0), "@a", v(2), "@d", v(1)})
            Next
            Dim shown As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem22"),
                Sub(f)
                    Ctl(Of ComboBox)(f, "ComboBox7").SelectedIndex = 1
                    Press(f, "ToolStripButton1")
                    shown = Ctl(Of RadioButton)(f, "RadioButton2").Checked & " " & Ctl(Of Control)(f, "TextBox3").Text & " " & Ctl(Of Control)(f, "TextBox4").Text & " [" & Ctl(Of Control)(f, "TextBox1").Text & "]"
                End Sub)
            Assert.True(shown = "True " & first & " " & set_data.date_roze & " []", shown & " / " & String.Join(" / ", seen))
        End Using
    End Sub

    ' "تراز کل": an amount pasted with its unit into the amount box (paste passes by the key filter)
    ' is no amount bound, so the balance lists every general account of the year's vouchers.
    <Fact>
    Public Sub GeneralTrialBalanceTakesAPastedAmount()
        Using w = AccountingWindow.Open()
            Seed(set_data.id_salmali)
            Dim listed As String = ""
            Dim seen = ClickThrough(w.Item("ButtonItem25"),
                Sub(f)
                    TypeIn(f, "TextBox9", "6000 ریال")
                    Press(f, "ToolStripButton3")
                End Sub,
                Sub(t)
                    Press(t, "ButtonX1")
                    listed = String.Join(";", Rows(Ctl(Of DataGridView)(t, "DataGridView1")).Select(Function(r) String.Join(" ", r)))
                End Sub)
            Assert.True(listed.Contains("101") And listed.Contains("801"), listed & " / " & String.Join(" / ", seen))
        End Using
    End Sub
End Class
