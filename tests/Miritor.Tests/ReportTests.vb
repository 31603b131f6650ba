Imports Miritor

Partial Public Class PayrollTests
    ' The report viewer of the preview window in front, once there is one; it shows each table of
    ' the report in a grid and each parameter in a list.
    Private Shared Function ReportViewer() As Control
        Return If(Front() Is Nothing, Nothing, Front().Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer"))
    End Function

    Private Shared Function ReportTable(ByVal name As String) As DataTable
        Dim pages = ReportViewer().Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)()
        Return pages.Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).Single(Function(t) t.TableName = name)
    End Function

    Private Shared Function ReportParameter(ByVal name As String) As String
        Return ReportViewer().Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = name).SubItems(1).Text
    End Function

    ' "چاپ فیش حقوق ▸ همه پرسنل فرمت1" on the overall payroll list (the salary list's C2 choice)
    ' shows the payslip of the person whose month the program calculated from their decree: the
    ' base pay among the earnings, the tax among the deductions, and the net pay.
    <Fact>
    Public Sub PayslipsForAllShowThePersonsCalculatedPay()
        Dim paid As PaidStaff = PaidPerson()
        Dim slips As DataTable = Nothing
        Payroll(SalaryList(paid, Sub(list)
                                     Field(Of ComboBox)(list, "C2").SelectedIndex = 1
                                     Click(list, "ToolStripButton3")
                                 End Sub),
                Window(Of Frm_M_gozaresh_Hogog_MKol)(Sub(f) Click(f, "فرمت1ToolStripMenuItem1")),
                New Stage With {.Ready = Function() ReportViewer() IsNot Nothing,
                                .Act = Sub()
                                           slips = ReportTable("fish_hogog")
                                           Front().Close()
                                       End Sub},
                Window(Of Frm_M_gozaresh_Hogog_MKol)(Sub(f) f.Close()),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list) list.Close()))
        Dim rows = slips.Rows.Cast(Of DataRow)().Where(Function(r) r("code_p").ToString().Trim() = paid.Code).ToList()
        Assert.NotEmpty(rows)
        Assert.Contains(rows, Function(r) Val(r("magdar_mazaya") & "") = CDbl(paid.Pay))
        Assert.Equal({CDbl(paid.Tax)}, rows.Where(Function(r) r("name_kosorat").ToString().Trim() = "مالیات").Select(Function(r) Val(r("magdar_kosorat") & "")).ToArray())
        Assert.All(rows, Sub(r) Assert.Equal(CDbl(paid.Pay - paid.Tax), Val(r("jam_kol") & "")))
    End Sub

    ' "چاپ لیست حقوق و مزایا ▸ فرمت1" on a council's monthly salary list: the person's work
    ' figures stand one a line beside the work captions, the last caption (کارکرد موثر) beside
    ' the effective work the list shows for them.
    <Fact>
    Public Sub SalaryListPrintPutsEffectiveWorkBesideItsCaption()
        Dim paid As PaidStaff = PaidPerson()
        Dim effective As Double, work As String = Nothing, captions As String = Nothing
        Payroll(SalaryList(paid, Sub(list)
                                     Field(Of ComboBox)(list, "C2").SelectedIndex = 0
                                     Click(list, "ToolStripButton3")
                                 End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog_M0A)(Sub(f)
                                                          Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                          Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) Trim(r.Cells(0).Value & "") = paid.Code)
                                                          effective = Val(row.Cells(grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText.Trim() = "کارکرد موثر").Index).Value & "")
                                                          Click(f, "فرمت1ToolStripMenuItem")
                                                      End Sub),
                New Stage With {.Ready = Function() ReportViewer() IsNot Nothing,
                                .Act = Sub()
                                           Dim list As DataTable = ReportTable("hogog")
                                           work = list.Rows.Cast(Of DataRow)().Single(Function(r) r("code_p").ToString().Trim() = paid.Code)("karkard").ToString()
                                           captions = ReportParameter("karkard")
                                           Front().Close()
                                       End Sub},
                Window(Of G_Frm_M_gozaresh_Hogog_M0A)(Sub(f) f.Close()),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list) list.Close()))
        Dim lines As String() = work.Split({vbNewLine}, StringSplitOptions.None)
        Assert.Equal(captions.Split({vbNewLine}, StringSplitOptions.None).Length, lines.Length)
        Assert.Equal(effective, Val(lines.Last().Replace(",", "")))
    End Sub

    ' "چاپ لیست ▸ فرمت1" on the overall payroll list prints each person's work values one a line
    ' beside the work labels: as many values as labels, the effective work time beside its own.
    <Fact>
    Public Sub PayrollListPrintsEachWorkValueBesideItsLabel()
        Dim paid As PaidStaff = PaidPerson()
        Dim worked As Double
        Dim labels As String = Nothing, values As String = Nothing
        Payroll(SalaryList(paid, Sub(list)
                                     Field(Of ComboBox)(list, "C2").SelectedIndex = 1
                                     Click(list, "ToolStripButton3")
                                 End Sub),
                Window(Of Frm_M_gozaresh_Hogog_MKol)(Sub(f)
                                                         Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                         Dim column As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText.Trim() = "کارکرد موثر")
                                                         worked = Val(grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) Trim(r.Cells(0).Value & "") = paid.Code).Cells(column.Index).Value & "")
                                                         Click(f, "فرمت1ToolStripMenuItem")
                                                     End Sub),
                New Stage With {.Ready = Function() ReportViewer() IsNot Nothing,
                                .Act = Sub()
                                           labels = ReportParameter("karkard")
                                           Dim list As DataTable = ReportTable("hogog")
                                           values = list.Rows.Cast(Of DataRow)().Single(Function(r) r("code_p").ToString().Trim() = paid.Code)("karkard").ToString()
                                           Front().Close()
                                       End Sub},
                Window(Of Frm_M_gozaresh_Hogog_MKol)(Sub(f) f.Close()),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list) list.Close()))
        Dim names() As String = labels.Split({vbCrLf}, StringSplitOptions.None)
        Dim lines() As String = values.Split({vbCrLf}, StringSplitOptions.None)
        Assert.Equal(names.Length, lines.Length)
        Assert.Equal(30.0, worked)
        Assert.Equal(worked, Val(lines(Array.IndexOf(names, "کارکرد موثر"))))
    End Sub

    ' "لیست سالیانه" (side bar) for the paid person's Farvardin, with their effective-work cell
    ' emptied (.NET's grid then holds the style's DataSourceNullValue, DBNull; Mono's keeps the old
    ' value, so the test puts it there): the split slips (فرمت1, فرمت3) count the empty cell as 0
    ' and still carry the person's net pay. The split needs a council with a population.
    <Fact>
    Public Sub AnnualSlipCountsAClearedCellAsZero()
        Dim paid As PaidStaff = PaidPerson()
        Dim net As New List(Of Double)
        Dim slip As Func(Of String, Stage()) = Function(item) {
            Window(Of G_Frm_M_gozaresh_Hogog_M3)(Sub(f)
                                                     Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                     Dim cell As DataGridViewCell = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) Trim(r.Cells(0).Value & "") = paid.Code).Cells(grid.Columns.Cast(Of DataGridViewColumn).Single(Function(c) c.HeaderText.Trim() = "کارکرد موثر").Index)
                                                     cell.Value = cell.InheritedStyle.DataSourceNullValue
                                                     ClickRow(grid, 0, paid.Code)
                                                     Click(f, item)
                                                 End Sub),
            New Stage With {.Ready = Function() ReportViewer() IsNot Nothing,
                            .Act = Sub()
                                       net.Add(Val(ReportParameter("mablag_pardakhty")))
                                       Front().Close()
                                   End Sub}}
        Query("update dehyari set Jamiyat=100 where code_dy=@p0", Scope)
        Try
            Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem18")),
                    New Stage With {.Ready = Function() TypeOf Front() Is G_Frm_M_gozaresh_Hogog3 AndAlso Field(Of DataGridView)(Front(), "DataGridView1").Rows.Count > 0,
                                    .Act = Sub()
                                               Dim list As Form = Front()
                                               Field(Of Control)(list, "te1").Text = CStr(paid.Type)
                                               Field(Of Control)(list, "t1").Text = CStr(Year)
                                               Field(Of Control)(list, "t2").Text = CStr(Year)
                                               Field(Of ComboBox)(list, "c1").SelectedIndex = 0
                                               Field(Of ComboBox)(list, "c2").SelectedIndex = 0
                                               ClickRow(Field(Of DataGridView)(list, "DataGridView1"), 0, paid.Code)
                                               Click(list, "ButtonX2")
                                               Click(list, "ToolStripButton3")
                                           End Sub},
                    slip("ToolStripLabel1"), slip("ToolStripLabel3"),
                    Window(Of G_Frm_M_gozaresh_Hogog_M3)(Sub(f) f.Close()),
                    Window(Of G_Frm_M_gozaresh_Hogog3)(Sub(list) list.Close()))
        Finally
            Query("update dehyari set Jamiyat=null where code_dy=@p0", Scope)
        End Try
        Assert.Equal({CDbl(paid.Pay - paid.Tax), CDbl(paid.Pay - paid.Tax)}, net.ToArray())
    End Sub

    ' "لیست حقوق شخص" (side bar) for Farvardin of last year, before the effective work time was
    ' an earning, then of this year: each report is shown, this year's with the person's
    ' effective work (30 days) last among the work totals.
    <Fact>
    Public Sub PersonsSalaryReportShowsAYearWithoutEffectiveWork()
        Dim paid As PaidStaff = PaidPerson()
        Dim totals As New List(Of String)
        Dim report As Func(Of Integer, Stage()) = Function(y) {Window(Of G_Frm_M_gozaresh_Hogog2)(Sub(f)
                                                                                                      Field(Of Control)(f, "t2").Text = paid.Code
                                                                                                      Field(Of Control)(f, "t1").Text = CStr(y)
                                                                                                      Field(Of ComboBox)(f, "c1").SelectedIndex = 1
                                                                                                      Click(f, "ToolStripButton3")
                                                                                                  End Sub),
                                                                New Stage With {.Ready = Function() ReportViewer() IsNot Nothing,
                                                                                .Act = Sub()
                                                                                           totals.Add(ReportParameter("jam_karkard"))
                                                                                           Front().Close()
                                                                                       End Sub}}
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem17")), report(Year - 1), report(Year),
                Window(Of G_Frm_M_gozaresh_Hogog2)(Sub(f) f.Close()))
        Assert.Equal(2, totals.Count)
        Assert.Equal(30.0, Val(totals(1).Split({vbCrLf}, StringSplitOptions.None).Last()))
    End Sub

    ' "لیست سالیانه" (side bar): F1 in its items box lists a period's first-month stipend (مقرری
    ' ماه اول, noe_amalkar mogarrymahaval) among the deductions, under all kinds (the group's
    ' first choice) as under the deductions' choice. The stipend is a raise's first month: a person
    ' under the retirement insurance (بیمه بازنشستگی سهم کارمند), paid for Farvardin at 30,000,000
    ' base pay, gets in Ordibehesht a raise decree (حکم افزایش حقوق) of 36,000,000.
    <Fact>
    Public Sub AnnualListItemsShowTheFirstMonthsStipendAsADeduction()
        Session()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim paid As New PaidStaff With {.TypeName = "کارمند " & Guid.NewGuid().ToString("N").Substring(0, 6)}
        Dim type As Func(Of Integer) = Function() paid.Type
        Dim raise As String = "حکم افزایش حقوق " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim listed As New List(Of String)
        Dim stages As New List(Of Stage)
        stages.AddRange(EmploymentType(paid.TypeName, early:=True))
        stages.Add(Window(Of Frm_Main_payroll)(Sub(m) paid.Type = CodeOf("select code_estekhdam from p_estekhdam where noe_estekhdam=@p0", paid.TypeName)))
        For Each part As Stage() In {EarningFor("کارکرد موثر", "محاسباتی", type), EarningFor("حقوق پایه", "حکمی", type, retirement:=True),
                                     Deduction("بیمه بازنشستگی سهم کارمند", type, 1), Person(code, "سارا", "رحیمی"), DecreeType("حکم استخدام"),
                                     DecreeFrom(code, "حکم استخدام", code & "1", paid, Year & "/01/01", 30000000D, True), MonthlyPay(type, 1),
                                     DecreeType(raise), DecreeFrom(code, raise, code & "2", paid, Year & "/02/01", 36000000D, True), MonthlyPay(type, 2)}
            stages.AddRange(part)
        Next
        stages.Add(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem19")))
        For Each group As Integer In {0, 2}
            Dim g As Integer = group
            stages.Add(Window(Of G_Frm_M_gozaresh_Hogog1)(Sub(f)
                                                              Field(Of ComboBox)(f, "c2").SelectedIndex = g
                                                              Press(f, "t4", Keys.F1)
                                                          End Sub))
            stages.Add(Window(Of F1_Frm_AvamelHogog)(Sub(picker)
                                                         Application.RaiseIdle(EventArgs.Empty)
                                                         listed.AddRange(Field(Of DataGridView)(picker, "DataGridView1").Rows.Cast(Of DataGridViewRow).Where(Function(r) Trim(r.Cells(2).Value & "") = "مقرری ماه اول").Select(Function(r) Trim(r.Cells(1).Value & "")))
                                                         picker.Close()
                                                     End Sub))
        Next
        stages.Add(Window(Of G_Frm_M_gozaresh_Hogog1)(Sub(f) f.Close()))
        Payroll(stages.ToArray())
        Assert.Equal({"کسورات", "کسورات"}, listed.ToArray())
    End Sub
End Class
