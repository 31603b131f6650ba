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
End Class
