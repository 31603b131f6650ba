Imports Miritor

Partial Public Class PayrollTests
    ' "چاپ فیش حقوق ▸ همه پرسنل فرمت1" on the overall payroll list (the salary list's C2 choice)
    ' shows the payslip of the person whose month the program calculated from their decree: the
    ' base pay among the earnings, the tax among the deductions, and the net pay.
    <Fact>
    Public Sub PayslipsForAllShowThePersonsCalculatedPay()
        Dim paid As PaidStaff = PaidPerson()
        Dim slips As DataTable = Nothing
        ' The preview window: its viewer shows each table of the report in a grid.
        Dim viewer As Func(Of Control) = Function() If(Front() Is Nothing, Nothing, Front().Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer"))
        Payroll(SalaryList(paid, Sub(list)
                                     Field(Of ComboBox)(list, "C2").SelectedIndex = 1
                                     Click(list, "ToolStripButton3")
                                 End Sub),
                Window(Of Frm_M_gozaresh_Hogog_MKol)(Sub(f) Click(f, "فرمت1ToolStripMenuItem1")),
                New Stage With {.Ready = Function() viewer() IsNot Nothing,
                                .Act = Sub()
                                           Dim pages = viewer().Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)()
                                           slips = pages.Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).Single(Function(t) t.TableName = "fish_hogog")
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
        Dim viewer As Func(Of Control) = Function() If(Front() Is Nothing, Nothing, Front().Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer"))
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
                New Stage With {.Ready = Function() viewer() IsNot Nothing,
                                .Act = Sub()
                                           Dim pages = viewer().Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)()
                                           Dim list As DataTable = pages.Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).Single(Function(t) t.TableName = "hogog")
                                           work = list.Rows.Cast(Of DataRow)().Single(Function(r) r("code_p").ToString().Trim() = paid.Code)("karkard").ToString()
                                           captions = viewer().Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "karkard").SubItems(1).Text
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
        Dim viewer As Func(Of Control) = Function() If(Front() Is Nothing, Nothing, Front().Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer"))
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
                New Stage With {.Ready = Function() viewer() IsNot Nothing,
                                .Act = Sub()
                                           labels = viewer().Controls.OfType(Of ListView)().Single().Items.Cast(Of ListViewItem)().Single(Function(i) i.Text = "karkard").SubItems(1).Text
                                           Dim pages = viewer().Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)()
                                           Dim list As DataTable = pages.Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).Single(Function(x) x.TableName = "hogog")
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
End Class
