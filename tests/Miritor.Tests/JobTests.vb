Imports System.Data.SqlClient
Imports System.Reflection
Imports Miritor

' One test per payroll job, through the program's own forms and routines, against the stand-in.
Partial Public Class PayrollTests
    ' Runs a statement with its values as parameters (@p0, @p1, ...) on the company database.
    Private Shared Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Using cmd As New SqlCommand(sql, Fensaro.set_data.con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    Private Shared Sub Run(ByVal target As Object, ByVal routine As String)
        target.GetType().GetMethod(routine, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, Nothing)
    End Sub

    Private Shared Function Field(Of T)(ByVal target As Object, ByVal name As String) As T
        Dim f As FieldInfo = target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If f IsNot Nothing Then Return CType(f.GetValue(target), T)
        Return CType(target.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target), T)
    End Function

    ' Employment types (انواع استخدام), which the payroll keeps apart for each council.
    <Fact>
    Public Sub EmploymentTypeIsSavedForTheCouncil()
        Dim name As String = "قراردادی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Payroll(EmploymentType(name))
        Dim rows As DataTable = Query("select code_estekhdam,NoeEstekhdamAsli,NoeEstekhdamPakna from p_estekhdam where noe_estekhdam=@p0 and code_dy=@p1", name, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("قراردادی", rows.Rows(0)("NoeEstekhdamAsli").ToString().Trim())
        Assert.True(CInt(rows.Rows(0)("code_estekhdam")) > 0)
    End Sub

    ' Decree types (انواع حکم), written under the council the picker chose.
    <Fact>
    Public Sub DecreeTypeIsSavedForTheCouncil()
        Dim title As String = "حکم " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Payroll(DecreeType(title))
        Dim rows As DataTable = Query("select noe,vaziat from p_Ev_Anvae_Hokm where anvan=@p0 and code_dy=@p1 and code_da='0'", title, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("حقوق", rows.Rows(0)("noe").ToString().Trim())
        Assert.Equal("مشغول به خدمت", rows.Rows(0)("vaziat").ToString().Trim())
    End Sub

    ' Pay elements (معرفی مزایا): earnings booked to an account of the council's chart; a second
    ' one can be saved after the first.
    <Fact>
    Public Sub EarningsAreDefinedOneAfterAnother()
        Dim names() As String = {"کمک " & Guid.NewGuid().ToString("N").Substring(0, 6), "مزایای " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        Payroll(Earnings(names(0), "ورودی", names(1), "حکمی"))
        For Each name As String In names
            Dim rows As DataTable = Query("select noe_mazaya,code_g,code_k,code_m,parameter from p_av_moarefi_mazaya where name_mazaya=@p0 and code_dy=@p1", name, Scope)
            Assert.True(rows.Rows.Count = 1, name & ": " & String.Join(" / ", Shown))
            Assert.Equal(7, CInt(rows.Rows(0)("code_g")))
            Assert.Equal(1, CInt(rows.Rows(0)("code_m")))
        Next
    End Sub

    ' An earning's formula (محاسباتی) with a condition that uses greater-or-equal, the "=>" the
    ' formula window writes: the condition passes its check and is saved with the formula.
    <Fact>
    Public Sub EarningFormulaIsSavedWithAGreaterOrEqualCondition()
        Session()
        Dim type As String = "کارمند " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim name As String = "مزایای " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim code As Integer
        Payroll(EmploymentType(type),
                Window(Of Frm_Main_payroll)(Sub(m) code = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", type)),
                EarningFor(name, "محاسباتی", Function() code, True))
        Dim rows As DataTable = Query("select ebarat_sharti from p_avmazaya_mohasebat where name_mazaya=@p0 and code_dy=@p1", name, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("~3~=>~1", rows.Rows(0)(0).ToString().Trim())
    End Sub

    ' "خصوصیات عوامل حقوقی": an earning's account for an employment type changed in the account
    ' column (F1) of the earnings' list, the account picked on the tab the picker opens on (جستجوی
    ' ریز): the earning of that type is booked to the picked account, which the list shows after
    ' the save; so too for an earning whose name has an apostrophe.
    <Theory>
    <InlineData("مزایای ")>
    <InlineData("مزایای 'ویژه' ")>
    Public Sub EarningAccountIsChangedInTheItemsProperties(ByVal prefix As String)
        Session()
        Dim type As String = "کارمند " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim name As String = prefix & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim code As Integer
        Dim account As String = ""
        Payroll(EmploymentType(type),
                Window(Of Frm_Main_payroll)(Sub(m) code = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", type)),
                EarningFor(name, "حکمی", Function() code),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "خصوصیاتعواملحقوقیToolStripMenuItem")),
                Window(Of Frm_KososoiyatAvamel)(Sub(f)
                                                    Field(Of ComboBox)(f, "Combobox_fensaro1").SelectedIndex = 1
                                                    Field(Of Control)(f, "te1").Text = CStr(code)
                                                    Field(Of Control)(f, "t1").Text = CStr(Year)
                                                    Click(f, "EditToolStripButton")
                                                    Dim grid As Object = Field(Of DataGridView)(f, "DataGridView1")
                                                    Dim row As DataGridViewRow = CType(grid, DataGridView).Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells.Cast(Of DataGridViewCell).Any(Function(c) Trim(c.Value & "") = name))
                                                    For Each cell As DataGridViewCell In row.Cells
                                                        If cell.Visible Then
                                                            CType(grid, DataGridView).CurrentCell = cell
                                                            If grid.CurrentColumn.Index = 17 Then Exit For
                                                        End If
                                                    Next
                                                    Invoke(f, "DataGridView1_KeyDown1", grid, New KeyEventArgs(Keys.F1))
                                                End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) PickAccount(picker, "301001")),
                Window(Of Frm_KososoiyatAvamel)(Sub(f)
                                                    Click(f, "SaveToolStripButton")
                                                    account = Trim(Field(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(0).Value & "") = name).Cells(17).Value & "")
                                                    f.Close()
                                                End Sub))
        Dim rows As DataTable = Query("select code_g,code_k,code_m from p_mazaya_estekhdam_hesab where name_mazaya=@p0 and code_estekhdam=@p1 and code_dy=@p2", name, code, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal({3, 1, 1}, {0, 1, 2}.Select(Function(i) CInt(rows.Rows(0)(i))).ToArray())
        Assert.Equal("301001", account)
    End Sub

    ' "خصوصیات عوامل حقوقی": a deduction of an employment type paid for Farvardin and Ordibehesht,
    ' issued in Khordad and in force from Farvardin, given a validity (تاریخ اعتبار) of Farvardin of
    ' this year, its month picked with F1: refused, as Ordibehesht's pay comes after it.
    <Fact>
    Public Sub ItemsPropertiesRefuseAValidityBeforeCalculatedPay()
        Dim paid As PaidStaff = PaidAt(30000000D, True)
        Dim name As String = "قسط " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim type As Func(Of Integer) = Function() paid.Type
        Dim stages As New List(Of Stage)(MonthlyPay(type, 2))
        stages.AddRange(Deduction(name, type, 3, 1))
        stages.Add(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "خصوصیاتعواملحقوقیToolStripMenuItem")))
        stages.Add(Window(Of Frm_KososoiyatAvamel)(Sub(f)
                                                       Field(Of ComboBox)(f, "Combobox_fensaro1").SelectedIndex = 2
                                                       Field(Of Control)(f, "te1").Text = CStr(paid.Type)
                                                       Field(Of Control)(f, "t1").Text = CStr(Year)
                                                       Click(f, "EditToolStripButton")
                                                       Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                       TypeInto(grid, name, 6, CStr(Year))
                                                       grid.CurrentCell = grid.CurrentRow.Cells(7)
                                                       Invoke(f, "DataGridView1_KeyDown1", grid, New KeyEventArgs(Keys.F1))
                                                   End Sub))
        stages.Add(Window(Of F1_Frm_Entekhab)(Sub(picker)
                                                  Dim grid As DataGridView = Field(Of DataGridView)(picker, "DataGridView1")
                                                  ClickRow(grid, 0, "فروردین")
                                                  Invoke(picker, "DataGridView1_KeyDown", grid, New KeyEventArgs(Keys.Enter))
                                              End Sub))
        stages.Add(Window(Of Frm_KososoiyatAvamel)(Sub(f)
                                                       Click(f, "SaveToolStripButton")
                                                       f.Close()
                                                   End Sub))
        ' A deduction may not be issued after today, so a run in Farvardin or Ordibehesht takes a
        ' day of Khordad as the program's day (the server's date); a later run keeps its own.
        Dim today As Date = Miritor.modPublic.dRemoteDate
        Dim khordad As Date = New Globalization.PersianCalendar().ToDateTime(Year, 3, 15, 0, 0, 0, 0)
        If today < khordad Then Miritor.modPublic.dRemoteDate = khordad
        Try
            Payroll(stages.ToArray())
        Finally
            Miritor.modPublic.dRemoteDate = today
        End Try
        Assert.Contains("بعد از تاریخ اعتبار فوق حقوق ثبت شده است", Shown)
    End Sub

    ' The monthly calculation (ورود اطلاعات ماهانه گروهی, محاسبه) of a person hired under a decree
    ' (حکم استخدام) in the council's normal tax group: pay from the decree, tax from the tax table
    ' the council's registration made (گروه عادی: nothing up to 27,500,000 a month, 10% above, up
    ' to 41,250,000), net pay the rest. The decree's pay line keeps the employment type.
    <Fact>
    Public Sub PayIsCalculatedFromTheDecreeInForce()
        Dim paid As PaidStaff = PaidPerson()
        Dim pay As DataTable = Query("select noe_amalkar,magdar from p_M_Mohasebe_Hogog where code_p=@p0 and code_dy=@p1 and sal_jari=@p2 and mah_jari=1", paid.Code, Scope, Year)
        Dim amount As Func(Of String, Decimal) = Function(item) CDec(pay.Select("noe_amalkar='" & item & "'").Single()("magdar"))
        Dim tax As Decimal = (30000000D - 27500000D) * 10D / 100D
        Assert.Equal(30000000D, amount("sum_mazaya"))
        Assert.Equal(30000000D, amount("maliat_mashmol"))
        Assert.Equal(tax, amount("mablag_maliat"))
        Assert.Equal(30000000D - tax, amount("sum_daryafti"))
        Dim line As DataTable = Query("select mablag,code_estekhdam from p_Ev_Ahkam_Hogog where code_p=@p0 and code_dy=@p1 and name_mazaya=N'حقوق پایه'", paid.Code, Scope)
        Assert.Equal(paid.Type, CInt(line.Rows(0)("code_estekhdam")))
    End Sub

    ' Personnel (اطلاعات پرسنل): a person saved under the council chosen in the picker.
    <Fact>
    Public Sub StaffRecordIsSavedUnderTheChosenCouncil()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Payroll(Person(code, "علی", "رضایی"))
        Dim rows As DataTable = Query("select name_p,family_p,code_mali,code_a,code_sh,code_b,code_da from p_etlate_persnel where code_p=@p0 and code_dy=@p1", code, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("رضایی", rows.Rows(0)("family_p").ToString().Trim())
        Assert.Equal("00" & code & "12", rows.Rows(0)("code_mali").ToString().Trim())
        Assert.Equal("0", rows.Rows(0)("code_da").ToString().Trim())
    End Sub

    ' "معرفی کسورات": a fixed (حکمی) deduction of its own, taken from the person's pay (no account
    ' or organisation), with its properties for employment type code from this month, or the month
    ' given (earlier months whose pay is calculated refuse new properties), in force from then or
    ' from the month start.
    Private Shared Function Deduction(ByVal name As String, ByVal type As Func(Of Integer), Optional ByVal month As Integer = 0, Optional ByVal start As Integer = 0) As Stage()
        If month = 0 Then month = New Globalization.PersianCalendar().GetMonth(Date.Now)
        If start = 0 Then start = month
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکسوراتToolStripMenuItem1")),
                Window(Of D_Frm_Av_marefi_Kosorat1)(Sub(f)
                                                        Click(f, "NewToolStripButton")
                                                        Field(Of Control)(f, "TextBox2").Text = name
                                                        Field(Of ComboBox)(f, "ComboBox6").SelectedItem = "حکمی"
                                                        Field(Of CheckBox)(f, "Ch1").Checked = True
                                                        Click(f, "SaveToolStripButton")
                                                    End Sub),
                Window(Of D_Frm_Av_marefi_Kosorat1)(Sub(f)
                                                        ' the save goes on to the نوع استخدام tab
                                                        ClickRow(Field(Of DataGridView)(f, "DataGridView3"), 0, CStr(type()))
                                                        Tab(f, "TabControl2", "TabItem3")
                                                        Field(Of Control)(f, "TextBoxX1").Text = CStr(Year)
                                                        Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = month - 1
                                                        Field(Of Control)(f, "TextBoxX11").Text = CStr(Year)
                                                        Field(Of ComboBox)(f, "ComboBox7").SelectedIndex = start - 1
                                                        If Field(Of ComboBox)(f, "ComboBox8").Enabled Then Field(Of ComboBox)(f, "ComboBox8").SelectedIndex = 0
                                                        Click(f, "SaveToolStripButton")
                                                        f.Close()
                                                    End Sub)}
    End Function

    ' Deduction decrees (حکم کسور و تعهدات): for the paid person, a new decree issued and in force
    ' from today (a month whose pay is not yet calculated) is saved under their pay decree; in its
    ' items window the amount typed for a deduction of their employment type is saved with it.
    <Fact>
    Public Sub DeductionDecreeIsSavedUnderThePayDecree()
        Dim paid As PaidStaff = PaidPerson()
        Dim c As New Globalization.PersianCalendar()
        Dim day As String = String.Format("{0}/{1:00}/{2:00}", c.GetYear(Date.Now), c.GetMonth(Date.Now), c.GetDayOfMonth(Date.Now))
        Dim name As String = "قسط " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim amount As Decimal = 1250000D
        Payroll(Deduction(name, Function() paid.Type),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "حکمکسوروتعهداتToolStripMenuItem")),
                Window(Of F_Frm_Ev_Hokm_Kosor)(Sub(f)
                                                   ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 1, paid.Code)
                                                   Click(f, "ButtonX1")
                                               End Sub),
                Window(Of F_Frm_Ev_Hokm_Kosor_moshakhasat)(Sub(f)
                                                               Field(Of Control)(f, "t3").Text = day
                                                               Field(Of Control)(f, "t4").Text = day
                                                               Click(f, "ToolStripButton4")
                                                           End Sub),
                Window(Of F_Frm_Ev_Hokm_Kosor_Kosor)(Sub(f)
                                                         TypeInto(Field(Of DataGridView)(f, "DataGridView1"), name, 1, CStr(amount))
                                                         Click(f, "ToolStripButton18")
                                                         f.Close()
                                                     End Sub),
                Window(Of F_Frm_Ev_Hokm_Kosor)(Sub(f) f.Close()))
        Dim rows As DataTable = Query("select k.shomare,k.date_ejra from p_Ev_Hokm_Kosor_moshakhasat k join p_Ev_Ahkam_Moshakhasat h on h.sh_hokm=k.sh_hokm and h.code_p=k.code_p and h.code_dy=k.code_dy where k.code_p=@p0 and k.code_dy=@p1", paid.Code, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(day, rows.Rows(0)("date_ejra").ToString().Trim())
        Dim items As DataTable = Query("select mablag,sabt from p_Ev_kosorat_hokm_kosor where code_p=@p0 and code_dy=@p1 and name_kosorat=@p2 and shomare=@p3", paid.Code, Scope, name, rows.Rows(0)("shomare"))
        Assert.True(items.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(amount, CDec(items.Rows(0)("mablag")))
    End Sub

    ' "احکام پرسنل" (side bar): the paid person's decrees, as their decree was issued: its type,
    ' the day it is in force from, and the employment type.
    <Fact>
    Public Sub PersonnelDecreesListThePersonsDecree()
        Dim paid As PaidStaff = PaidPerson()
        Dim shown As New List(Of String)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem21")),
                Window(Of F_Frm_Ev_Ahkam)(Sub(f)
                                              ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 2, paid.Code)
                                              For Each row As DataGridViewRow In Field(Of DataGridView)(f, "DataGridView2").Rows
                                                  shown.Add(String.Join(" ", {0, 3, 4}.Select(Function(i) Trim(row.Cells(i).Value & ""))))
                                              Next
                                              f.Close()
                                          End Sub))
        Assert.Equal({"حکم استخدام " & Year & "/01/01 " & paid.TypeName}, shown.ToArray())
    End Sub

    ' "حکم کارگزینی": a person's hiring decree and a later decree, from Farvardin 1, while another
    ' council defines a decree type of the hiring decree's title with the given status (vaziat);
    ' gives the person's code.
    Private Shared Function DecreesBesideAnotherCouncilsType(ByVal vaziat As String) As String
        Dim paid As PaidStaff = PaidPerson()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim hiring As String = "استخدام " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim raise As String = "افزایش " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Query("insert into p_Ev_Anvae_Hokm(anvan,noe,zaman,vaziat,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'غیر حقوق',N'در حین خدمت',@p1,'0','0','0','0','9902')", hiring, vaziat)
        Payroll(Person(code, "سارا", "نوری"),
                DecreeType(hiring),
                DecreeFrom(code, hiring, code & "1", paid, Year & "/01/01", 30000000D),
                DecreeType(raise),
                DecreeFrom(code, raise, code & "2", paid, Year & "/02/01", 31000000D))
        Return code
    End Function

    ' The decree after one whose title another council gives a leave type is saved: here that
    ' type is no leave, so no return from leave is asked for.
    <Fact>
    Public Sub DecreeAfterATitleThatIsALeaveElsewhereIsSaved()
        Dim code As String = DecreesBesideAnotherCouncilsType("مرخصی بدون حقوق")
        Assert.True(Query("select sh_hokm from p_Ev_Ahkam_Moshakhasat where sh_hokm=@p0 and code_dy=@p1", code & "2", Scope).Rows.Count = 1, String.Join(" / ", Shown))
    End Sub

    ' A later decree leaves the earlier one open when another council gives its title an
    ' end-of-service type: here that type does not end service.
    <Fact>
    Public Sub EarlierDecreeStaysOpenWhenItsTitleEndsServiceElsewhere()
        Dim code As String = DecreesBesideAnotherCouncilsType("پایان خدمت")
        Dim rows As DataTable = Query("select date_atabar from p_Ev_Ahkam_Moshakhasat where sh_hokm=@p0 and code_dy=@p1", code & "1", Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("", Trim(rows.Rows(0)("date_atabar") & ""))
    End Sub

    ' "سند حقوق": the Farvardin voucher of a person paid below the tax threshold, once their payable
    ' account is chosen ("اطلاعات پرسنل", حساب), is loaded (بارگذاری) and issued as a new voucher:
    ' it debits the wages with the pay and credits the person's account with it, and "اسناد صادر
    ' شده" lists it as the month's payroll voucher.
    <Fact>
    Public Sub IssuedPayrollVouchersAreListed()
        Dim paid As PaidStaff = PaidAt(20000000D)
        Dim listed As New List(Of String)
        Payroll(PayrollVoucher(paid),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "AsnadSadershodeh")),
                Window(Of M_Frm_As_Asnad)(Sub(f)
                                              For Each row As DataGridViewRow In Field(Of DataGridView)(f, "DataGridView1").Rows
                                                  listed.Add(String.Join(" ", {1, 2, 4}.Select(Function(c) Trim(row.Cells(c).Value & ""))))
                                              Next
                                              f.Close()
                                          End Sub))
        Dim lines As DataTable = VoucherLines(paid)
        Assert.Equal({"7,1,1,20000000,0", "3,1,1,0,20000000"}, Booked(lines))
        Assert.Contains(lines.Rows(0)("code_s") & " " & "سند حقوق" & " " & DateFunction.set_name_mah(1), listed)
    End Sub

    ' The tax groups the tax list files staff under.
    <Fact>
    Public Sub TaxGroupIsSaved()
        SignIn()
        Dim name As String = "گروه " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New A_Frm_Etelaate_Maliat
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "TextboxX_fensaroAll1").Text = ""
        Field(Of Control)(f, "TextboxX_fensaroAll2").Text = name
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt_gorohe_maliati")
        Finally
            t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select code_gorohe_maliati from p_gorohe_maliati where name_gorohe_maliati=@p0 and code_dy=@p1", name, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.True(CInt(rows.Rows(0)(0)) > 0)
    End Sub

    ' "اطلاعات بیمه": a workshop of the social-security list, saved with its insurer (an
    ' organisation of kind بیمه) picked with F1 in the branch box.
    <Fact>
    Public Sub InsuranceWorkshopIsSavedWithItsPickedInsurer()
        Dim branch As String = "شعبه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim insurer As String = "تامین اجتماعی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim number As String = CStr(New Random().Next(1000000, 9999999))
        Payroll(OrganisationWithBranch(branch, insurer, "بیمه"),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتبیمهToolStripMenuItem")),
                Window(Of A_Frm_Etelaate_Bime)(Sub(f)
                                                   Field(Of Control)(f, "TextboxX_chekadAll24").Text = number
                                                   Field(Of Control)(f, "TextboxX_chekadAll1").Text = "کارگاه دهیاری"
                                                   Field(Of Control)(f, "TextboxX_chekadAll11").Text = "دهیار"
                                                   Field(Of Control)(f, "TextboxX_chekadAll12").Text = "میدان اصلی"
                                                   Field(Of Control)(f, "TextboxX_chekadAll6").Focus()
                                                   Invoke(f, "TextboxX_fensaroAll6_KeyDown", Field(Of Control)(f, "TextboxX_chekadAll6"), New KeyEventArgs(Keys.F1))
                                               End Sub),
                Window(Of F1_Frm_Sazeman)(Sub(picker) Pick(picker, branch)),
                Window(Of A_Frm_Etelaate_Bime)(Sub(f)
                                                   Click(f, "saveToolStripButton1")
                                                   f.Close()
                                               End Sub))
        Dim rows As DataTable = Query("select k.name_kargah,s.name_sazeman from p_kargah k join p_sazeman s on s.code_sazeman=k.code_sazeman and s.code_dy=k.code_dy where k.shomare_kargah=@p0 and k.code_dy=@p1", number, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("کارگاه دهیاری", rows.Rows(0)("name_kargah").ToString().Trim())
        Assert.Equal(insurer, rows.Rows(0)("name_sazeman").ToString().Trim())
    End Sub

    ' "انواع استخدام": F1 in the health-insurance branch box of a new employment type lists the
    ' branches of insurance organisations only, not a tax office's branch.
    <Fact>
    Public Sub EmploymentTypesInsurancePickerListsOnlyInsurers()
        Dim branch As String = "شعبه " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim office As String = "اداره دارایی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim listed As String() = Nothing
        Payroll(OrganisationWithBranch(branch, office, "دارایی"),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "انواعاستخدامToolStripMenuItem1")),
                Window(Of B_Frm_Estekhtam)(Sub(f)
                                               Click(f, "NewToolStripButton")
                                               Press(f, "t10", Keys.F1)
                                           End Sub),
                Window(Of F1_Frm_Sazeman)(Sub(picker)
                                              Application.RaiseIdle(EventArgs.Empty)
                                              listed = Field(Of DataGridView)(picker, "DataGridView1").Rows.Cast(Of DataGridViewRow).Select(Function(r) Trim(r.Cells(0).Value & "")).ToArray()
                                              picker.Close()
                                          End Sub),
                Window(Of B_Frm_Estekhtam)(Sub(f) f.Close()))
        Assert.DoesNotContain(branch, listed)
    End Sub

    ' The bank accounts salaries are paid from, which the payment vouchers and bank files name.
    <Fact>
    Public Sub BankAccountIsSaved()
        SignIn()
        Dim account As String = CStr(New Random().Next(10000000, 99999999))
        Dim edition As Integer = Miritor.set_narmafzar.NoeMali
        Miritor.set_narmafzar.NoeMali = 0
        Dim f As New A_Frm_Bank
        Try
            f.Show()
            Application.DoEvents()
            f.code_sazeman = 5 : f.code_g = 1 : f.code_k = 2 : f.code_m = 3 : f.code_t = CInt(account)
            Field(Of Control)(f, "TextboxX_chekadAll1").Text = ""
            Field(Of Control)(f, "TextboxX_chekadAll8").Text = "بانک ملی"
            Field(Of Control)(f, "TextboxX_chekadAll3").Text = account
            Field(Of Control)(f, "TextBoxX1").Text = "بانک ملی جاری"
            Field(Of Control)(f, "TextboxX_chekadAll4").Text = "02100000000"
            Dim t As Timer = AnswerYes()
            Try
                Run(f, "sabt")
            Finally
                t.Stop()
            End Try
        Finally
            f.Close()
            Miritor.set_narmafzar.NoeMali = edition
        End Try
        Dim rows As DataTable = Query("select code_bank,code_sazeman,telphone from p_bank where shomare_hesab=@p0", account)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(5, CInt(rows.Rows(0)("code_sazeman")))
    End Sub

    ' The monthly salary list (لیست حقوق و فیش ماهانه, on the side bar): the month's staff of the
    ' employment type moved to the chosen side, its C2 choice, then the list's button: the
    ' month's salaries show the person's base pay (titled پایه سنوات for councils), tax and net.
    <Fact>
    Public Sub MonthlySalaryListShowsPayTaxAndNetPerPerson()
        Dim paid As PaidStaff = PaidPerson()
        Dim cells As New Dictionary(Of String, Double)
        Payroll(SalaryList(paid, Sub(list)
                                     Field(Of ComboBox)(list, "C2").SelectedIndex = 0
                                     Click(list, "ToolStripButton3")
                                 End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog_M0A)(Sub(f)
                                                          Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                          Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) Trim(r.Cells(0).Value & "") = paid.Code)
                                                          For Each column As DataGridViewColumn In grid.Columns
                                                              If column.Index > 1 Then cells(column.HeaderText.Trim()) = Val(row.Cells(column.Index).Value & "")
                                                          Next
                                                          f.Close()
                                                      End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list) list.Close()))
        Assert.Equal(CDbl(paid.Pay), cells("پایه سنوات"))
        Assert.Equal(CDbl(paid.Tax), cells("مالیات"))
        Assert.Equal(CDbl(paid.Pay - paid.Tax), cells("خالص پرداختی"))
    End Sub

    ' The overall payroll list (its C2 choice, then the list's button) puts the person's calculated
    ' pay, tax and net pay under their columns.
    <Fact>
    Public Sub OverallPayrollListShowsPayAndTaxPerPerson()
        Dim paid As PaidStaff = PaidPerson()
        Dim cells As New Dictionary(Of String, Double)
        Payroll(SalaryList(paid, Sub(list)
                                     Field(Of ComboBox)(list, "C2").SelectedIndex = 1
                                     Click(list, "ToolStripButton3")
                                 End Sub),
                Window(Of Frm_M_gozaresh_Hogog_MKol)(Sub(f)
                                                         Dim row As DataGridViewRow = Field(Of DataGridView)(f, "DataGridView1").Rows.Cast(Of DataGridViewRow).Single(Function(r) Trim(r.Cells(0).Value & "") = paid.Code)
                                                         For Each column As String In {"sum_mazaya", "mablag_maliat", "sum_daryafti"}
                                                             cells(column) = CDbl(row.Cells(column).Value)
                                                         Next
                                                         f.Close()
                                                     End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list) list.Close()))
        Assert.Equal(CDbl(paid.Pay), cells("sum_mazaya"))
        Assert.Equal(CDbl(paid.Tax), cells("mablag_maliat"))
        Assert.Equal(CDbl(paid.Pay - paid.Tax), cells("sum_daryafti"))
    End Sub

    ' The monthly salary list's search boxes over its left list (the month's staff not chosen): a
    ' code no one has leaves the list empty; the paid person's family name lists them.
    <Fact>
    Public Sub MonthlySalaryListSearchesItsLeftList()
        Dim paid As PaidStaff = PaidPerson()
        Dim found As New List(Of Integer)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem16")),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list)
                                                         Field(Of Control)(list, "te1").Text = CStr(paid.Type)
                                                         Field(Of Control)(list, "t1").Text = CStr(Year)
                                                         Field(Of ComboBox)(list, "c1").SelectedIndex = 0
                                                         For Each search As String() In {({"t3", paid.Code & "9"}), ({"t3", ""}), ({"t4", "کریمی"})}
                                                             Field(Of Control)(list, search(0)).Text = search(1)
                                                             If search(1) <> "" Then found.Add(Field(Of DataGridView)(list, "DataGridView1").Rows.Cast(Of DataGridViewRow).Count(Function(r) Trim(r.Cells(1).Value & "") = paid.Code))
                                                         Next
                                                         list.Close()
                                                     End Sub))
        Assert.Equal({0, 1}, found.ToArray())
    End Sub

    ' --- rules the jobs rest on ---

    ' A leaving decree must be a non-pay decree issued at the end of employment; the save stops
    ' with the rule's message and writes nothing.
    <Fact>
    Public Sub LeavingDecreeTypeMustBeNonPayAtTheEndOfEmployment()
        SignIn()
        Dim title As String = "پایان " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New F_Frm_Ev_Anvae_Hokm
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "t1").Text = title
        Field(Of ComboBox)(f, "c3").SelectedIndex = 1
        Field(Of ComboBox)(f, "c1").SelectedIndex = 0
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt")
        Finally
            t.Stop()
            f.Close()
        End Try
        Assert.Contains(Shown, Function(m) m.Contains("لطفا نوع حکم را غیر حقوقی انتخاب نمائید"))
        Assert.Equal(0, Query("select anvan from p_Ev_Anvae_Hokm where anvan=@p0", title).Rows.Count)
    End Sub

    ' A national code shorter than ten characters, or one another employee holds, is refused.
    <Fact>
    Public Sub StaffNationalCodeMustBeTenCharactersAndUnique()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,code_mali,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'حسن',N'احمدی','0011223344',1,0,'0','0','0','0',@p1)", "x" & code, Scope)
        For Each mali As String In {"12345", "0011223344"}
            Dim f As New C_Frm_Etlate_persnel12
            f.Show()
            Application.DoEvents()
            f.code_a = "0" : f.code_sh = "0" : f.code_b = "0" : f.code_da = "0" : f.code_dy = Scope
            Field(Of Control)(f, "TextBox1").Text = code
            Field(Of Control)(f, "TextBox2").Text = "علی"
            Field(Of Control)(f, "TextBox3").Text = "رضایی"
            Field(Of Control)(f, "TextBox10").Text = mali
            Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
            Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
            Dim t As Timer = AnswerYes()
            Try
                Run(f, "sabt_p")
            Finally
                t.Stop()
                f.Close()
            End Try
            Assert.Contains(Shown, Function(m) m.Contains(If(mali.Length < 10, "کد ملی نامعتبر می باشد", "کد ملی فوق قبلا ثبت شده است")))
        Next
        Assert.Equal(0, Query("select code_p from p_etlate_persnel where code_p=@p0", code).Rows.Count)
    End Sub

    ' "جدول مالیات", its first tab: a person whose national code begins with zero, typed digit by
    ' digit, is saved under the tax office picked with F1.
    <Fact>
    Public Sub TaxPayerWithNationalCodeBeginningWithZeroIsSaved()
        Dim office As String = "اداره " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim tax As String = "دارایی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim code As String = "00" & CStr(New Random().Next(10000000, 99999999))
        Payroll(OrganisationWithBranch(office, tax, "دارایی"),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "جدولمالیاتToolStripMenuItem")),
                Window(Of A_Frm_Etelaate_Maliat)(Sub(f)
                                                     Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = 1
                                                     Field(Of Control)(f, "TextboxX_fensaroAll9").Text = "علی"
                                                     Field(Of Control)(f, "TextboxX_fensaroAll10").Text = "رضایی"
                                                     Dim box As Control = Field(Of Control)(f, "TextboxX_fensaroAll11")
                                                     For Each c As Char In code
                                                         box.Text &= c
                                                     Next
                                                     Invoke(f, "TextboxX_fensaroAll11_KeyDown", box, New KeyEventArgs(Keys.Enter))
                                                     Field(Of Control)(f, "t1").Text = "1"
                                                     Field(Of Control)(f, "t2").Text = "10101010101"
                                                     Invoke(f, "TextboxX_fensaroAll25_KeyUp", Field(Of Control)(f, "TextboxX_fensaroAll25"), New KeyEventArgs(Keys.F1))
                                                 End Sub),
                Window(Of F1_Frm_Sazeman)(Sub(picker) Pick(picker, office)),
                Window(Of A_Frm_Etelaate_Maliat)(Sub(f)
                                                     Click(f, "SaveToolStripButton")
                                                     f.Close()
                                                 End Sub))
        Dim rows As DataTable = Query("select nam from p_etelaate_maliat where TIN_codemeli=@p0 and code_dy=@p1", code, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.DoesNotContain("کد ملی نامعتبر می باشد", Shown)
    End Sub

    ' "معرفی مزایا": a search of an earning's employment types (نوع استخدام) that finds none
    ' leaves the list empty, and Enter in the empty list does nothing.
    <Fact>
    Public Sub EnterInAnEarningsEmptyEmploymentListDoesNothing()
        Session()
        Dim name As String = "مزایای " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim rows As Integer = -1
        Payroll(Earnings(name, "حکمی"),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمزایاوکسواتToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                       ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                       Tab(f, "TabControl2", "TabItem3")
                                                       Field(Of Control)(f, "TextBoxX4").Text = "هیچ " & name
                                                       Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView3")
                                                       rows = grid.Rows.Count
                                                       grid.Focus()
                                                       Invoke(f, "DataGridView3_KeyDown", grid, New KeyEventArgs(Keys.Enter))
                                                       f.Close()
                                                   End Sub))
        Assert.Equal(0, rows)
    End Sub

    ' "معرفی مزایا": Edit opens an earning the user made for editing, and Delete, after its name
    ' was changed, removes it.
    <Fact>
    Public Sub EarningTheUserMadeIsEditedAndDeleted()
        Session()
        Dim name As String = "مزایای " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim editable As Boolean = False
        Payroll(Earnings(name, "حکمی"),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمزایاوکسواتToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                       ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                       Click(f, "editToolStripButton")
                                                       editable = Field(Of Control)(f, "TextBox2").Enabled
                                                       Field(Of Control)(f, "TextBox2").Text = name & " نو"
                                                       Click(f, "deleteToolStripButton")
                                                       f.Close()
                                                   End Sub))
        Assert.True(editable, String.Join(" / ", Shown))
        Assert.Equal(0, Query("select name_mazaya from p_av_moarefi_mazaya where name_mazaya=@p0 and code_dy=@p1", name, Scope).Rows.Count)
    End Sub

    ' A form of the properties opened from its menu item and closed: the properties another council
    ' left unfinished (issue year 0) in p_av_<item>_khososiat stay; closing clears only the
    ' council's own.
    Private Shared Sub ClosingKeepsAnotherCouncilsUnfinished(Of T As Form)(ByVal item As String, ByVal prefix As String, ByVal other As String, ByVal menu As String)
        Session()
        Dim name As String = prefix & Guid.NewGuid().ToString("N").Substring(0, 6)
        Query("insert into p_av_" & item & "_khososiat(name_" & item & ",code_estekhdam,code_makhfi,sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,sabt,geyre_faal,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,1,0,0,0,0,0,0,'0','0','0','0',@p1)", name, other)
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, menu)),
                    Window(Of T)(Sub(f) f.Close()))
            Assert.Equal(1, Query("select name_" & item & " from p_av_" & item & "_khososiat where name_" & item & "=@p0 and code_dy=@p1", name, other).Rows.Count)
        Finally
            Query("delete from p_av_" & item & "_khososiat where code_dy=@p0", other)
        End Try
    End Sub

    ' "معرفی کارکرد", opened and closed.
    <Fact>
    Public Sub ClosingTheWorkItemsKeepsAnotherCouncilsUnfinishedProperties()
        ClosingKeepsAnotherCouncilsUnfinished(Of D_Frm_Av_Marefi_karkard)("karkard", "کارکرد ", "9902", "معرفیکارکردToolStripMenuItem")
    End Sub

    ' "معرفی مزایا", opened and closed.
    <Fact>
    Public Sub ClosingTheEarningsKeepsAnotherCouncilsUnfinishedProperties()
        ClosingKeepsAnotherCouncilsUnfinished(Of D_Frm_Av_Marefi_Mazaya1)("mazaya", "مزایای ", "9902", "معرفیمزایاوکسواتToolStripMenuItem1")
    End Sub

    ' "معرفی کسورات", opened and closed.
    <Fact>
    Public Sub ClosingTheDeductionsKeepsAnotherCouncilsUnfinishedProperties()
        ClosingKeepsAnotherCouncilsUnfinished(Of D_Frm_Av_marefi_Kosorat1)("kosorat", "کسر ", "9906", "معرفیکسوراتToolStripMenuItem1")
    End Sub

    ' "معرفی تعهدات کارفرما", opened and closed.
    <Fact>
    Public Sub ClosingTheEmployerCommitmentsKeepsAnotherCouncilsUnfinishedProperties()
        ClosingKeepsAnotherCouncilsUnfinished(Of D_Frm_Av_marefi_Taahodat_karfarma11)("taahodat", "تعهد ", "9907", "معرفیتعهداتکارفرماToolStripMenuItem")
    End Sub

    ' A severance window (ذخیره سنوات) opened from its menu item: a search of the staff by a code or
    ' a name typed with an apostrophe lists none, and the window goes on.
    Private Shared Sub SearchTakesAnApostrophe(Of T As Form)(ByVal menu As String)
        Session()
        Dim listed As New List(Of Integer)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, menu)),
                Window(Of T)(Sub(f)
                                 For Each pair In {({"TextBox1", "1'"}), ({"TextBox2", "علی'"})}
                                     Field(Of Control)(f, pair(0)).Text = pair(1)
                                     listed.Add(Field(Of DataGridView)(f, "DataGridView1").Rows.Count)
                                 Next
                                 f.Close()
                             End Sub))
        Assert.Equal({0, 0}, listed.ToArray())
    End Sub

    ' "تاریخ مبنای محاسبه".
    <Fact>
    Public Sub SeveranceDateSearchTakesAnApostrophe()
        SearchTakesAnApostrophe(Of D_Frm_Av_Sanavat_Tarikh)("تاریخمبنایمحاسبهToolStripMenuItem")
    End Sub

    ' "اول دوره ذخیره سنوات".
    <Fact>
    Public Sub SeveranceOpeningSearchTakesAnApostrophe()
        SearchTakesAnApostrophe(Of D_Frm_Av_Sanavat_Avalye)("اولدورهذخیرهسنواتToolStripMenuItem")
    End Sub

    ' "معرفی کارکرد": the properties of a work-time item, copied (کپی خصوصیات) and pasted
    ' (جایگذاری خصوصیات) on another item, are the council's own, also where another council's item
    ' of the same name holds later ones.
    <Fact>
    Public Sub PastedWorkItemTakesTheCouncilsOwnProperties()
        Session()
        Dim suffix As String = Guid.NewGuid().ToString("N").Substring(0, 6), typeName As String = "کارگر " & suffix, type As Integer
        Dim source As String = "کارکرد " & suffix, target As String = "کارکرد دوم " & suffix, other As String = "9902"
        Dim typeCode As Func(Of Integer) = Function() type
        Try
            Payroll(EmploymentType(typeName),
                    Window(Of Frm_Main_payroll)(Sub(m) type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", typeName)),
                    WorkItem(source, typeCode),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکارکردToolStripMenuItem")),
                    Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                           Click(f, "NewToolStripButton")
                                                           Field(Of Control)(f, "TextBox2").Text = target
                                                           Click(f, "SaveToolStripButton")
                                                           f.Close()
                                                       End Sub),
                    Window(Of Frm_Main_payroll)(Sub(main)
                                                    Query("insert into p_av_karkard_khososiat(name_karkard,code_makhfi,code_estekhdam,sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,sabt,geyre_faal,code_a,code_sh,code_b,code_da,code_dy) values(@p0,99,@p1,@p2,1,@p2,1,1,0,'0','0','0','0',@p3)", source, type, Year, other)
                                                    Click(main, "معرفیکارکردToolStripMenuItem")
                                                End Sub),
                    Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                           Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView2")
                                                           ClickRow(grid, 0, source)
                                                           Click(f, "ToolStripMenuItem5")
                                                           grid.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(0).Value & "") = target).Cells(2).Value = True
                                                           Click(f, "ToolStripMenuItem6")
                                                           f.Close()
                                                       End Sub))
        Finally
            Query("delete from p_av_karkard_khososiat where code_dy=@p0", other)
        End Try
        Assert.Equal({CStr(Year)}, Query("select sale_sodor from p_av_karkard_khososiat where name_karkard=@p0 and code_estekhdam=@p1 and code_dy=@p2", target, type, Scope).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray())
    End Sub

    ' "معرفی کارکرد": a work-time item's properties, copied (کپی خصوصیات) from one employment type,
    ' then copied again on a type that has none (refused), are pasted whole on that type.
    <Fact>
    Public Sub RefusedCopyOfWorkItemPropertiesKeepsTheLastCopy()
        Session()
        Dim suffix As String = Guid.NewGuid().ToString("N").Substring(0, 6), item As String = "کارکرد " & suffix
        Dim first As String = "کارگر " & suffix, second As String = "کارمند " & suffix, type As Integer, other As Integer
        Payroll(EmploymentType(first), EmploymentType(second),
                Window(Of Frm_Main_payroll)(Sub(m)
                                                type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", first)
                                                other = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", second)
                                            End Sub),
                WorkItem(item, Function() type),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکارکردToolStripMenuItem")),
                Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                       Dim types As DataGridView = Field(Of DataGridView)(f, "DataGridView3")
                                                       ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, item)
                                                       Tab(f, "TabControl2", "TabItem3")
                                                       ClickRow(types, 0, CStr(type))
                                                       Tab(f, "TabControl2", "TabItem4")
                                                       ClickRow(Field(Of DataGridView)(f, "DataGridView4"), 0, CStr(Year))
                                                       Click(f, "ToolStripMenuItem2")
                                                       Tab(f, "TabControl2", "TabItem3")
                                                       ClickRow(types, 0, CStr(other))
                                                       Tab(f, "TabControl2", "TabItem4")
                                                       Click(f, "ToolStripMenuItem2")
                                                       Tab(f, "TabControl2", "TabItem3")
                                                       types.Rows.Cast(Of DataGridViewRow).First(Function(r) Trim(r.Cells(0).Value & "") = CStr(other)).Cells(3).Value = True
                                                       Click(f, "جایگذاریخصوصیاتToolStripMenuItem")
                                                       f.Close()
                                                   End Sub))
        Assert.Equal({CStr(Year)}, Query("select sale_sodor from p_av_karkard_khososiat where name_karkard=@p0 and code_estekhdam=@p1 and code_dy=@p2", item, other, Scope).Rows.Cast(Of DataRow).Select(Function(r) r(0).ToString()).ToArray())
    End Sub

    ' "اطلاعات بیمه", tab تامین اجتماعی: the minimum and maximum pay from a date on are saved.
    <Fact>
    Public Sub SocialSecurityPayLimitsAreSaved()
        Dim day As String = Year & "/06/" & CStr(New Random().Next(10, 29))
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتبیمهToolStripMenuItem")),
                Window(Of A_Frm_Etelaate_Bime)(Sub(f)
                                                   Tab(f, "TabControl1", "TabItem2")
                                                   Field(Of Control)(f, "TextboxX_chekadAll2").Text = day
                                                   Field(Of Control)(f, "TextboxX_chekadAll3").Text = "5000000"
                                                   Field(Of Control)(f, "TextboxX_chekadAll4").Text = "20000000"
                                                   Click(f, "saveToolStripButton1")
                                                   f.Close()
                                               End Sub))
        Dim rows As DataTable = Query("select hadagal_hogug,hadaksar_hogug from p_tamin_ejtemai where tarikh_ejra=@p0", day)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(5000000D, CDec(rows.Rows(0)(0)))
        Assert.Equal(20000000D, CDec(rows.Rows(0)(1)))
    End Sub

    ' "اطلاعات بیمه", tab بازنشستگی: an execution date saved, then opened with Edit and saved under a
    ' later date, is stored under the later date, and no lock of the user is left on either date.
    <Fact>
    Public Sub RetirementShareMovedToAnotherDateLeavesNoLock()
        Dim r As New Random()
        Dim day As String = Year & "/" & CStr(r.Next(7, 10)).PadLeft(2, "0"c) & "/" & CStr(r.Next(10, 29))
        Dim later As String = Year & "/" & CStr(r.Next(10, 13)) & "/" & CStr(r.Next(10, 29))
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتبیمهToolStripMenuItem")),
                Window(Of A_Frm_Etelaate_Bime)(Sub(f)
                                                   Tab(f, "TabControl1", "TabItem4")
                                                   Field(Of Control)(f, "t1").Text = day
                                                   Field(Of Control)(f, "t2").Text = "1"
                                                   Click(f, "saveToolStripButton1")
                                                   ClickRow(Field(Of DataGridView)(f, "DataGridView5"), 0, day)
                                                   Click(f, "editToolStripButton1")
                                                   Field(Of Control)(f, "t1").Text = later
                                                   Click(f, "saveToolStripButton1")
                                                   f.Close()
                                               End Sub))
        Assert.True(Query("select code_makhfi from p_darsade_bazneshastegi where tarikh_ejra=@p0", later).Rows.Count = 1, String.Join(" / ", Shown))
        Using cmd As New SqlCommand("select count(*) from FrmFlag where FrmName=N'A_Frm_Etelaate_Bime_3' and CodeKarbar=100 and code in (@p0,@p1)", Fensaro.set_data.con_Sys)
            cmd.Parameters.AddWithValue("@p0", day)
            cmd.Parameters.AddWithValue("@p1", later)
            Assert.Equal(0, CInt(cmd.ExecuteScalar()))
        End Using
    End Sub

    ' "اطلاعات بیمه", tab بازنشستگی: a saved execution date opened with Edit (answered Yes) stays
    ' open for editing when F2 is pressed in its date box, as New is off while it is edited.
    <Fact>
    Public Sub EditedRetirementShareIsKeptOnF2()
        Dim r As New Random()
        Dim day As String = Year & "/0" & CStr(r.Next(2, 7)) & "/" & CStr(r.Next(10, 29))
        Dim code As String = "", kept As String = "", editing As Boolean = False
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "اطلاعاتبیمهToolStripMenuItem")),
                Window(Of A_Frm_Etelaate_Bime)(Sub(f)
                                                   Tab(f, "TabControl1", "TabItem4")
                                                   Field(Of Control)(f, "t1").Text = day
                                                   Field(Of Control)(f, "t2").Text = "1"
                                                   Click(f, "saveToolStripButton1")
                                                   ClickRow(Field(Of DataGridView)(f, "DataGridView5"), 0, day)
                                                   Dim box As Control = Field(Of Control)(f, "TextboxX_chekadAll7")
                                                   code = box.Text
                                                   Click(f, "editToolStripButton1")
                                                   KeyIn(f, "t1", Keys.F2)
                                                   kept = box.Text
                                                   editing = Not box.Enabled AndAlso Field(Of Control)(f, "t2").Enabled
                                                   ' The entry is saved again, so the window closes.
                                                   If editing Then Click(f, "saveToolStripButton1")
                                                   f.Close()
                                               End Sub))
        Assert.True(code <> "", String.Join(" / ", Shown))
        Assert.Equal(code, kept)
        Assert.True(editing)
    End Sub

    ' "انواع استخدام": an employment type opened with Edit and saved under a new name is renamed in
    ' the council; the company's second council's type of the same code keeps its own name.
    <Fact>
    Public Sub EditedEmploymentTypeLeavesAnotherCouncilsTypeOfTheSameCode()
        Dim other As String = "9902"
        Dim name As String = "قراردادی " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim code As Integer
        Payroll(EmploymentType(name))
        code = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", name)
        SecondCouncil(other)
        Dim kept As String() = Nothing
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "انواعاستخدامToolStripMenuItem1")),
                    Window(Of B_Frm_Estekhtam)(Sub(f)
                                                   ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 0, CStr(code))
                                                   Click(f, "editToolStripButton")
                                                   Field(Of Control)(f, "TextBox2").Text = name & " اصلاح"
                                                   Click(f, "SaveToolStripButton")
                                                   f.Close()
                                               End Sub))
            kept = Query("select noe_estekhdam from p_estekhdam where code_estekhdam=@p0 and code_dy=@p1", code, other).Rows.Cast(Of DataRow).Select(Function(row) row(0).ToString().Trim()).ToArray()
        Finally
            For Each table As String In {"p_sal_mali", "p_estekhdam"}
                Query("delete from " & table & " where code_dy=@p0", other)
            Next
        End Try
        Assert.Equal(1, Query("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0 and code_dy=@p1", name & " اصلاح", Scope).Rows.Count)
        Assert.Equal({"رسمی"}, kept)
    End Sub

    ' "معرفی کارکرد": a work-time item the user made, opened with Edit and deleted, is gone from the
    ' council; another council's item of the same name stays (these two councils are read: the save
    ' writes the item to every registered council, as the other parts' tests may leave some).
    <Fact>
    Public Sub DeletedWorkItemStaysInAnotherCouncil()
        Session()
        Dim other As String = "9902"
        Dim name As String = "کارکرد " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim left As String() = Nothing
        Query("insert into p_av_karkard(name_karkard,olaviat,sabt,flag,parameter,code_a,code_sh,code_b,code_da,code_dy) values(@p0,99,1,0,N'karkard99','0','0','0','0',@p1)", name, other)
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکارکردToolStripMenuItem")),
                    Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                           Click(f, "NewToolStripButton")
                                                           Field(Of Control)(f, "TextBox2").Text = name
                                                           Click(f, "SaveToolStripButton")
                                                           f.Close()
                                                       End Sub),
                    Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکارکردToolStripMenuItem")),
                    Window(Of D_Frm_Av_Marefi_karkard)(Sub(f)
                                                           ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                           Click(f, "editToolStripButton")
                                                           Click(f, "deleteToolStripButton")
                                                           f.Close()
                                                       End Sub))
            left = Query("select code_dy from p_av_karkard where name_karkard=@p0 and code_dy in (@p1,@p2)", name, Scope, other).Rows.Cast(Of DataRow).Select(Function(row) row(0).ToString().Trim()).ToArray()
        Finally
            Query("delete from p_av_karkard where name_karkard=@p0", name)
        End Try
        Assert.Equal({other}, left)
    End Sub
End Class
