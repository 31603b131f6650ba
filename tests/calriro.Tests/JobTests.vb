Imports calriro

' calriro's jobs through its own forms and routines, signed in as Fensaro leaves it (SignedIn).
Public Class JobTests
    Public Sub New()
        SignedIn.Connect()
    End Sub

    ' --- start ---

    <Fact>
    Public Sub MainWindowOpensOnTheCurrentFiscalYear()
        Dim y As Integer = ThisShamsiYear
        Exec("delete from sal_mali where code=9002 and code_dy='0'")
        Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (9002,N'سال جاری',@s,@p,'0','0','0','0','0')", args:={"@s", y & "/01/01", "@p", y & "/12/29"})
        Exec("delete from FrmFlag where CodeKarbar=1", sys:=True)
        Dim f As New Form_Main_mali_a1
        f.Tag = Fensaro.set_data.con.ConnectionString
        Try
            Dim seen = AnsweringYes(Sub() Showing(f))
            Assert.True(f.Visible)
            Assert.True(9002 = set_data.id_salmali, set_data.id_salmali & " " & modPublic.dRemoteDate.ToString() & " " & String.Join(" / ", seen))
            Assert.Equal(1, Query("select * from FrmFlag where CodeKarbar=1 and FrmName='FormMali'", sys:=True).Rows.Count)
        Finally
            f.Close()
            f.Dispose()
            set_data.id_salmali = Year
            set_data.salmali = Sal
            Exec("delete from sal_mali where code=9002 and code_dy='0'")
        End Try
    End Sub

    ' --- setup ---

    <Fact>
    Public Sub FiscalYearIsCreated()
        Exec("delete from sal_mali where code=9003 and code_dy='0'")
        Dim f As New Form_salmali
        For Each c As String In {"code_a", "code_sh", "code_b", "code_da", "code_dy"}
            SetMember(f, c, "0")
        Next
        Ctl(Of Control)(f, "TextBoxX1").Text = "9003"
        Ctl(Of Control)(f, "TextBoxX2").Text = "سال آزمایشی"
        Ctl(Of Control)(f, "TextBoxX3").Text = "1390/01/01"
        Ctl(Of Control)(f, "TextBoxX4").Text = "1390/12/29"
        Dim seen = AnsweringYes(Sub() f.sabt())
        Try
            Dim row = Query("select name,shoro,payan from sal_mali where code=9003 and code_dy='0'")
            Assert.True(row.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal("1390/12/29", row.Rows(0)("payan").ToString().Trim())
        Finally
            Exec("delete from sal_mali where code=9003 and code_dy='0'")
        End Try
    End Sub

    <Fact>
    Public Sub GeneralAccountIsAddedToTheChart()
        Exec("delete from kol_hasab where salmali=@y and code_g=1 and code_k=77 and code_dy='0'", args:={"@y", Year})
        Dim f As New Form_tarif_hasab
        SetMember(f, "code_g", 1)
        Ctl(Of Control)(f, "TextBoxX1").Text = "77"
        Ctl(Of Control)(f, "TextBoxX2").Text = "صندوق آزمایشی"
        Ctl(Of Control)(f, "TextBoxX3").Text = "دارایی ها"
        Dim seen = AnsweringYes(Sub() Invoke(f, "sabt_k"))
        Dim row = Query("select name_k from kol_hasab where salmali=@y and code_g=1 and code_k=77 and code_dy='0'", args:={"@y", Year})
        Assert.True(row.Rows.Count = 1, String.Join(" / ", seen))
        Assert.Equal("صندوق آزمایشی", row.Rows(0)(0).ToString().Trim())
    End Sub

    ' Groups 10 to 12 (the off-balance groups) take no general accounts.
    <Fact>
    Public Sub GeneralAccountIsRefusedInAnOffBalanceGroup()
        Exec("delete from kol_hasab where salmali=@y and code_g=11 and code_dy='0'", args:={"@y", Year})
        Dim f As New Form_tarif_hasab
        SetMember(f, "code_g", 11)
        Ctl(Of Control)(f, "TextBoxX1").Text = "5"
        Ctl(Of Control)(f, "TextBoxX2").Text = "انتظامی"
        Ctl(Of Control)(f, "TextBoxX3").Text = "حساب های انتظامی"
        Dim seen = AnsweringYes(Sub() Invoke(f, "sabt_k"))
        Assert.Equal(0, Query("select * from kol_hasab where salmali=@y and code_g=11 and code_dy='0'", args:={"@y", Year}).Rows.Count)
        Assert.Contains(seen, Function(m) m.Contains("حساب کل قابل تعریف نمی باشد"))
    End Sub

    ' A village (NoeMali 3, as Fensaro's VorodMali opens the module) gets a year only within the
    ' coding licence the company database holds (sharcat); with none, the year is refused.
    <Fact>
    Public Sub VillageYearIsRefusedWithoutACodingLicence()
        Exec("delete from sal_mali where code=9004 and code_dy='0'")
        Exec("delete from sharcat")
        set_narmafzar.NoeMali = 3
        Dim f As New Form_salmali
        For Each c As String In {"code_a", "code_sh", "code_b", "code_da", "code_dy"}
            SetMember(f, c, "0")
        Next
        Ctl(Of Control)(f, "TextBoxX1").Text = "9004"
        Ctl(Of Control)(f, "TextBoxX2").Text = "سال دهیاری"
        Ctl(Of Control)(f, "TextBoxX3").Text = "1391/01/01"
        Ctl(Of Control)(f, "TextBoxX4").Text = "1391/12/29"
        Try
            Dim seen = AnsweringYes(Sub() f.sabt())
            Assert.Equal(0, Query("select * from sal_mali where code=9004 and code_dy='0'").Rows.Count)
            Assert.Contains(seen, Function(m) m.Contains("بیشتر از حد مجاز"))
        Finally
            set_narmafzar.NoeMali = 2
        End Try
    End Sub

    <Fact>
    Public Sub SettingIsSavedWhenItsBoxIsClicked()
        Exec("delete from samat where code_dy='0'")
        Exec("insert into samat (new_sanad,kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,0,'0','0','0','0','0')")
        Dim f As New Form_Tanzimat1
        Ctl(Of CheckBox)(f, "CheckBox2").Checked = True
        Invoke(f, "CheckBox2_Click", f, EventArgs.Empty)
        Assert.True(CBool(Query("select new_sanad from samat where code_dy='0'").Rows(0)(0)))
    End Sub

    ' "انتخاب امضا" in the settings opens the signer's signature (Frm_Emza); with "اعمال در کلیه
    ' دهیاری ها" its delete clears the signature of that signer role for the signer's dates, in
    ' every village, and leaves the other roles' signatures of the same dates.
    <Fact>
    Public Sub SignatureDeletedForAllVillagesKeepsOtherSigners()
        Exec("delete from amzakonadegan where code in (91,92)")
        For Each s In {({91, "اول", "امضای اول"}), ({92, "دوم", "امضای دوم"})}
            Exec("insert into amzakonadegan (code,amzakonade,semat,name,date_as,date_ta,amza,code_a,code_sh,code_b,code_da,code_dy) values (@c,@a,N'',N'آزمون','1403/01/01','1403/12/29',@z,'0','0','0','0','0')",
                 args:={"@c", s(0), "@a", s(1), "@z", s(2)})
        Next
        Dim main = MainWindow()
        Try
            Dim seen = Working(Item(main, "تعToolStripMenuItem"), "Form_Tanzimat1",
                               Sub(t)
                                   CallByName(Ctl(Of Control)(t, "TabControl1"), "SelectedTab", CallType.Let, Member(t, "TabItem2"))
                                   TypeIn(t, "t1", "91")
                                   Ctl(Of CheckBox)(t, "CheckBox14").Checked = True
                                   Working(New Action(Sub() Press(t, "ButtonX3")), "Frm_Emza", Sub(e) Click(Item(e, "ToolStripButton2")))
                               End Sub)
            Dim left = String.Join(",", Query("select code, amza from amzakonadegan where code in (91,92) order by code").Rows.Cast(Of DataRow).Select(Function(r) r("code").ToString() & ":" & If(IsDBNull(r("amza")), "cleared", "kept")))
            Assert.True(left = "91:cleared,92:kept", left & " / " & String.Join(" / ", seen))
        Finally
            Exec("delete from amzakonadegan where code in (91,92)")
            Leave(main)
        End Try
    End Sub

    ' --- vouchers ---

    ' For a village the voucher window opens only when the company database holds the coding
    ' licence of the year (sharcat); without it the window tells so and closes.
    <Fact>
    Public Sub VillageVoucherWindowClosesWithoutACodingLicence()
        Exec("delete from sharcat")
        Exec("delete from sal_mali where code=@y and code_dy='0'", args:={"@y", Year})
        Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (@y,N'سال آزمایش','1403/01/01','1403/12/29','0','0','0','0','0')", args:={"@y", Year})
        set_narmafzar.NoeMali = 3
        Dim f As New Form_sanad_ha1a
        Try
            Dim seen = AnsweringYes(Sub() Showing(f))
            Assert.False(f.Visible)
            Assert.Contains(seen, Function(m) m.Contains("بروز رسانی کدینک"))
        Finally
            set_narmafzar.NoeMali = 2
            f.Dispose()
            Exec("delete from sal_mali where code=@y and code_dy='0'", args:={"@y", Year})
        End Try
    End Sub

    <Fact>
    Public Sub BalancedVouchersArePostedTogether()
        Exec("delete from samat where code_dy='0'")
        Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
        SeedVoucher(501, 1000)
        Dim f As New Form_sabt_asnad_koli
        Showing(f)
        Ctl(Of Control)(f, "TextBox1").Text = "501"
        Ctl(Of Control)(f, "TextBox2").Text = "501"
        Invoke(f, "data_show")
        Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
        Assert.Equal(1, grid.Rows.Count)
        grid.Rows(0).Cells(2).Value = True
        Dim seen = AnsweringYes(Sub() Invoke(f, "sabt"))
        f.Close()
        Assert.True(CBool(Query("select sabt_m from sanad1 where salmali=@y and code_s=501 and code_dy='0'", args:={"@y", Year}).Rows(0)(0)), String.Join(" / ", seen))
    End Sub

    ' A voucher whose posted flag is empty (NULL) is listed among the unposted ones, and posting
    ' it posts it.
    <Fact>
    Public Sub VoucherWithAnEmptyPostedFlagIsPosted()
        Exec("delete from samat where code_dy='0'")
        Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,code_a,code_sh,code_b,code_da,code_dy) values (0,0,'0','0','0','0','0')")
        SeedVoucher(507, 1500)
        Exec("update sanad1 set sabt_m=null where salmali=@y and code_s=507 and code_dy='0'", args:={"@y", Year})
        Assert.Equal(1, Query("select code_s from sanad1 where salmali=@y and code_s=507 and code_dy='0' and sabt_m is null", args:={"@y", Year}).Rows.Count)
        Dim f As New Form_sabt_asnad_koli
        Showing(f)
        Ctl(Of Control)(f, "TextBox1").Text = "507"
        Ctl(Of Control)(f, "TextBox2").Text = "507"
        Press(f, "ButtonX1")
        Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
        Assert.Equal(1, grid.Rows.Count)
        grid.Rows(0).Cells(2).Value = True
        Dim seen = AnsweringYes(Sub() Press(f, "Button2"))
        f.Close()
        Assert.True(Query("select sabt_m from sanad1 where salmali=@y and code_s=507 and code_dy='0' and sabt_m=1", args:={"@y", Year}).Rows.Count = 1, String.Join(" / ", seen))
    End Sub

    <Fact>
    Public Sub PostedVoucherIsUnposted()
        SeedVoucher(502, 2000, posted:=True)
        Dim f As New Form_bargash_sabt_asnad
        Showing(f)
        Ctl(Of RadioButton)(f, "RadioButton1").Checked = True
        Ctl(Of Control)(f, "TextBox1").Text = "502"
        Ctl(Of Control)(f, "TextBox2").Text = "502"
        Invoke(f, "data_show")
        Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
        Assert.Equal(1, grid.Rows.Count)
        grid.Rows(0).Cells(2).Value = True
        Dim seen = AnsweringYes(Sub() Invoke(f, "b_sabt"))
        f.Close()
        Assert.False(CBool(Query("select sabt_m from sanad1 where salmali=@y and code_s=502 and code_dy='0'", args:={"@y", Year}).Rows(0)(0)), String.Join(" / ", seen))
    End Sub

    ' A voucher ticked in the list but deleted since (by another user) is passed over, and the
    ' other ticked voucher is still unposted.
    <Fact>
    Public Sub VoucherDeletedAfterListingIsPassedOverWhenUnposting()
        SeedVoucher(506, 1000, posted:=True)
        SeedVoucher(507, 2000, posted:=True)
        Dim f As New Form_bargash_sabt_asnad
        Try
            Showing(f)
            Ctl(Of RadioButton)(f, "RadioButton1").Checked = True
            Ctl(Of Control)(f, "TextBox1").Text = "506"
            Ctl(Of Control)(f, "TextBox2").Text = "507"
            Ctl(Of Button)(f, "ButtonX1").PerformClick()
            Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
            Assert.Equal(2, grid.Rows.Count)
            For Each row As DataGridViewRow In grid.Rows
                row.Cells(2).Value = True
            Next
            Exec("delete from sanad1 where salmali=@y and code_s=506 and code_dy='0'; delete from sanad2 where salmali=@y and code_s=506 and code_dy='0'", args:={"@y", Year})
            Dim seen = AnsweringYes(Sub() Ctl(Of Button)(f, "Button3").PerformClick())
            Assert.False(CBool(Query("select sabt_m from sanad1 where salmali=@y and code_s=507 and code_dy='0'", args:={"@y", Year}).Rows(0)(0)), String.Join(" / ", seen))
        Finally
            f.Close()
        End Try
    End Sub

    ' Numbering by date (ButtonX3: SplashScreen1 noe 14 runs ShomreDate): from the start number
    ' typed, the vouchers take numbers in date order, their lines with them.
    <Fact>
    Public Sub VouchersAreRenumberedByDateWhileTheWaitWindowShows()
        Exec("delete from sanad1 where salmali=@y and code_s>=900 and code_dy='0'; delete from sanad2 where salmali=@y and code_s>=900 and code_dy='0'", args:={"@y", Year})
        SeedVoucher(910, 200)
        SeedVoucher(905, 100)
        Exec("update sanad1 set date_s='1403/03/01' where salmali=@y and code_s=905 and code_dy='0'", args:={"@y", Year})
        Dim f As Form = DefaultForm("Form_shomaregozari_asnad1")
        Ctl(Of Control)(f, "TextBox1").Text = "900"
        Dim wait As Form = DefaultForm("SplashScreen1")
        SetMember(wait, "noe", 14)
        Dim seen = AnsweringYes(Sub() wait.ShowDialog())
        Dim rows = Query("select s.code_s, sum(d.mab_bad) from sanad1 s join sanad2 d on d.salmali=s.salmali and d.code_s=s.code_s and d.code_dy=s.code_dy where s.salmali=@y and s.code_s>=900 and s.code_dy='0' group by s.code_s order by s.code_s", args:={"@y", Year})
        Exec("delete from sanad1 where salmali=@y and code_s>=900 and code_dy='0'; delete from sanad2 where salmali=@y and code_s>=900 and code_dy='0'", args:={"@y", Year})
        Dim got = String.Join(" ", rows.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString().Trim() & ":" & CDec(r(1)).ToString("0")))
        Assert.True(got = "900:200 901:100", got & " / " & String.Join(" / ", seen))
    End Sub

    ' An item-list line (SoratAglam2) booked in a voucher keeps pointing at it when the vouchers
    ' are numbered by date from a start number.
    <Fact>
    Public Sub ItemListLineFollowsItsVoucherWhenNumberedByDate()
        Exec("delete from sanad1 where salmali=@y and code_s>=900 and code_dy='0'; delete from sanad2 where salmali=@y and code_s>=900 and code_dy='0'; delete from SoratAglam2 where salmali=@y and code_ssanad>=900 and code_dy='0'", args:={"@y", Year})
        SeedVoucher(910, 200)
        SeedVoucher(905, 100)
        Exec("update sanad1 set date_s='1403/03/01' where salmali=@y and code_s=905 and code_dy='0'", args:={"@y", Year})
        Exec("insert into SoratAglam2 (salmali,code_s,r,code_ssanad,code_a,code_sh,code_b,code_da,code_dy) values (@y,1,1,905,'0','0','0','0','0')", args:={"@y", Year})
        Dim f As Form = DefaultForm("Form_shomaregozari_asnad1")
        Ctl(Of Control)(f, "TextBox1").Text = "900"
        Dim wait As Form = DefaultForm("SplashScreen1")
        SetMember(wait, "noe", 14)
        Dim seen = AnsweringYes(Sub() wait.ShowDialog())
        Dim rows = Query("select code_ssanad from SoratAglam2 where salmali=@y and code_ssanad>=900 and code_dy='0'", args:={"@y", Year})
        Exec("delete from sanad1 where salmali=@y and code_s>=900 and code_dy='0'; delete from sanad2 where salmali=@y and code_s>=900 and code_dy='0'; delete from SoratAglam2 where salmali=@y and code_ssanad>=900 and code_dy='0'", args:={"@y", Year})
        Dim got = String.Join(" ", rows.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()))
        Assert.True(got = "901", got & " / " & String.Join(" / ", seen))
    End Sub

    ' Lines typed into the voucher window are saved (sabt2), and Save (sabt) writes the header and posts it.
    <Fact>
    Public Sub VoucherLinesAreSavedAndTheVoucherPosted()
        SeedChart()
        SeedVoucher(504, 0)
        Exec("delete from samat where code_dy='0'")
        Exec("insert into samat (kotrol_sh_chek,kotrol_sh_fish,NMVariz,code_a,code_sh,code_b,code_da,code_dy) values (0,0,0,'0','0','0','0','0')")
        Exec("delete from sal_mali where code=@y and code_dy='0'", args:={"@y", Year})
        Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (@y,N'سال آزمایش','1403/01/01','1403/12/29','0','0','0','0','0')", args:={"@y", Year})
        Dim f As New Form_sanad_ha1a
        Try
            Showing(f)
            Ctl(Of Control)(f, "TextBox1").Text = "504"
            Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
            Assert.Equal(2, grid.Rows.Count)
            For r As Integer = 0 To 1
                grid.CurrentCell = grid.Rows(r).Cells(5 + r)
                grid.Rows(r).Cells(1).Value = If(r = 0, "101001", "301001")
                grid.Rows(r).Cells(5 + r).Value = 7000D
                Invoke(f, "sabt2")
            Next
            Invoke(f, "db_show")
            Dim seen = AnsweringYes(Sub() Invoke(f, "sabt"))
            Dim h = Query("select sabt_m,sum_bad,sum_bas from sanad1 where salmali=@y and code_s=504 and code_dy='0'", args:={"@y", Year})
            Assert.True(CBool(h.Rows(0)("sabt_m")), String.Join(" / ", seen))
            Assert.Equal({7000D, 7000D}, {CDec(h.Rows(0)("sum_bad")), CDec(h.Rows(0)("sum_bas"))})
            Assert.Equal({7000D, 7000D}, Query("select sum(mab_bad),sum(mab_bas) from sanad2 where salmali=@y and code_s=504 and code_dy='0'", args:={"@y", Year}).Rows(0).ItemArray.Select(Function(v) CDec(v)).ToArray())
        Finally
            f.Close()
            f.Dispose()
        End Try
    End Sub

    ' --- treasury ---

    ' A cash receipt through "دریافت", typed as a person does (the total is the form's own sum), is
    ' saved by Save: the header (daryaft1) gets the payer and income accounts chosen with F1 in t5
    ' and t9, and the voucher dialog's New books it in a voucher, debit payer and credit income.
    <Fact>
    Public Sub CashReceiptIsSavedInItsVoucher()
        Exec("delete from daryaft1 where salmali=@y and code_dy='0'; delete from daryaft2 where salmali=@y and code_dy='0'", args:={"@y", Year})
        ' The receipts system of the product, which Fensaro's sign-in hands on.
        set_narmafzar.system_daryaft = True
        Dim main = MainWindow()
        Try
            SeedChart()
            Dim g As Integer = modPublic.CodeGDaramad
            Exec("delete from kol_hasab where salmali=@y and code_g=@g and code_k=1 and code_dy='0'; delete from moein_hasab where salmali=@y and code_g=@g and code_k=1 and code_m=1 and code_dy='0'", args:={"@y", Year, "@g", g})
            Exec("insert into kol_hasab (salmali,code_g,code_k,name_k,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,@g,1,N'درآمدها',@h,'0','0','0','0','0')", args:={"@y", Year, "@g", g, "@h", g & "01"})
            Exec("insert into moein_hasab (salmali,code_g,code_k,code_m,name_m,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,@g,1,1,N'اجاره',@h,'0','0','0','0','0')", args:={"@y", Year, "@g", g, "@h", g & "01001"})
            Dim saving As New List(Of String)
            Dim seen = Working(Item(main, "دریافتToolStripMenuItem1"), "Form_Kh_Daryaft2",
                               Sub(f)
                                   TypeIn(f, "t2", set_data.date_roze)
                                   TypeIn(f, "t15", "اجاره")
                                   Ctl(Of CheckBox)(f, "ch1").Checked = True
                                   TypeIn(f, "t13", "250000")
                                   Raise(Ctl(Of Control)(f, "t13"), "OnKeyUp", New KeyEventArgs(Keys.D0))
                                   Picking(f, "t5", "301001")
                                   Picking(f, "t9", g & "01001")
                                   saving = Working(New Action(Sub() Click(Item(f, "SaveToolStripButton"))), "Form_sabt_sanad_d",
                                                    Sub(v) Click(Item(v, "NewToolStripButton")))
                               End Sub)
            seen.AddRange(saving)
            Dim row = Query("select mablag_nagd,code_g_daryaftkonande,code_g_daramad,sharh,sanad from daryaft1 where salmali=@y and code_dy='0'", args:={"@y", Year})
            Assert.True(row.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"250000", "3", CStr(g), "اجاره"}, row.Rows(0).ItemArray.Take(4).Select(Function(v) v.ToString().Trim()).ToArray())
            Dim lines = Query("select code_g, mab_bad, mab_bas from sanad2 where salmali=@y and code_s=@s and code_dy='0' order by r", args:={"@y", Year, "@s", Val(row.Rows(0)("sanad").ToString())})
            Assert.True(Val(row.Rows(0)("sanad").ToString()) > 0, String.Join(" / ", seen))
            Assert.Equal({"3:250000:0", g & ":0:250000"}, lines.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString() & ":" & CDec(r(1)).ToString("0") & ":" & CDec(r(2)).ToString("0")).ToArray())
        Finally
            set_narmafzar.system_daryaft = False
            Leave(main)
        End Try
    End Sub

    ' A cheque typed into a receipt's cheque grid, its row made with the grid's "ایجاد سطر", is kept
    ' with the receipt as a received cheque (noe 1, what the receipt's total and the registers read)
    ' with its amount, number and date.
    <Fact>
    Public Sub ChequeTypedIntoAReceiptIsKept()
        Exec("delete from daryaft1 where salmali=@y and code_dy='0'; delete from daryaft2 where salmali=@y and code_dy='0'", args:={"@y", Year})
        set_narmafzar.system_daryaft = True
        Dim main = MainWindow()
        Try
            Dim seen = Working(Item(main, "دریافتToolStripMenuItem1"), "Form_Kh_Daryaft2",
                               Sub(f)
                                   TypeIn(f, "t2", set_data.date_roze)
                                   TypeIn(f, "t15", "اجاره")
                                   Ctl(Of CheckBox)(f, "ch1").Checked = True
                                   TypeIn(f, "t13", "250000")
                                   Raise(Ctl(Of Control)(f, "t13"), "OnKeyUp", New KeyEventArgs(Keys.D0))
                                   Click(Item(f, "ToolStripMenuItem5"))
                                   Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                                   For Each cell In {({2, "400000"}), ({3, "123456"}), ({4, "1403/05/01"})}
                                       g.CurrentCell = g.Rows(0).Cells(CInt(cell(0)))
                                       Typing(g, CStr(cell(1)))
                                   Next
                               End Sub)
            Dim cheques = Query("select c.noe, c.mablag_chek, c.sh_chek, c.date_chek from daryaft2 c join daryaft1 d on d.code_d=c.code_d and d.salmali=c.salmali and d.code_dy=c.code_dy where c.salmali=@y and c.code_dy='0'", args:={"@y", Year})
            Assert.True(cheques.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"1", "400000", "123456", "1403/05/01"}, cheques.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), v.ToString().Trim())).ToArray())
        Finally
            set_narmafzar.system_daryaft = False
            Leave(main)
        End Try
    End Sub

    ' A cheque-only receipt: "ایجاد سطر" in its empty cheque grid makes the receipt and its first
    ' cheque, which keeps what is typed into it.
    <Fact>
    Public Sub ChequeTypedAsTheFirstLineOfANewReceiptIsKept()
        Exec("delete from daryaft1 where salmali=@y and code_dy='0'; delete from daryaft2 where salmali=@y and code_dy='0'", args:={"@y", Year})
        set_narmafzar.system_daryaft = True
        Dim main = MainWindow()
        Try
            Dim seen = Working(Item(main, "دریافتToolStripMenuItem1"), "Form_Kh_Daryaft2",
                               Sub(f)
                                   TypeIn(f, "t2", set_data.date_roze)
                                   TypeIn(f, "t15", "ودیعه")
                                   Click(Item(f, "ToolStripMenuItem5"))
                                   Dim g = Ctl(Of DataGridView)(f, "DataGridView1")
                                   g.CurrentCell = g.Rows(0).Cells(2)
                                   Typing(g, "700000")
                               End Sub)
            Dim cheques = Query("select d.sharh, c.mablag_chek from daryaft2 c join daryaft1 d on d.code_d=c.code_d and d.salmali=c.salmali and d.code_dy=c.code_dy where c.salmali=@y and c.code_dy='0'", args:={"@y", Year})
            Assert.True(cheques.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({"ودیعه", "700000"}, cheques.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), v.ToString().Trim())).ToArray())
        Finally
            set_narmafzar.system_daryaft = False
            Leave(main)
        End Try
    End Sub

    ' A received cheque's bank (F1 in column 6, the banks' list) and income account (F1 in column 7,
    ' the account picker) are kept with it: its income share (daryaft_daramad) takes the account and
    ' the cheque's amount, and the grid's source (daryaft_show) shows the account's code and the bank.
    <Fact>
    Public Sub ChequeAccountPickedWithF1IsKeptAsItsIncomeShare()
        Exec("delete from daryaft1 where salmali=@y and code_dy='0'; delete from daryaft2 where salmali=@y and code_dy='0'; delete from daryaft_daramad where salmali=@y and code_dy='0'; delete from shobe where code=91 and code_dy='0'; delete from bank where code_b='91' and code_dy='0'", args:={"@y", Year})
        Exec("insert into bank (code_b,name_b,code_a,code_sh,code_ba,code_da,code_dy) values ('91',N'ملت','0','0','0','0','0'); insert into shobe (code,code_b,fax,En,code_a,code_sha,code_b1,code_da,code_dy) values (91,'91','5566',0,'0','0','0','0','0')")
        set_narmafzar.system_daryaft = True
        Dim main = MainWindow()
        Try
            Dim g As Integer = modPublic.CodeGDaramad
            Account(Year, "اجاره", g, 1, 2)
            Dim picked As New List(Of String)
            Dim seen = Working(Item(main, "دریافتToolStripMenuItem1"), "Form_Kh_Daryaft2",
                               Sub(f)
                                   TypeIn(f, "t2", set_data.date_roze)
                                   TypeIn(f, "t15", "اجاره")
                                   Click(Item(f, "ToolStripMenuItem5"))
                                   Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
                                   grid.CurrentCell = grid.Rows(0).Cells(2)
                                   Typing(grid, "400000")
                                   grid.CurrentCell = grid.Rows(0).Cells(6)
                                   picked.AddRange(Working(New Action(Sub() Key(grid, Keys.F1)), "Form_Tarif_Bank",
                                                           Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code") = "91")))
                                   grid.CurrentCell = grid.Rows(0).Cells(7)
                                   picked.AddRange(Working(New Action(Sub() Key(grid, Keys.F1)), "Form_entakhab_hasab_asli",
                                                           Sub(p) AccountingWindow.Picking(p, g & "01002")))
                               End Sub)
            seen.AddRange(picked)
            Dim share = Query("select s.code_g_daramad, s.code_k_daramad, s.code_m_daramad, s.mablag_chek, c.code_h_daramad_r, c.name_bank_shobe from daryaft_show c join daryaft_daramad s on s.id=c.id and s.salmali=c.salmali and s.code_dy=c.code_dy where c.salmali=@y and c.code_dy='0'", args:={"@y", Year})
            Assert.True(share.Rows.Count = 1, String.Join(" / ", seen))
            Assert.Equal({CStr(g), "1", "2", "400000", g & "01002", "ملت - 5566"}, share.Rows(0).ItemArray.Select(Function(v) If(TypeOf v Is Decimal, CDec(v).ToString("0"), v.ToString().Trim())).ToArray())
        Finally
            set_narmafzar.system_daryaft = False
            Leave(main)
        End Try
    End Sub

    ' A receipt of one cheque reaches its voucher: the year's cheque accounts (the default slots
    ' the fiscal-year window makes with a year, pish_farz r 3 and 4) are chosen in the settings
    ' window (F1 in its coding tab), the cheque is typed with its bank, income account and the
    ' off-balance account's related party (F1 in column 9) picked, and Save books the cheque pair.
    <Fact>
    Public Sub ChequeReceiptIsSavedInItsVoucher()
        Dim del As String = "delete from daryaft1 where salmali=@y and code_dy='0'; delete from daryaft2 where salmali=@y and code_dy='0'; delete from daryaft_daramad where salmali=@y and code_dy='0'; delete from pish_farz where salmali=@y and code_dy='0'; delete from zirgroh_vabaste where salmali=@y and code_groh=3 and code_dy='0'; delete from ertabat_zirgroh_vabaste where salmali=@y and code_dy='0'; delete from shobe where code=91 and code_dy='0'; delete from bank where code_b='91' and code_dy='0'"
        Exec(del, args:={"@y", Year})
        Exec("insert into bank (code_b,name_b,code_a,code_sh,code_ba,code_da,code_dy) values ('91',N'ملت','0','0','0','0','0'); insert into shobe (code,code_b,fax,En,code_a,code_sha,code_b1,code_da,code_dy) values (91,'91','5566',0,'0','0','0','0','0')")
        ' The year's slots of the cheque accounts, as the fiscal-year window makes them with a year
        ' (Form_salmali.sabt_kSh, r 3 and 4), whose accounts the user chooses.
        For Each slot In {({3, "اسناد دریافتنی نزد صندوق"}), ({4, "طرف اسناد دریافتنی نزد صندوق"})}
            Exec("insert into pish_farz (salmali,r,name_h,code_h,code_g,code_k,code_m,code_t,code_t2,code_a,code_sh,code_b,code_da,code_dy) values (@y,@r,@n,'',0,0,0,0,0,'0','0','0','0','0')", args:={"@y", Year, "@r", slot(0), "@n", slot(1)})
        Next
        Dim g As Integer = modPublic.CodeGDaramad
        Account(Year, "اجاره", g, 1, 2)
        Account(Year, "اسناد دریافتنی نزد صندوق", 9, 15, 1)
        Account(Year, "طرف اسناد دریافتنی نزد صندوق", 9, 16, 1)
        ' The related party (person 1 of group 3) of the off-balance account, as the chart keeps it.
        Exec("insert into zirgroh_vabaste (salmali,code_groh,code_m,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values (@y,3,1,N'احمدی',0,'0','0','0','0','0'); insert into ertabat_zirgroh_vabaste (salmali,code_groh,code_zirgroh,code_g,code_k,code_m,code_t,code_t2,ertabat,code_h,code_v,code_a,code_sh,code_b,code_da,code_dy) values (@y,3,1,9,15,1,0,0,1,'915001','31','0','0','0','0','0')", args:={"@y", Year})
        set_narmafzar.system_daryaft = True
        Dim main = MainWindow()
        Try
            Dim seen = Working(Item(main, "تعToolStripMenuItem"), "Form_Tanzimat1",
                               Sub(t)
                                   CallByName(Ctl(Of Control)(t, "TabControl1"), "SelectedTab", CallType.Let, Member(t, "TabItem3"))
                                   Dim slots = Ctl(Of DataGridView)(t, "DataGridView1")
                                   For Each slot In {({"3", "915001"}), ({"4", "916001"})}
                                       slots.CurrentCell = slots.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(0).Value & "" = slot(0)).Cells(1)
                                       Working(New Action(Sub() Key(slots, Keys.F1)), "Form_entakhab_hasab_asli", Sub(p) AccountingWindow.Picking(p, slot(1)))
                                   Next
                               End Sub)
            seen.AddRange(Working(Item(main, "دریافتToolStripMenuItem1"), "Form_Kh_Daryaft2",
                               Sub(f)
                                   TypeIn(f, "t2", set_data.date_roze)
                                   TypeIn(f, "t15", "اجاره")
                                   Click(Item(f, "ToolStripMenuItem5"))
                                   Dim grid = Ctl(Of DataGridView)(f, "DataGridView1")
                                   For Each cell In {({2, "400000"}), ({3, "123456"}), ({4, set_data.date_roze}), ({5, "7788"})}
                                       grid.CurrentCell = grid.Rows(0).Cells(CInt(cell(0)))
                                       Typing(grid, CStr(cell(1)))
                                   Next
                                   grid.CurrentCell = grid.Rows(0).Cells(6)
                                   Working(New Action(Sub() Key(grid, Keys.F1)), "Form_Tarif_Bank", Sub(b) Choose(Ctl(Of DataGridView)(b, "DataGridView1"), Function(r) Bound(r, "code") = "91"))
                                   grid.CurrentCell = grid.Rows(0).Cells(7)
                                   Working(New Action(Sub() Key(grid, Keys.F1)), "Form_entakhab_hasab_asli", Sub(p) AccountingWindow.Picking(p, g & "01002"))
                                   grid.CurrentCell = grid.Rows(0).Cells(9)
                                   Working(New Action(Sub() Key(grid, Keys.F1)), "Form_entakhab_hasab_vabaste11", Sub(v) Choose(Ctl(Of DataGridView)(v, "DataGridView1"), Function(r) Bound(r, "code_zirgroh") = "1"))
                                   seen.AddRange(Working(New Action(Sub() Click(Item(f, "SaveToolStripButton"))), "Form_sabt_sanad_d",
                                                         Sub(v) Click(Item(v, "NewToolStripButton"))))
                               End Sub))
            Dim sanad = Query("select sanad from daryaft1 where salmali=@y and code_dy='0'", args:={"@y", Year})
            Assert.True(sanad.Rows.Count = 1 AndAlso Val(sanad.Rows(0)(0) & "") > 0, String.Join(" / ", seen))
            Dim lines = Query("select code_g, code_k, code_m, code_goroh, code_zirgoroh, mab_bad, mab_bas from sanad2 where salmali=@y and code_s=@s and code_dy='0' and mab_bad + mab_bas > 0 order by r", args:={"@y", Year, "@s", Val(sanad.Rows(0)(0) & "")})
            Assert.Equal({"9-15-1-3-1:400000:0", "9-16-1-0-0:0:400000"}, lines.Rows.Cast(Of DataRow).Select(Function(r) String.Join("-", r.ItemArray.Take(5)) & ":" & CDec(r(5)).ToString("0") & ":" & CDec(r(6)).ToString("0")).ToArray())
        Finally
            set_narmafzar.system_daryaft = False
            Leave(main)
            Exec(del, args:={"@y", Year})
        End Try
    End Sub

    ' A receipt number typed that no receipt has (7, then cleared) holds no lock for other users
    ' (FrmFlag, the system database) once the person moves on.
    <Fact>
    Public Sub ReceiptNumberWithNoReceiptIsNotLeftLocked()
        Exec("delete from daryaft1 where salmali=@y and code_dy='0'", args:={"@y", Year})
        Exec("delete from FrmFlag where FrmName='Form_Kh_Daryaft2'", sys:=True)
        set_narmafzar.system_daryaft = True
        Dim main = MainWindow()
        Try
            Dim seen = Working(Item(main, "دریافتToolStripMenuItem1"), "Form_Kh_Daryaft2",
                               Sub(f)
                                   TypeIn(f, "t1", "7")
                                   TypeIn(f, "t1", "")
                               End Sub)
            Dim locks = Query("select code from FrmFlag where FrmName='Form_Kh_Daryaft2'", sys:=True)
            Assert.True(locks.Rows.Count = 0, "locks " & String.Join(",", locks.Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString())) & " / " & String.Join(" / ", seen))
        Finally
            set_narmafzar.system_daryaft = False
            Leave(main)
        End Try
    End Sub

    ' F1 in the box opens the account picker; the account's row is clicked and chosen there.
    Private Sub Picking(f As Form, box As String, code_h As String)
        Working(New Action(Sub() Raise(Ctl(Of Control)(f, box), "OnKeyUp", New KeyEventArgs(Keys.F1))), "Form_entakhab_hasab_asli",
                Sub(p) AccountingWindow.Picking(p, code_h))
    End Sub

    ' --- books and reports ---

    <Fact>
    Public Sub TrialBalanceOfGeneralAccountsBalances()
        SeedChart()
        SeedVoucher(503, 3000, posted:=True)
        Dim filter As Form = DefaultForm("Form_Taraze_Kol")
        Showing(filter)
        Try
            Ctl(Of RadioButton)(filter, "RadioButton1").Checked = True
            Ctl(Of Control)(filter, "TextBox1").Text = "503"
            Ctl(Of Control)(filter, "TextBox2").Text = "503"
            Ctl(Of ComboBox)(filter, "ComboBox2").SelectedIndex = 3
            Dim show As New Form_Show_Taraz2
            Showing(show)
            show.db_show()
            Dim t = CType(Ctl(Of DataGridView)(show, "DataGridView1").DataSource, DataTable)
            Assert.Equal({"101", "301"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("code_hk").ToString().Trim()).ToArray())
            Assert.Equal("3,000", Ctl(Of Control)(show, "TextBoxX7").Text)
            Assert.Equal("3,000", Ctl(Of Control)(show, "TextBoxX2").Text)
            show.Close()
        Finally
            filter.Hide()
        End Try
    End Sub
    ' The general ledger of cash (1-1) lists the posted voucher's debit line.
    <Fact>
    Public Sub GeneralLedgerListsAPostedVouchersLine()
        SeedChart()
        SeedVoucher(505, 5000, posted:=True)
        Dim filter As Form = DefaultForm("Form_Daftare_Kol11")
        Showing(filter)
        Try
            SetMember(filter, "g", 1)
            SetMember(filter, "k", 1)
            Ctl(Of Control)(filter, "TextBox5").Text = "101"
            Ctl(Of Control)(filter, "TextBox6").Text = "صندوق"
            Ctl(Of Control)(filter, "TextBox1").Text = "505"
            Ctl(Of Control)(filter, "TextBox2").Text = "505"
            Dim show As Form = DefaultForm("Form_Show_Dafater")
            Showing(show)
            Invoke(show, "db_show")
            Dim t = CType(Ctl(Of DataGridView)(show, "DataGridView1").DataSource, DataTable)
            show.Hide()
            Assert.Equal({"505:5000"}, t.Rows.Cast(Of DataRow).Select(Function(r) r("code_s").ToString().Trim() & ":" & CDec(r("mab_bad")).ToString("0")).ToArray())
        Finally
            filter.Hide()
        End Try
    End Sub

    ' --- budget ---

    ' "بودجه مصوب عمران" writes, for each registered village, its development items with the
    ' proposed and approved amounts into a workbook in the chosen folder; "بودجه مصوب درآمد" writes
    ' the year's revenue items with theirs into one named after the company the sign-in chose.
    <Fact>
    Public Sub ApprovedDevelopmentBudgetGoesToAWorkbookPerVillage()
        Dim dir As String = Path.Combine(Path.GetTempPath(), "calriro-export-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        Exec("delete from dehyari where code_dy='T9'; delete from sal_mali where code_dy='T9'; delete from tafsili_hasab where code_dy='T9'; delete from budje_pishnahadi_hazineomrani_manabetamin where code_dy='T9'")
        Exec("insert into dehyari (code_a,code_sh,code_b,code_da,code_dy,name_dy,Sabt) values ('0','0','0','0','T9',N'دهیاری نمونه آزمون',1)")
        Exec("insert into sal_mali (code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values (9004,N'1403',@s,@p,'0','0','0','0','T9')", args:={"@s", Sal & "/01/01", "@p", Sal & "/12/29"})
        Exec("insert into tafsili_hasab (salmali,code_g,code_k,code_m,code_t,name_t,code_h,code_a,code_sh,code_b,code_da,code_dy) values (9004,8,3,1,1,N'آسفالت معابر','80301001','0','0','0','0','T9')")
        Exec("insert into budje_pishnahadi_hazineomrani_manabetamin (salmali,code_g,code_k,code_m,code_t,code_a,code_sh,code_b,code_da,code_dy,ms_manbae_tamin,ms_etabar_pishnahadi,pi_etabar_pishnahadi) values (9004,8,3,1,1,'0','0','0','0','T9',N'دولتی',2000000,1500000)")
        modPublic.CodeGHazine = 8
        modPublic.NoeShahr = "روستایی"
        Dim f As New Frm_ExportToexcelBodje1
        Dim picker = CType(f.GetType().GetProperty("FolderBrowserDialog1", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), FolderBrowserDialog)
        Dim seen As New List(Of String)
        ' The person picks the folder in the dialog and closes the message that follows.
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub(s, e)
                                   For Each d As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       seen.Add(d.GetType().Name)
                                       picker.SelectedPath = dir
                                       d.DialogResult = DialogResult.OK
                                   Next
                               End Sub
        Try
            Showing(f)
            timer.Start()
            Ctl(Of Button)(f, "Button1").PerformClick()
            timer.Stop()
            Dim file As String = Path.Combine(dir, "نمونه آزمون - بودجه مصوب عمران روستایی سال " & Sal & ".xlsx")
            Assert.True(IO.File.Exists(file), String.Join(" / ", seen) & ": " & String.Join(", ", Directory.GetFiles(dir)))
            Dim sheet As Object = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(file).Sheets(1)
            Assert.Equal({"80301001", "آسفالت معابر", "0", "0", "1500000", "2000000"}, Enumerable.Range(1, 6).Select(Function(c) CStr(sheet.Cells(3, c).Text).Trim()).ToArray())

            Exec("insert into tafsili_hasab2 (salmali,code_g,code_k,code_m,code_t,code_t2,name_t2,code_h,code_a,code_sh,code_b,code_da,code_dy) values (@y,7,1,9,1,1,N'عوارض آزمون','7010900100001','0','0','0','0','0')", args:={"@y", Year})
            Exec("insert into budje_pishnahadi_daramad (salmali,code_g,code_k,code_m,code_t,code_t2,mab_boje_p,mab_boje_m,code_a,code_sh,code_b,code_da,code_dy) values (@y,7,1,9,1,1,3000000,2500000,'0','0','0','0','0')", args:={"@y", Year})
            timer.Start()
            Ctl(Of Button)(f, "Button2").PerformClick()
            timer.Stop()
            file = Path.Combine(dir, "شهرداری آزمون - بودجه مصوب درآمد روستایی سال " & Sal & ".xlsx")
            Assert.True(IO.File.Exists(file), String.Join(" / ", seen) & ": " & String.Join(", ", Directory.GetFiles(dir)))
            sheet = New Microsoft.Office.Interop.Excel.Application().Workbooks.Open(file).Sheets(1)
            Dim line = Enumerable.Range(3, 20).First(Function(r) CStr(sheet.Cells(r, 1).Text).Trim() = "7010900100001")
            Assert.Equal({"عوارض آزمون", "3000000", "2500000"}, {2, 8, 9}.Select(Function(c) CStr(sheet.Cells(line, c).Text).Trim()).ToArray())
        Finally
            timer.Stop()
            f.Close()
            Exec("delete from dehyari where code_dy='T9'; delete from sal_mali where code_dy='T9'; delete from tafsili_hasab where code_dy='T9'; delete from budje_pishnahadi_hazineomrani_manabetamin where code_dy='T9'")
            Exec("delete from tafsili_hasab2 where code_h='7010900100001'; delete from budje_pishnahadi_daramad where code_g=7 and code_k=1 and code_m=9 and code_dy='0'")
            Directory.Delete(dir, True)
        End Try
    End Sub
End Class
