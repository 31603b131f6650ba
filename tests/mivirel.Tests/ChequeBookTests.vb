Imports mivirel

' The customers' cheque book (Form_chek_moshtary_a), opened from the due-cheques reminder's button.
Public Class ChequeBookTests
    Shared Sub New()
        Bin.Hook()
    End Sub

    <Fact>
    Public Sub CashBoxTabListsAReceivedChequeAndAllChequesGivesItsState()
        Connect()
        ' A new fiscal year: its falag_form row (the screen's lock) comes from the sal_mali trigger.
        Sql("delete from falag_form where salmali=@p0", CInt(Year))
        Sql("delete from sal_mali where code=@p0", CInt(Year))
        Sql("insert into sal_mali (code, name, shoro, payan) values (@p0, '1402', '1402/01/01', '1402/12/29')", CInt(Year))
        For Each register In {"chek_nazde_sandog", "chek_nazde_bank", "chek_vagozarshode_moshtary", "chek_vosoly_moshtary", "chek_bargashty"}
            Sql("delete from " & register & " where salmali=@p0", CInt(Year))
        Next
        Sql("insert into chek_nazde_sandog (salmali, r, mablag, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, code_pay, name_pay, code_chek) values (@p0, 1, 2500000, '778899', '1402/06/10', '1402/05/01', '4455', @p1, 12, @p2, 1)", CInt(Year), "ملی", "حسن رضایی")
        Dim cashBox As Object() = Nothing, all As Object() = Nothing, count As String = Nothing
        ' The book opens modal; it is loaded (its tabs' load buttons) and closed as a person would.
        Dim t As New Timer With {.Interval = 150}
        AddHandler t.Tick, Sub()
                               Dim f = Application.OpenForms.OfType(Of Form_chek_moshtary_a)().FirstOrDefault(Function(x) x.Modal AndAlso x.Visible)
                               If f Is Nothing Then Return
                               t.Stop()
                               Try
                                   Run(f, "Button46_Click", Nothing, EventArgs.Empty)
                                   Dim g1 = CType(Member(f, "DataGridView1"), DataGridView)
                                   If g1.Rows.Count > 0 Then cashBox = {g1.Rows(0).Cells(1).Value, g1.Rows(0).Cells(2).Value}
                                   count = Txt(f, "TextBox5")
                                   Run(f, "Button51_Click", Nothing, EventArgs.Empty)
                                   Dim g6 = CType(Member(f, "DataGridView6"), DataGridView)
                                   If g6.Rows.Count > 0 Then all = {g6.Rows(0).Cells(3).Value, g6.Rows(0).Cells(g6.Columns.Count - 1).Value}
                               Finally
                                   f.Close()
                               End Try
                           End Sub
        t.Start()
        Run(DefaultForm("Form_sarreside_ch_ma"), "Button1_Click", Nothing, EventArgs.Empty)
        Assert.Equal("1", count)
        Assert.Equal({CObj(2500000.0), "778899"}, cashBox)
        Assert.Equal({CObj("778899"), "نزد صندوق"}, all)
        ' Closing the book releases its lock for the year.
        Assert.Equal(0, CInt(Sql("select chek_moshtary from falag_form where salmali=@p0", CInt(Year))))
    End Sub
    <Fact>
    Public Sub ABookWithAPaidLeafIsNotDeletedWhenItsFirstUsedLeafHasNoAmount()
        Records.Base()
        ' Bank 5 (an account of ledger 103) and its book 1 of two leaves, both used: the first without an amount, the second paid 500,000.
        Sql("insert into hasab_moein (code1, code2, name2, salmali) values (103, '5', @p0, @p1)", "بانک ملت", CInt(Year))
        For Each register In {"dasta_chek", "moror_dasta_chek"}
            Sql("delete from " & register & " where salmali=@p0", CInt(Year))
        Next
        Sql("insert into dasta_chek (salmali, code_b, name_b, code_d, name_d, sh_sh, tadad, sh_pa) values (@p0, '5', @p1, 1, @p2, '1000', 2, '1001')", CInt(Year), "بانک ملت", "دسته اول")
        For Each leaf In {({1000, 0}), ({1001, 500000})}
            Sql("insert into moror_dasta_chek (salmali, code_b, name_b, code_d, name_d, sh_chek, r, vazeat, mablag) values (@p0, '5', @p1, 1, @p2, @p3, @p4, '1', @p5)", CInt(Year), "بانک ملت", "دسته اول", CStr(leaf(0)), leaf(0) - 999, leaf(1))
        Next
        Dim seen As New List(Of String)
        Dim t = Answer(seen)
        Try
            ' The book definition, from the payment window's menu; the book picked by bank and code, then Delete.
            Dim pay = DefaultForm("Form_pardakhta")
            Display(pay)
            Try
                Within(Of Form_Tarife_Daste_Cheke_a)(Sub() Item(pay, "تعریفدستهچکToolStripMenuItem1").PerformClick(),
                    Sub(f)
                        SetText(f, "TextBox1", "5")
                        SetText(f, "TextBox3", "1")
                        Click(f, "ToolStripButton1")
                    End Sub)
            Finally
                pay.Close()
            End Try
        Finally
            t.Stop()
        End Try
        Assert.Equal(2, CInt(Sql("select count(*) from moror_dasta_chek where salmali=@p0 and code_b='5' and code_d=1", CInt(Year))))
        Assert.Equal(1, CInt(Sql("select count(*) from dasta_chek where salmali=@p0 and code_b='5' and code_d=1", CInt(Year))))
        Assert.Contains(seen, Function(m) m.Contains("قبلا استفاده شده است"))
    End Sub
    ''' <summary>A new fiscal year (its falag_form row from the sal_mali trigger) with empty cheque registers, as in the first test.</summary>
    Private Shared Sub NewYear()
        Connect()
        Sql("delete from falag_form where salmali=@p0", CInt(Year))
        Sql("delete from sal_mali where code=@p0", CInt(Year))
        Sql("insert into sal_mali (code, name, shoro, payan) values (@p0, '1402', '1402/01/01', '1402/12/29')", CInt(Year))
        For Each register In {"chek_nazde_sandog", "chek_nazde_bank", "chek_vagozarshode_moshtary", "chek_vosoly_moshtary", "chek_bargashty"}
            Sql("delete from " & register & " where salmali=@p0", CInt(Year))
        Next
    End Sub

    ''' <summary>Opens the book from the due-cheques reminder's button and works it with steps, its messages answered.</summary>
    Private Shared Sub InTheBook(steps As Action(Of Form_chek_moshtary_a))
        Dim t = Answer()
        Try
            Within(Of Form_chek_moshtary_a)(Sub() Run(DefaultForm("Form_sarreside_ch_ma"), "Button1_Click", Nothing, EventArgs.Empty), steps)
        Finally
            t.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub ABouncedChequeWithNoReceiverAndBankZeroGoesBackToTheCashBox()
        NewYear()
        ' A bounced cheque of customer 12, given to no one (no receiver code) and with bank code 0.
        Sql("insert into chek_bargashty (salmali, r, mablag, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, code_pay, name_pay, code_bank, code_chek) values (@p0, 1, 1800000, '556677', '1402/07/01', '1402/05/10', '3322', @p1, '12', @p2, '0', 7)", CInt(Year), "ملت", "حسن رضایی")
        InTheBook(Sub(f)
                      ' The bounced tab: loaded, the cheque ticked, then its button to take the ticked cheques back.
                      Run(f, "Button50_Click", Nothing, EventArgs.Empty)
                      CType(Member(f, "DataGridView5"), DataGridView).Rows(0).Cells(7).Value = True
                      Run(f, "Button41_Click", Nothing, EventArgs.Empty)
                  End Sub)
        Assert.Equal(1, CInt(Sql("select count(*) from chek_nazde_sandog where salmali=@p0 and code_chek=7 and sh_chek='556677' and mablag=1800000", CInt(Year))))
        Assert.Equal(0, CInt(Sql("select count(*) from chek_bargashty where salmali=@p0 and code_chek=7", CInt(Year))))
    End Sub
    <Fact>
    Public Sub CollectedChequesPrintedFromZeroToAnAmountLeaveOutLargerCheques()
        NewYear()
        ' Two cheques awaiting collection: 500,000 and 2,500,000.
        For Each leaf In {({1, 500000}), ({2, 2500000})}
            Sql("insert into chek_vosoly_moshtary (salmali, r, mablag, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, code_pay, name_pay, code_chek) values (@p0, @p1, @p2, @p3, '1402/06/10', '1402/05/01', '4455', @p4, '12', @p5, @p1)", CInt(Year), leaf(0), leaf(1), "88" & leaf(0), "ملی", "حسن رضایی")
        Next
        Dim rows As DataTable = Nothing
        InTheBook(Sub(f)
                      ' The collection tab, its filter's amount from 0 to 1,000,000, then Print.
                      CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, "TabItem4"), DevComponents.DotNetBar.TabItem)
                      Dim filter = DefaultForm("Form_filter_check_vo_ma")
                      Run(filter, "hasf")
                      SetText(filter, "TextBox5", "0")
                      SetText(filter, "TextBox33", "1000000")
                      Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"), Sub(g) rows = PrintedRows(g))
                  End Sub)
        Assert.Equal({"500000"}, rows.Rows.Cast(Of DataRow).Select(Function(r) Trim(r("mablag") & "")).ToArray())
    End Sub
    <Fact>
    Public Sub AfterAPrintTheAllChequesTabStillListsTheChequesWhenTheBookReloads()
        NewYear()
        ' A bounced cheque of customer 12, given to no one, as in the test above.
        Sql("insert into chek_bargashty (salmali, r, mablag, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, code_pay, name_pay, code_bank, code_chek) values (@p0, 1, 1800000, '556677', '1402/07/01', '1402/05/10', '3322', @p1, '12', @p2, '0', 7)", CInt(Year), "ملت", "حسن رضایی")
        Dim all As New List(Of Object)
        InTheBook(Sub(f)
                      ' The bounced tab printed with its filter's amount from 0 to 2,000,000.
                      CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, "TabItem5"), DevComponents.DotNetBar.TabItem)
                      Dim filter = DefaultForm("Form_filter_check_b_m_a")
                      Run(filter, "hasf")
                      SetText(filter, "TextBox5", "0")
                      SetText(filter, "TextBox33", "2000000")
                      Within(Of Form_gozaresh)(Sub() Click(f, "PrintToolStripButton"), Sub(g) PrintedRows(g))
                      ' Then the cheque is taken back to the cash box, which reloads every tab.
                      Run(f, "Button50_Click", Nothing, EventArgs.Empty)
                      CType(Member(f, "DataGridView5"), DataGridView).Rows(0).Cells(7).Value = True
                      Run(f, "Button41_Click", Nothing, EventArgs.Empty)
                      For Each r As DataGridViewRow In CType(Member(f, "DataGridView6"), DataGridView).Rows
                          all.Add(r.Cells(3).Value)
                      Next
                  End Sub)
        Assert.Equal({CObj("556677")}, all.ToArray())
    End Sub
    <Fact>
    Public Sub TheHandedOverTabsLinksOpenItsChequesReceiptAndPayment()
        NewYear()
        ' A cheque of customer 12 taken in on receipt 5 and handed over to supplier 30 on payment 1.
        Sql("insert into chek_vagozarshode_moshtary (salmali, r, mablag, sh_chek, date_chek, date_daryaft, sh_jari, name_bang, code_pay, name_pay, code_daryaft, name_daryaft, daryaft, sanad_daryaft, pay, sanad_pay, code_chek) values (@p0, 1, 900000, '445566', '1402/08/01', '1402/05/12', '7788', @p1, 12, @p2, '30', @p3, '5', '0', '1', '0', 8)", CInt(Year), "ملی", "حسن رضایی", "علی کریمی")
        Dim receipt As String = Nothing, payment As String = Nothing
        ' Neither the receipt nor the payment window is open yet, as after sign-in.
        Forget("Form_daryaft_a")
        Forget("Form_pardakhta")
        Try
            InTheBook(Sub(f)
                          ' The handed-over tab, loaded; its receipt cell, then its payment cell, each followed with the grid's menu.
                          CType(Member(f, "TabControl1"), DevComponents.DotNetBar.TabControl).SelectedTab = CType(Member(f, "TabItem3"), DevComponents.DotNetBar.TabItem)
                          Run(f, "Button48_Click_1", Nothing, EventArgs.Empty)
                          Dim grid = CType(Member(f, "DataGridView4"), DataGridView)
                          grid.CurrentCell = grid.Rows(0).Cells(12)
                          Within(Of Form_daryaft_a)(Sub() Click(f, "ToolStripMenuItem1"), Sub(d) receipt = Txt(d, "TextBox1"))
                          grid.CurrentCell = grid.Rows(0).Cells(14)
                          Within(Of Form_pardakhta)(Sub() Click(f, "ToolStripMenuItem1"), Sub(p) payment = Txt(p, "TextBox1"))
                      End Sub)
        Finally
            Forget("Form_daryaft_a")
            Forget("Form_pardakhta")
        End Try
        Assert.Equal({"5", "1"}, {receipt, payment})
    End Sub
End Class
