Imports Miritor

Partial Public Class PayrollTests
    ' An account of the whole chart picked in the account picker: "همه حسابها" ticked (the picker
    ' shows the personnel costs alone until it is), then the account's row double-clicked.
    Private Shared Sub PickAccount(ByVal picker As Form_entakhab_hasab_asli_vabaste12, ByVal code As String)
        Dim all As CheckBox = Field(Of CheckBox)(picker, "CheckBox22")
        all.Checked = True
        Invoke(picker, "CheckBox22_Click", all, EventArgs.Empty)
        Pick(picker, code)
    End Sub

    ' "سند حقوق" of the paid person's Farvardin: their payable account chosen ("اطلاعات پرسنل",
    ' حساب, 301001), the voucher loaded (بارگذاری) and issued as a new voucher (ثبت).
    Private Shared Function PayrollVoucher(ByVal paid As PaidStaff) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتپرسنلToolStripMenuItem")),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f)
                                                      Field(Of Control)(f, "TextBox1").Text = paid.Code
                                                      Click(f, "ButtonX13")
                                                  End Sub),
                Window(Of C_Frm_Ep_hesab)(Sub(f) Press(f, "t1", Keys.F1)),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) PickAccount(picker, "301001")),
                Window(Of C_Frm_Ep_hesab)(Sub(f)
                                              Click(f, "SaveToolStripButton")
                                              f.Close()
                                          End Sub),
                Window(Of C_Frm_Etlate_persnel12)(Sub(f) f.Close()),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "sanadeHogog")),
                Window(Of M_Frm_As_Asnad_Riz)(Sub(f)
                                                  Field(Of Control)(f, "t1").Text = CStr(paid.Type)
                                                  Field(Of Control)(f, "t3").Text = CStr(Year)
                                                  Field(Of ComboBox)(f, "c2").SelectedIndex = 0
                                                  Click(f, "ToolStripButton2")
                                              End Sub),
                Window(Of M_Frm_As_Asnad_Riz)(Sub(f) Click(f, "ToolStripButton10")),
                Window(Of M_Frm_As_Asnad_Riz_Sabt)(Sub(f)
                                                       Click(f, "ToolStripButton15")
                                                       f.Close()
                                                   End Sub),
                Window(Of M_Frm_As_Asnad_Riz)(Sub(f) f.Close())}
    End Function

    ' The lines the paid person's Farvardin voucher stored, summed per account, debits first.
    Private Shared Function VoucherLines(ByVal paid As PaidStaff) As DataTable
        Dim noe As String = "shr_" & Year & "_01_" & paid.Type
        Dim lines As DataTable = Query("select code_s,code_g,code_k,code_m,sum(mab_bad) bad,sum(mab_bas) bas from sanad2 where noe_atf=@p0 and code_dy=@p1 group by code_s,code_g,code_k,code_m order by code_g desc,code_k,code_m", noe, Scope)
        Assert.True(lines.Rows.Count > 0, "no voucher was stored; messages: " & String.Join(" / ", Shown))
        Return lines
    End Function

    ' Each line as "group,kol,moein,debit,credit".
    Private Shared Function Booked(ByVal lines As DataTable) As String()
        Return lines.Rows.Cast(Of DataRow)().Select(Function(r) String.Join(",", {1, 2, 3, 4, 5}.Select(Function(c) CDec(r(c)).ToString("0")))).ToArray()
    End Function

    ' "سند حقوق" of a person paid above the tax threshold, once the tax (مالیات) has its account
    ' picked with F1 on "معرفی کسورات"'s first tab (اصلاح, then ثبت): the voucher balances, and its
    ' tax line credits that account with the tax computed.
    <Fact>
    Public Sub TaxIsBookedToTheAccountPickedForIt()
        Dim paid As PaidStaff = PaidAt(40000000D)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکسوراتToolStripMenuItem1")),
                Window(Of D_Frm_Av_marefi_Kosorat1)(Sub(f)
                                                        Tab(f, "TabControl2", "TabItem1")
                                                        ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, "مالیات")
                                                        Click(f, "editToolStripButton")
                                                        Press(f, "TextBoxX3", Keys.F1)
                                                    End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) PickAccount(picker, "301002")),
                Window(Of D_Frm_Av_marefi_Kosorat1)(Sub(f)
                                                        Click(f, "SaveToolStripButton")
                                                        f.Close()
                                                    End Sub),
                PayrollVoucher(paid))
        Assert.Equal({"7,1,1," & paid.Pay.ToString("0") & ",0", "3,1,1,0," & (paid.Pay - paid.Tax).ToString("0"), "3,1,2,0," & paid.Tax.ToString("0")}, Booked(VoucherLines(paid)))
    End Sub

    ' "سند حقوق" once the council has its salary rounding (رند کردن حقوق, saved on "معرفی مزایا"'s
    ' first tab from the person's account, so with no account of its own) and nothing was rounded:
    ' the voucher of a person paid below the tax threshold loads, balances and is issued.
    <Fact>
    Public Sub VoucherIsIssuedWhenTheRoundingHasNoAccountAndNothingIsRounded()
        Dim paid As PaidStaff = PaidAt(20000000D)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمزایاوکسواتToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                       Tab(f, "TabControl2", "TabItem1")
                                                       Click(f, "NewToolStripButton")
                                                       Field(Of Control)(f, "TextBox2").Text = "رند کردن حقوق"
                                                       Field(Of ComboBox)(f, "ComboBox4").SelectedItem = "محاسباتی"
                                                       Field(Of CheckBox)(f, "Ch1").Checked = True
                                                       Click(f, "SaveToolStripButton")
                                                       f.Close()
                                                   End Sub),
                PayrollVoucher(paid))
        Assert.Equal(1, Query("select name_mazaya from p_av_moarefi_mazaya where name_mazaya=@p0 and code_dy=@p1 and code_g=0", "رند کردن حقوق", Scope).Rows.Count)
        Assert.Equal({"7,1,1," & paid.Pay.ToString("0") & ",0", "3,1,1,0," & paid.Pay.ToString("0")}, Booked(VoucherLines(paid)))
    End Sub
End Class
