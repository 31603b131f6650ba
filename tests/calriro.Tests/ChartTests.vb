Imports calriro

' The chart of accounts and the related (floating) accounts, from the accounting window.
Public Class ChartTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' "تعریف سرفصل حساب ها" opens on the year's account groups and closes again.
    <Fact>
    Public Sub ChartOpensOnTheGroupsAndCloses()
        Dim main = MainWindow()
        Dim shown As Form = Nothing
        Try
            Exec("delete from goroh_hasab where salmali=@y and code_dy='0'", args:={"@y", Year})
            Exec("insert into goroh_hasab (salmali,code_g,name_g,noe_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,N'دارایی ها',N'دائم','0','0','0','0','0')", args:={"@y", Year})
            Dim groups As New List(Of String)
            Working(Item(main, "تعریفسرفصلهایحسابداریToolStripMenuItem"), "Form_tarif_hasab",
                    Sub(f)
                        shown = f
                        groups.AddRange(Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value & ":" & Trim(r.Cells(1).Value & ""))))
                    End Sub)
            Assert.Equal({"1:دارایی ها"}, groups)
            Assert.False(shown.Visible)
        Finally
            Leave(main)
        End Try
    End Sub
    ' On the second-level detail tab, "آدرس" keeps the address under the account typed there: its
    ' ledger, its detail and its own code (m, t1, t2), as deleting the account looks for it.
    <Fact>
    Public Sub SecondLevelDetailAddressIsKeptUnderItsAccount()
        Dim main = MainWindow()
        Try
            Account(Year, "حساب آزمون", 1, 1, 1, 2)
            Exec("delete from AddressAll where g=1 and k=1 and code_dy='0'")
            Dim seen = Working(Item(main, "تعریفسرفصلهایحسابداریToolStripMenuItem"), "Form_tarif_hasab",
                               Sub(f)
                                   For Each level In {({"DataGridView1", 1}), ({"DataGridView2", 1}), ({"DataGridView3", 1}), ({"DataGridView4", 2})}
                                       Choose(Ctl(Of DataGridView)(f, CStr(level(0))), Function(r) Val(r.Cells(0).Value & "") = CInt(level(1)))
                                   Next
                                   TypeIn(f, "TextBoxX1", "3")
                                   Working(New Action(Sub() Raise(Ctl(Of Control)(f, "Address"), "OnClick", EventArgs.Empty)), "Form_AddressAll",
                                           Sub(a)
                                               TypeIn(a, "te1", "نشانی آزمون")
                                               Press(a, "ButtonSabt")
                                           End Sub)
                               End Sub)
            Dim saved = Query("select m,t1,t2 from AddressAll where g=1 and k=1 and name=N'نشانی آزمون' and salmali=@y and code_dy='0'", args:={"@y", Year})
            Assert.True(saved.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"1", "2", "3"}, saved.Rows(0).ItemArray.Select(Function(v) CStr(Val(v.ToString()))).ToArray())
        Finally
            Exec("delete from AddressAll where g=1 and k=1 and code_dy='0'")
            Leave(main)
        End Try
    End Sub
    ' With cost centres turned on in the settings, "تعریف مراکز هزینه" opens the related accounts
    ' on the year's groups; double clicking a group and typing a sub-group saves it under that
    ' group in the organisation's years.
    <Fact>
    Public Sub RelatedSubGroupIsSavedUnderItsGroup()
        Dim main = CostCentresOn()
        Try
            Exec("delete from groh_vabaste where code_m=71 and code_dy='0'; delete from zirgroh_vabaste where code_groh=71 and code_dy='0'")
            Exec("insert into groh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,71,N'پیمانکاران','',0,'0','0','0','0','0')", args:={"@y", Year})
            Dim groups As New List(Of String)
            Dim seen = Working(Item(main, "تعریفمراکزهزینهToolStripMenuItem"), "Form_tarif_hasab_Vabaste",
                               Sub(f)
                                   Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
                                   groups.AddRange(grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value & ":" & Trim(r.Cells(1).Value & ""))))
                                   Dim row = grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Val(r.Cells(0).Value & "") = 71)
                                   grid.CurrentCell = row.Cells(0)
                                   Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(0, row.Index))
                                   Ctl(Of Control)(f, "TextBox1").Text = "3"
                                   Ctl(Of Control)(f, "TextBox2").Text = "پیمانکار آزمون"
                                   Click(Item(f, "SaveToolStripButton"))
                               End Sub)
            Assert.Contains("71:پیمانکاران", groups)
            Dim saved = Query("select salmali,name_m from zirgroh_vabaste where code_groh=71 and code_m=3 and code_dy='0'")
            Assert.True(saved.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({CStr(Year), "پیمانکار آزمون"}, saved.Rows(0).ItemArray.Select(Function(v) v.ToString().Trim()).ToArray())
        Finally
            Leave(main)
        End Try
    End Sub
    ' The list's choice "غیر فعال" (c1) shows the inactive groups only, "فعال" the others.
    <Fact>
    Public Sub InactiveRelatedGroupsAreListedApart()
        Dim main = CostCentresOn()
        Try
            Exec("delete from groh_vabaste where code_m in (72,73) and code_dy='0'")
            For Each g In {({72, 0}), ({73, 1})}
                Exec("insert into groh_vabaste (salmali,code_m,name_m,sharh,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,@m,N'گروه',N'',@g,'0','0','0','0','0')", args:={"@y", Year, "@m", g(0), "@g", g(1)})
            Next
            Dim shown As New List(Of String)
            Working(Item(main, "تعریفمراکزهزینهToolStripMenuItem"), "Form_tarif_hasab_Vabaste",
                    Sub(f)
                        For Each choice In {1, 0}
                            Ctl(Of ComboBox)(f, "c1").SelectedIndex = choice
                            shown.Add(String.Join(",", Ctl(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) Val(r.Cells(0).Value & "")).Where(Function(c) c = 72 Or c = 73)))
                        Next
                    End Sub)
            Assert.Equal({"73", "72"}, shown)
        Finally
            Exec("delete from groh_vabaste where code_m in (72,73) and code_dy='0'")
            Leave(main)
        End Try
    End Sub

    ' A ledger account that payroll uses (here a branch's account, p_shobe) and that is not yet a
    ' related account is refused by "حساب وابسته" (ButtonX4 on the ledger accounts' tab): the
    ' message is shown and the accounts' linking window does not open.
    <Fact>
    Public Sub LedgerAccountUsedInPayrollIsNotLinked()
        Dim main = CostCentresOn()
        Try
            Account(Year, "صندوق پرداخت", 1, 1, 5)
            Exec("delete from p_shobe where code_g=1 and code_k=1 and code_m=5 and code_dy='0'")
            Exec("insert into p_shobe (code_shobe,name_shobe,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy) values ('1',N'شعبه آزمون',1,1,5,0,0,'0','0','0','0','0')")
            Dim seen = Working(Item(main, "تعریفسرفصلهایحسابداریToolStripMenuItem"), "Form_tarif_hasab",
                               Sub(f)
                                   Choose(Ctl(Of DataGridView)(f, "DataGridView1"), Function(r) Val(r.Cells(0).Value & "") = 1)
                                   Choose(Ctl(Of DataGridView)(f, "DataGridView2"), Function(r) Val(r.Cells(0).Value & "") = 1)
                                   TypeIn(f, "TextBoxX1", "5")
                                   Press(f, "ButtonX4")
                               End Sub)
            Assert.True(seen.Any(Function(m) m.Contains("در سیستم حقوق دستمزد استفاده شده است")) And Not seen.Any(Function(m) m.StartsWith("Form_tarif_hasab_Ertebat_Vabaste")), String.Join(" / ", seen))
        Finally
            Exec("delete from p_shobe where code_g=1 and code_k=1 and code_m=5 and code_dy='0'")
            Leave(main)
        End Try
    End Sub

    ' Copying a second-level detail account (Form_Ep_Copy) with "account and its sub-accounts" and
    ' "merge with existing accounts" onto a detail that already holds its code (twice) renames
    ' those accounts after the copied one, under the detail typed as the target.
    <Fact>
    Public Sub CopiedDetailAccountRenamesTheOnesOfItsCodeUnderTheTarget()
        Account(Year, "حساب مبدا", 5, 4, 1, 1, 5)
        Account(Year, "حساب مقصد", 5, 4, 2, 1, 5)
        Exec("insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,5,4,2,1,5,N'حساب مقصد','504002001005','0','0','0','0','0')", args:={"@y", Year})
        Exec("delete from sanad2 where salmali=@y and code_g=5 and code_k=4 and code_dy='0'", args:={"@y", Year})
        Dim f As New Form_Ep_Copy
        Try
            For Each b In {"t1:5", "t2:4", "t3:1", "t4:1", "t5:5", "t8:5", "t9:4", "t10:2", "t11:1", "t12:5"}
                TypeIn(f, b.Split(":"c)(0), b.Split(":"c)(1))
            Next
            Ctl(Of RadioButton)(f, "r4").Checked = True
            Ctl(Of RadioButton)(f, "r5").Checked = True
            Dim seen = AnsweringYes(Sub() Invoke(f, "shoro"))
            Dim names = Query("select name_t2 from tafsili_hasab2 where salmali=@y and code_g=5 and code_k=4 and code_m=2 and code_t=1 and code_t2=5 and code_dy='0'", args:={"@y", Year})
            Assert.True("حساب مبدا/حساب مبدا" = String.Join("/", names.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim())), String.Join("/", names.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString())) & " / " & String.Join(" / ", seen))
        Finally
            f.Dispose()
            Exec("delete from tafsili_hasab2 where salmali=@y and code_g=5 and code_k=4 and code_dy='0'; delete from tafsili_hasab where salmali=@y and code_g=5 and code_k=4 and code_dy='0'", args:={"@y", Year})
        End Try
    End Sub

    ' The accounting window after cost centres (related accounts) are turned on in its settings.
    Private Function CostCentresOn() As Form_Main_mali_a1
        Dim main = MainWindow()
        Working(Item(main, "تعToolStripMenuItem"), "Form_Tanzimat1", Sub(f) If Not Ctl(Of CheckBox)(f, "c1").Checked Then Raise(Ctl(Of Control)(f, "c1"), "OnClick", EventArgs.Empty))
        Leave(main)
        Return MainWindow()
    End Function
End Class
