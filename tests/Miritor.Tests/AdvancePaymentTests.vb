Imports Miritor

Partial Public Class PayrollTests
    ' The paid person's advance account picked ("اطلاعات پرسنل", حساب, F1 on its علی الحساب box):
    ' the advance payment lists only people who have one. Picked once for the person.
    Private Shared Function AdvanceAccount(ByVal paid As PaidStaff) As Stage()
        If Query("select code_p from p_ep_hasab where code_p=@p0 and code_dy=@p1 and code_galalhasabh>'0'", paid.Code, Scope).Rows.Count > 0 Then Return {}
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتپرسنلToolStripMenuItem")),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f)
                                                      Field(Of Control)(f, "TextBox1").Text = paid.Code
                                                      Click(f, "ButtonX13")
                                                  End Sub),
                Window(Of C_Frm_Ep_hesab)(Sub(f) Press(f, "t5", Keys.F1)),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) PickAccount(picker, "301001")),
                Window(Of C_Frm_Ep_hesab)(Sub(f)
                                              Click(f, "SaveToolStripButton")
                                              f.Close()
                                          End Sub),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f) f.Close())}
    End Function

    ' "سند پرداخت علی الحساب": the paid person's advance account picked, then a Shahrivar list of
    ' their employment type: the person added in "انتخاب پرسنل" with 5,000,000 typed as their amount, paid in cash from an account picked with
    ' F1 and issued as a new voucher (ثبت). Opened again from the menu and reached by its code, the
    ' staff window shows the person's saved line and the total, and, the voucher being issued, its
    ' buttons and the amount column are locked.
    <Fact>
    Public Sub SavedAdvancePaymentShowsItsLinesWhenOpenedAgain()
        Dim paid As PaidStaff = PaidPerson()
        Dim code As String = "", voucher As String = ""
        Dim lines As String() = {}, total As String = "", open As String = "", amountLocked As Boolean
        Payroll(AdvanceAccount(paid),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سندپرداختعلیالحسابToolStripMenuItem")),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of Control)(f, "t4").Text = CStr(paid.Type)
                                                           Field(Of Control)(f, "t6").Text = CStr(Year)
                                                           Field(Of ComboBox)(f, "c1").SelectedIndex = 5
                                                           Click(f, "ButtonX6")
                                                       End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab_Per)(Sub(f)
                                                               ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 0, paid.Code)
                                                               Click(f, "ButtonX2")
                                                               TypeInto(Field(Of DataGridView)(f, "DataGridView2"), paid.Code, 3, "5000000")
                                                               f.Close()
                                                           End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of ComboBox)(f, "c2").SelectedIndex = 1
                                                           Field(Of Control)(f, "t9").Focus()
                                                           Invoke(f, "Fields_KeyDown", Field(Of Control)(f, "t9"), New KeyEventArgs(Keys.F1))
                                                       End Sub),
                Window(Of Form_entakhab_hasab_asli)(Sub(picker) Pick(picker, "701001")),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f) Click(f, "ToolStripButton10")),
                Window(Of M_Frm_As_Asnad_Riz_Sabt)(Sub(f)
                                                       Click(f, "ToolStripButton15")
                                                       f.Close()
                                                   End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           code = Field(Of Control)(f, "t1").Text
                                                           voucher = Field(Of Control)(f, "t3").Text
                                                           f.Close()
                                                       End Sub),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سندپرداختعلیالحسابToolStripMenuItem")),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of Control)(f, "t1").Text = code
                                                           Click(f, "ButtonX6")
                                                       End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab_Per)(Sub(f)
                                                               lines = Field(Of DataGridView)(f, "DataGridView2").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells(0).Value & "") & " " & Val(r.Cells(3).Value & "")).ToArray()
                                                               total = Field(Of Control)(f, "t7").Text
                                                               open = String.Join(",", {"ButtonX1", "ButtonX2", "ButtonX3", "ButtonX4", "ButtonX5"}.Where(Function(b) Field(Of Control)(f, b).Enabled))
                                                               amountLocked = Field(Of DataGridView)(f, "DataGridView2").Columns(3).ReadOnly
                                                               f.Close()
                                                           End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f) f.Close()))
        Assert.True(Val(voucher) > 0, "no voucher was issued; messages: " & String.Join(" / ", Shown))
        Assert.Equal({paid.Code & " 5000000"}, lines)
        Assert.Equal("5,000,000", total)
        Assert.Equal("", open)
        Assert.True(amountLocked)
    End Sub

    ' A Mehr list of the paid person saved without a voucher ("عدم ثبت سند"), opened again from the
    ' menu by its code and its staff window looked at (which fills the total): Escape closes it.
    <Fact>
    Public Sub AdvancePaymentWithoutVoucherClosesWhenOpenedAgain()
        Dim paid As PaidStaff = PaidPerson()
        Dim code As String = "", total As String = ""
        Payroll(AdvanceAccount(paid),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سندپرداختعلیالحسابToolStripMenuItem")),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of Control)(f, "t4").Text = CStr(paid.Type)
                                                           Field(Of Control)(f, "t6").Text = CStr(Year)
                                                           Field(Of ComboBox)(f, "c1").SelectedIndex = 6
                                                           Click(f, "ButtonX6")
                                                       End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab_Per)(Sub(f)
                                                               ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 0, paid.Code)
                                                               Click(f, "ButtonX2")
                                                               TypeInto(Field(Of DataGridView)(f, "DataGridView2"), paid.Code, 3, "2000000")
                                                               f.Close()
                                                           End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of CheckBox)(f, "CheckBx3").Checked = True
                                                           Click(f, "ToolStripButton10")
                                                           code = Field(Of Control)(f, "t1").Text
                                                           f.Close()
                                                       End Sub),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سندپرداختعلیالحسابToolStripMenuItem")),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of Control)(f, "t1").Text = code
                                                           Click(f, "ButtonX6")
                                                       End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab_Per)(Sub(f)
                                                               total = Field(Of Control)(f, "t7").Text
                                                               f.Close()
                                                           End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f) Invoke(f, "M_Frm_As_Pardakht_alalhasab_KeyDown", f, New KeyEventArgs(Keys.Escape))),
                Window(Of Frm_Main_payroll)(Sub(main) Assert.DoesNotContain(Application.OpenForms.OfType(Of M_Frm_As_Pardakht_alalhasab)(), Function(x) x.Visible)))
        Assert.Equal("2,000,000", total)
        Assert.DoesNotContain("اطلاعات فوق ثبت نشده است", Shown)
    End Sub

    ' An Aban list of the paid person saved without a voucher, then "جدید": the list is empty, as at
    ' Shown (no total, the code and New open), and Escape closes it.
    <Fact>
    Public Sub NewAfterSavedAdvancePaymentGivesAnEmptyListThatCloses()
        Dim paid As PaidStaff = PaidPerson()
        Dim total As String = "", type As String = "", open As Boolean
        Payroll(AdvanceAccount(paid),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "سندپرداختعلیالحسابToolStripMenuItem")),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of Control)(f, "t4").Text = CStr(paid.Type)
                                                           Field(Of Control)(f, "t6").Text = CStr(Year)
                                                           Field(Of ComboBox)(f, "c1").SelectedIndex = 7
                                                           Click(f, "ButtonX6")
                                                       End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab_Per)(Sub(f)
                                                               ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 0, paid.Code)
                                                               Click(f, "ButtonX2")
                                                               TypeInto(Field(Of DataGridView)(f, "DataGridView2"), paid.Code, 3, "3000000")
                                                               f.Close()
                                                           End Sub),
                Window(Of M_Frm_As_Pardakht_alalhasab)(Sub(f)
                                                           Field(Of CheckBox)(f, "CheckBx3").Checked = True
                                                           Click(f, "ToolStripButton10")
                                                           Click(f, "ToolStripButton15")
                                                           total = Field(Of Control)(f, "t8").Text
                                                           type = Field(Of Control)(f, "t4").Text
                                                           open = Field(Of Control)(f, "t1").Enabled AndAlso Field(Of ToolStripItem)(f, "ToolStripButton15").Enabled
                                                           Invoke(f, "M_Frm_As_Pardakht_alalhasab_KeyDown", f, New KeyEventArgs(Keys.Escape))
                                                       End Sub),
                Window(Of Frm_Main_payroll)(Sub(main) Assert.DoesNotContain(Application.OpenForms.OfType(Of M_Frm_As_Pardakht_alalhasab)(), Function(x) x.Visible)))
        Assert.Equal("", total)
        Assert.Equal("", type)
        Assert.True(open)
        Assert.DoesNotContain("اطلاعات فوق ثبت نشده است", Shown)
    End Sub
End Class
