Imports calriro

' The opening voucher (سند افتتاحیه, Form_sanad_aftatahe) of the accounting window.
Public Class OpeningVoucherTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' The previous year is picked, "محاسبه" lists its permanent accounts' balances and "ثبت" writes
    ' them as this year's opening voucher and copies that year's chart; the signed-in user's rights
    ' (set_data.dtab, read by later windows) stay as the sign-in left them.
    <Fact>
    Public Sub OpeningVoucherCarriesThePreviousYearsBalances()
        Const Before As Integer = 9099
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sal_mali where code=@b and code_dy='0'", args:={"@b", Before})
            Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (@b,N'سال قبل آزمون',@s,@p,'0','0','0','0','0')",
                 args:={"@b", Before, "@s", (ThisShamsiYear - 1) & "/01/01", "@p", (ThisShamsiYear - 1) & "/12/29"})
            For Each yr In {y, Before}
                Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'; delete from kol_hasab where salmali=@y and code_dy='0' and code_h in ('101','301')", args:={"@y", yr})
            Next
            Account(Before, "صندوق", 1, 1, 1)
            Account(Before, "سرمایه", 3, 1, 1)
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'آورده',1,0,1,0,'0','0','0','0','0')", args:={"@y", Before, "@d", (ThisShamsiYear - 1) & "/03/01"})
            For Each l In {({1, 101001, 1, 7000, 0}), ({2, 301001, 3, 0, 7000})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_h_m,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@h,@g,1,1,0,0,@b,@c,'0','0','0','0','0')",
                     args:={"@y", Before, "@r", l(0), "@h", l(1).ToString(), "@g", l(2), "@b", l(3), "@c", l(4)})
            Next
            Dim listed As String = ""
            Dim number As String = ""
            Try
                Dim seen = ClickThrough(w.Item("سندافتتاحیهToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "TextBoxX1", set_data.date_roze)
                        Press(f, "ButtonX1")
                        Press(f, "ToolStripButton3")
                        listed = String.Join(";", Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) r(0) & " " & Val(r(2)) & " " & Val(r(3))))
                        Press(f, "SaveToolStripButton")
                        number = Ctl(Of Control)(f, "TextBoxX2").Text
                    End Sub,
                    Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView1"), Function(r) Bound(r, "code") = CStr(Before)),
                    Sub(s) Press(s, "NewToolStripButton"))
                Assert.Equal("101001 7000 0;301001 0 7000", listed)
                Dim lines = Query("select code_h, mab_bad, mab_bas from sanad2 where salmali=@y and code_s=@s and code_dy='0' order by r", args:={"@y", y, "@s", Val(number)})
                Assert.True(lines.Rows.Count = 2, String.Join(" / ", seen))
                Assert.Equal({"101001 7000 0", "301001 0 7000"}, lines.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim() & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0")).ToArray())
                Assert.Equal(2, Query("select * from kol_hasab where salmali=@y and code_dy='0' and code_h in ('101','301')", args:={"@y", y}).Rows.Count)
                Assert.True(set_data.dtab.Columns.Contains("ramze") AndAlso set_data.dtab.Rows(0)("code").ToString().Trim() = "1", "the user's rights row was replaced")
            Finally
                For Each yr In {y, Before}
                    Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", yr})
                Next
                Exec("delete from sal_mali where code=@b and code_dy='0'", args:={"@b", Before})
            End Try
        End Using
    End Sub
    ' The previous year's budget lines (boje) and descriptions (sharh, kept under the unit's code_sha)
    ' are carried into this year with the opening voucher's "ثبت".
    <Fact>
    Public Sub OpeningVoucherCarriesThePreviousYearsBudgetLinesAndDescriptions()
        Const Before As Integer = 9099
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sal_mali where code=@b and code_dy='0'", args:={"@b", Before})
            Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (@b,N'سال قبل آزمون',@s,@p,'0','0','0','0','0')",
                 args:={"@b", Before, "@s", (ThisShamsiYear - 1) & "/01/01", "@p", (ThisShamsiYear - 1) & "/12/29"})
            For Each yr In {y, Before}
                Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'; delete from kol_hasab where salmali=@y and code_dy='0' and code_h in ('101','301'); delete from boje where salmali=@y and code_h='7010203'; delete from sharh where salmali=@y and code_sh='57'", args:={"@y", yr})
            Next
            Account(Before, "صندوق", 1, 1, 1)
            Account(Before, "سرمایه", 3, 1, 1)
            Exec("insert into boje (salmali,code_g,code_k,code_m,code_t,mab_m,mab_af,mab_ka,code_h,fahal,code_a,code_sh,code_b,code_da,code_dy,sabt_b,sabt_m,code_t2) values (@y,7,1,2,3,900,0,0,'7010203',N'جاری','0','0','0','0','0',0,0,0)", args:={"@y", Before})
            Exec("insert into sharh (salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy) values (@y,'57',N'بابت اجاره','0','0','0','0','0')", args:={"@y", Before})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'آورده',1,0,1,0,'0','0','0','0','0')", args:={"@y", Before, "@d", (ThisShamsiYear - 1) & "/03/01"})
            For Each l In {({1, 101001, 1, 7000, 0}), ({2, 301001, 3, 0, 7000})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_h_m,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@h,@g,1,1,0,0,@b,@c,'0','0','0','0','0')",
                     args:={"@y", Before, "@r", l(0), "@h", l(1).ToString(), "@g", l(2), "@b", l(3), "@c", l(4)})
            Next
            Try
                Dim seen = ClickThrough(w.Item("سندافتتاحیهToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "TextBoxX1", set_data.date_roze)
                        Press(f, "ButtonX1")
                        Press(f, "ToolStripButton3")
                        Press(f, "SaveToolStripButton")
                    End Sub,
                    Sub(p) Choose(Ctl(Of DataGridView)(p, "DataGridView1"), Function(r) Bound(r, "code") = CStr(Before)),
                    Sub(s) Press(s, "NewToolStripButton"))
                Dim budget = Query("select code_g,code_k,code_m,code_t,mab_m,fahal from boje where salmali=@y and code_h='7010203' and code_dy='0'", args:={"@y", y})
                Assert.True(budget.Rows.Count = 1, String.Join(" / ", seen))
                Assert.Equal({"7", "1", "2", "3", "0", "جاری"}, budget.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
                Dim described = Query("select sharh from sharh where salmali=@y and code_sh='57' and code_sha='0' and code_dy='0'", args:={"@y", y})
                Assert.Equal({"بابت اجاره"}, described.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim()).ToArray())
            Finally
                For Each yr In {y, Before}
                    Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'; delete from boje where salmali=@y and code_h='7010203'; delete from sharh where salmali=@y and code_sh='57'", args:={"@y", yr})
                Next
                Exec("delete from sal_mali where code=@b and code_dy='0'", args:={"@b", Before})
            End Try
        End Using
    End Sub
    ' F4 in the opening voucher saves as "ثبت" does: in a year whose permanent accounts are closed
    ' (its closing voucher, noe 2) it is refused with the same message, and no voucher is written.
    <Fact>
    Public Sub OpeningVoucherIsNotSavedWithF4InAClosedYear()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'بستن حسابهای دائمی',1,0,1,2,'0','0','0','0','0')", args:={"@y", y, "@d", ThisShamsiYear & "/12/29"})
            Try
                Dim seen = ClickThrough(w.Item("سندافتتاحیهToolStripMenuItem"),
                    Sub(f)
                        TypeIn(f, "TextBoxX1", set_data.date_roze)
                        Raise(Ctl(Of DataGridView)(f, "DataGridView1"), "OnKeyUp", New KeyEventArgs(Keys.F4))
                    End Sub)
                Assert.True(seen.Contains("حسابهای دائمی بسته شده است"), String.Join(" / ", seen))
                Assert.Equal(1, Query("select code_s from sanad1 where salmali=@y and code_dy='0'", args:={"@y", y}).Rows.Count)
            Finally
                Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            End Try
        End Using
    End Sub
End Class
