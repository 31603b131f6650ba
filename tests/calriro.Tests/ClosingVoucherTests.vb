Imports calriro

' The year's closing voucher (Form_Sanad_Ekhtetamy) through "سند اختتامیه".
Public Class ClosingVoucherTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' "محاسبه" lists each account's balance on the opposite side; "ثبت" writes them as the closing
    ' voucher (noe 2), after which the year is closed; the voucher window shows it from its button.
    <Fact>
    Public Sub ClosingVoucherClosesTheBalances()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Account(y, "صندوق", 1, 1, 1)
            Account(y, "سرمایه", 3, 1, 1)
            Exec("insert into sanad1 (salmali,code_s,date_s,sharh,sabt_m,sabt_g,taraz,noe,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@d,N'افتتاح',1,0,1,0,'0','0','0','0','0')", args:={"@y", y, "@d", set_data.date_roze})
            For Each l In {({1, 101001, 1, 9000, 0}), ({2, 301001, 3, 0, 9000})}
                Exec("insert into sanad2 (salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,@r,@h,@g,1,1,0,0,@b,@c,'0','0','0','0','0')",
                     args:={"@y", y, "@r", l(0), "@h", l(1).ToString(), "@g", l(2), "@b", l(3), "@c", l(4)})
            Next
            ' The closed year is opened again for the tests after this one: its vouchers go.
            Try
                Dim listed As String = ""
                Dim shown As String = ""
                Dim seen = ClickThrough(w.Item("سنداختتامیهToolStripMenuItem"),
                    Sub(f)
                        Press(f, "ToolStripButton3")
                        listed = String.Join(";", Rows(Ctl(Of DataGridView)(f, "DataGridView1")).Select(Function(r) r(0) & " " & r(1) & " " & Val(r(2)) & " " & Val(r(3))))
                        Press(f, "SaveToolStripButton")
                        Press(f, "ButtonX3")
                    End Sub,
                    Sub(v) shown = Ctl(Of Control)(v, "TextBox1").Text)
                Assert.Equal("101001 صندوق 0 9000;301001 سرمایه 9000 0", listed)
                Dim lines = Query("select d.code_h, d.mab_bad, d.mab_bas from sanad2 d join sanad1 s on s.salmali=d.salmali and s.code_s=d.code_s and s.code_dy=d.code_dy where s.noe=2 and s.code_s=2 and s.salmali=@y and s.code_dy='0' order by d.r", args:={"@y", y})
                Assert.True(lines.Rows.Count = 2, String.Join(" / ", seen))
                Assert.Equal({"101001 0 9000", "301001 9000 0"}, lines.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim() & " " & CDec(r(1)).ToString("0") & " " & CDec(r(2)).ToString("0")).ToArray())
                Assert.Equal("2", shown)
            Finally
                Exec("delete from sanad1 where salmali=@y and code_dy='0'; delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            End Try
        End Using
    End Sub
End Class
