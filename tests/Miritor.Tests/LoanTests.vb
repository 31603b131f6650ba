Imports Miritor

Partial Public Class PayrollTests
    ' The row of an F1 picker whose name (its second column) is name, chosen with a double click.
    Private Shared Sub PickName(ByVal picker As Form, ByVal name As String)
        Application.RaiseIdle(EventArgs.Empty)
        Dim row As DataGridViewRow = Field(Of DataGridView)(picker, "DataGridView1").Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Trim(r.Cells(1).Value & "") = name)
        If row Is Nothing Then Throw New Exception(picker.Text & " lists no " & name)
        Pick(picker, Trim(row.Cells(0).Value & ""))
    End Sub

    ' Loans: a loan type (معرفی وام), then a person's loan (وام) of 6,000,000 in instalments of
    ' 2,000,000 from Farvardin, taken from the person's account (کسر از حساب); the three monthly
    ' instalments are its rows, and Farvardin's pay calculation deducts the first from net pay. The
    ' loan picker, closed and opened again, lists the loan once.
    <Fact>
    Public Sub LoanInstalmentIsDeductedFromTheMonthsPay()
        Dim paid As PaidStaff = PaidPerson()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim loan As String = "وام " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim listed As New List(Of String)
        Dim offered As Integer = 0
        ' The person's hiring decree as Decree makes it, under a decree number of their own.
        Dim hiring As Stage() = Decree(code, "حکم استخدام", Function() paid.Type, paid.TypeName, paid.Pay)
        hiring(2) = Window(Of F_Frm_Ev_Ahkam_Moshakhasat)(Sub(f)
                                                              For Each pair In {({"tt1", "حکم استخدام"}), ({"t5", code & "1"}), ({"tt2", CStr(paid.Type)}), ({"t7", paid.TypeName}),
                                                                                ({"tt5", Year & "/01/01"}), ({"tt6", Year & "/01/01"}), ({"tt7", Year & "/01/01"}), ({"tt8", ""}), ({"tsals", "0"})}
                                                                  Field(Of Control)(f, pair(0)).Text = pair(1)
                                                              Next
                                                              Click(f, "ToolStripButton4")
                                                          End Sub)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیوامToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Vam)(Sub(f)
                                                  Field(Of Control)(f, "TextBox2").Text = loan
                                                  Click(f, "SaveToolStripButton")
                                                  f.Close()
                                              End Sub),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیوامToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Vam)(Sub(f)
                                                  Application.RaiseIdle(EventArgs.Empty)
                                                  For Each r As DataGridViewRow In Field(Of DataGridView)(f, "DataGridView2").Rows
                                                      listed.Add(Trim(r.Cells(0).Value & ""))
                                                  Next
                                                  f.Close()
                                              End Sub),
                Person(code, "سارا", "محمدی"),
                hiring,
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "وامفردیToolStripMenuItem")),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f) Press(f, "t3", Keys.F1)),
                Window(Of F1_Frm_Av_Vam)(Sub(picker) picker.Close()),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f) Press(f, "t3", Keys.F1)),
                Window(Of F1_Frm_Av_Vam)(Sub(picker)
                                             Application.RaiseIdle(EventArgs.Empty)
                                             offered = Field(Of DataGridView)(picker, "DataGridView1").Rows.Cast(Of DataGridViewRow).Count(Function(r) Trim(r.Cells(1).Value & "") = loan)
                                             PickName(picker, loan)
                                         End Sub),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f)
                                                 Field(Of Control)(f, "t3").Focus()
                                                 Press(f, "t4", Keys.F1)
                                             End Sub),
                Window(Of F1_Frm_Av_persnel_motabar_vam)(Sub(picker) Pick(picker, code)),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f)
                                                 Field(Of ComboBox)(f, "C2").SelectedIndex = 1
                                                 Press(f, "t9", Keys.F1)
                                             End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) Pick(picker, "701001")),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f)
                                                 Field(Of Control)(f, "t5").Text = "6000000"
                                                 Field(Of Control)(f, "t6").Text = "2000000"
                                                 Invoke(f, "t6_KeyUp", Field(Of Control)(f, "t6"), New KeyEventArgs(Keys.D0))
                                                 Field(Of Control)(f, "t8").Text = CStr(Year)
                                                 Field(Of ComboBox)(f, "c1").SelectedIndex = 0
                                                 Click(f, "SaveToolStripButton")
                                                 f.Close()
                                             End Sub),
                MonthlyPay(Function() paid.Type, 1))
        Assert.Contains(loan, listed)
        ' The loan picker, opened a second time, lists the loan once.
        Assert.Equal(1, offered)
        Dim instalments As DataTable = Query("select t.sale_geste,t.mah_geste,t.mablage_gest from p_av_vam_fardiATakhsis t join p_av_vam_fardiA a on a.shomare=t.shomare and a.code_dy=t.code_dy where a.code_p=@p0 and a.code_dy=@p1 and a.name_vam=@p2 order by t.mah_geste", code, Scope, loan)
        Assert.Equal({Year & " 1 2000000", Year & " 2 2000000", Year & " 3 2000000"},
                     instalments.Rows.Cast(Of DataRow).Select(Function(r) r(0) & " " & r(1) & " " & CDec(r(2)).ToString("0")).ToArray())
        Dim pay As DataTable = Query("select name_amalkar,noe_amalkar,magdar from p_M_Mohasebe_Hogog where code_p=@p0 and code_dy=@p1 and sal_jari=@p2 and mah_jari=1", code, Scope, Year)
        Dim amount As Func(Of String, Decimal) = Function(item) CDec(pay.Select("name_amalkar='" & item & "' or noe_amalkar='" & item & "'").Single()("magdar"))
        Assert.True(pay.Rows.Count > 0, "no pay rows; messages: " & String.Join(" / ", Shown))
        Assert.Equal(2000000D, amount(loan))
        Assert.Equal(paid.Pay - paid.Tax - 2000000D, amount("sum_daryafti"))
    End Sub

    ' A person's loan (وام): the account picker (F1 in the receiving account box) with its select
    ' button (انتخاب) pressed before an account is picked says why it can't take it, and stays open.
    <Fact>
    Public Sub LoanAccountPickerSaysWhyItTakesNoAccount()
        Dim said As Integer = -1
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "وامفردیToolStripMenuItem")),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f) Press(f, "t9", Keys.F1)),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker)
                                                                  Application.RaiseIdle(EventArgs.Empty)
                                                                  Dim before As Integer = Shown.Count
                                                                  Click(picker, "ToolStripButton1")
                                                                  said = Shown.Count - before
                                                                  Assert.True(picker.Visible, "the picker closed")
                                                                  picker.Close()
                                                              End Sub),
                Window(Of D_Frm_Av_Vam_Fardi)(Sub(f) f.Close()))
        Assert.Equal(1, said)
    End Sub

    ' A new loan (معرفی وام) of the kind ورودی, picked in the kind box before it is saved.
    <Fact>
    Public Sub NewLoanIsSavedWithTheKindPicked()
        Session()
        Dim loan As String = "وام " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیوامToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Vam)(Sub(f)
                                                  Field(Of Control)(f, "TextBox2").Text = loan
                                                  Dim kind As ComboBox = Field(Of ComboBox)(f, "ComboBox6")
                                                  If kind.Enabled Then kind.SelectedItem = "ورودی"
                                                  Click(f, "SaveToolStripButton")
                                                  f.Close()
                                              End Sub))
        Dim saved As DataTable = Query("select noe_vam from p_av_moarefi_vam where name_vam=@p0", loan)
        Assert.True(saved.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("ورودی", Trim(saved.Rows(0)(0) & ""))
    End Sub
End Class
