Imports calriro

' Account-code maintenance (امکانات > تعویض کد حسابها, Form_Ep_Taviz_Cod_V2).
Public Class CodeMaintenanceTests
    Public Sub New()
        SignedIn.Connect()
    End Sub


    ' The first tab turns a ledger account into a dependent of another account: the ledger's
    ' voucher lines move to the target account under a new sub-group named after the ledger.
    <Fact>
    Public Sub LedgerAccountBecomesADependentOfAnother()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Account(y, "صندوق", 2, 1, 1)
            Account(y, "تنخواه", 2, 1, 2)
            Exec("delete from groh_vabaste where salmali=@y and code_dy='0'; delete from zirgroh_vabaste where salmali=@y and code_dy='0'; delete from ertabat_zirgroh_vabaste where salmali=@y and code_dy='0'", args:={"@y", y})
            Exec("insert into groh_vabaste (salmali,code_m,name_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,5,N'تنخواه داران','0','0','0','0','0')", args:={"@y", y})
            Exec("delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Exec("insert into sanad2 (salmali,code_s,r,code_g,code_k,code_m,code_t,code_t2,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,1,2,1,2,0,0,500,0,'0','0','0','0','0')", args:={"@y", y})
            Dim seen = ClickThrough(w.Item("تعویضToolStripMenuItem"),
                Sub(f)
                    Ctl(Of RadioButton)(f, "r1").Checked = True
                    For Each b In {"t1:2", "t2:1", "t3:2", "t8:2", "t9:1", "t10:1", "t13:5"}
                        TypeIn(f, b.Split(":"c)(0), b.Split(":"c)(1))
                    Next
                    Press(f, "ButtonX1")
                End Sub)
            Dim line = Query("select code_g,code_k,code_m,code_goroh,code_zirgoroh from sanad2 where salmali=@y and code_s=1 and code_dy='0'", args:={"@y", y})
            Assert.True("2/1/1/5" = String.Join("/", line.Rows(0).ItemArray.Take(4)), String.Join(" / ", seen))
            Assert.Equal("تنخواه", Query("select name_m from zirgroh_vabaste where salmali=@y and code_groh=5 and code_m=@z and code_dy='0'", args:={"@y", y, "@z", line.Rows(0)("code_zirgoroh")}).Rows(0)(0).ToString().Trim())
            Assert.Equal(0, Query("select * from moein_hasab where salmali=@y and code_g=2 and code_k=1 and code_m=2 and code_dy='0'", args:={"@y", y}).Rows.Count)
        End Using
    End Sub

    ' The second tab moves every use of one account to another; F1 in either box opens the account
    ' search, whose chosen row fills that box.
    <Fact>
    Public Sub AccountsChosenInTheSearchAreSwappedInVouchers()
        Using w = AccountingWindow.Open()
            Dim y As Integer = set_data.id_salmali
            Account(y, "صندوق", 2, 1, 1)
            Account(y, "تنخواه", 2, 1, 2)
            Exec("delete from sanad2 where salmali=@y and code_dy='0'", args:={"@y", y})
            Exec("insert into sanad2 (salmali,code_s,r,code_g,code_k,code_m,code_t,code_t2,code_goroh,code_zirgoroh,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,1,2,1,2,0,0,0,0,500,0,'0','0','0','0','0')", args:={"@y", y})
            Dim pick = Function(m As Integer) CType(Sub(s As Form)
                                                                  Choose(Ctl(Of DataGridView)(s, "DataGridView1"), Function(r) Bound(r, "code_g") = "2" AndAlso Bound(r, "code_m") = m.ToString())
                                                              End Sub, Action(Of Form))
            Dim seen = ClickThrough(w.Item("تعویضToolStripMenuItem"),
                Sub(f)
                    SetMember(Member(f, "TabControl1"), "SelectedTabIndex", 1)
                    Key(Ctl(Of Control)(f, "TA1"), Keys.F1)
                    Key(Ctl(Of Control)(f, "TA3"), Keys.F1)
                    Press(f, "ButtonX3")
                End Sub, pick(2), pick(1))
            Assert.True(1 = CInt(Query("select code_m from sanad2 where salmali=@y and code_s=1 and code_dy='0'", args:={"@y", y}).Rows(0)(0)), String.Join(" / ", seen))
        End Using
    End Sub
End Class
