Imports Miritor

Partial Public Class PayrollTests
    ' "حکم کارگزینی" as Decree does, of decree type title under decree number, issued on issued and
    ' in force from Farvardin 1 of this year.
    Private Shared Function DecreeFrom(ByVal code As String, ByVal title As String, ByVal number As String, ByVal paid As PaidStaff, ByVal issued As String, ByVal basePay As Decimal, Optional ByVal retirement As Boolean = False) As Stage()
        Dim stages As Stage() = Decree(code, title, Function() paid.Type, paid.TypeName, basePay, retirement)
        stages(2) = Window(Of F_Frm_Ev_Ahkam_Moshakhasat)(Sub(f)
                                                              For Each pair In {({"tt1", title}), ({"t5", number}), ({"tt2", CStr(paid.Type)}), ({"t7", paid.TypeName}), ({"tt5", Year & "/01/01"}),
                                                                                ({"tt6", issued}), ({"tt7", Year & "/01/01"}), ({"tt8", ""}), ({"tsals", "0"})}
                                                                  Field(Of Control)(f, pair(0)).Text = pair(1)
                                                              Next
                                                              Click(f, "ToolStripButton4")
                                                          End Sub)
        Return stages
    End Function

    ' "لیست حقوق و فیش ماهانه" of the paid person's employment type for Ordibehesht, its C2 choice
    ' (جاری, جمع جاری با معوقه, معوقه, جاری با معوقه): the person's row of the list, by column title.
    Private Shared Function Listed(ByVal paid As PaidStaff, ByVal code As String, ByVal choice As Integer, ByVal cells As Dictionary(Of String, Double)) As Stage()
        Return {Window(Of Frm_Main_payroll)(Sub(main) Click(main, "ButtonItem16")),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list)
                                                         Field(Of Control)(list, "te1").Text = CStr(paid.Type)
                                                         Field(Of Control)(list, "t1").Text = CStr(Year)
                                                         Field(Of ComboBox)(list, "c1").SelectedIndex = 1
                                                         Click(list, "ButtonX4")
                                                         Application.RaiseIdle(EventArgs.Empty)
                                                         Field(Of ComboBox)(list, "C2").SelectedIndex = choice
                                                         Click(list, "ToolStripButton3")
                                                     End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog_M0A)(Sub(f)
                                                          Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                          Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).FirstOrDefault(Function(r) Trim(r.Cells(0).Value & "") = code)
                                                          If row IsNot Nothing Then
                                                              For Each column As DataGridViewColumn In grid.Columns
                                                                  If column.Index > 1 AndAlso column.Visible Then cells(column.HeaderText.Trim()) = Val(row.Cells(column.Index).Value & "")
                                                              Next
                                                          End If
                                                          f.Close()
                                                      End Sub),
                Window(Of G_Frm_M_gozaresh_Hogog01a)(Sub(list) list.Close())}
    End Function

    ' Arrears (محاسبه معوقه in the monthly calculation): a person paid for Farvardin under a decree
    ' of 30,000,000 gets in Ordibehesht a decree in force from Farvardin of 36,000,000; the
    ' Ordibehesht salary list's "معوقه" shows for them what Farvardin pays under the new decree less
    ' what it paid, and its "جاری با معوقه" Ordibehesht's net pay plus only that.
    <Fact>
    Public Sub ArrearsAreTheNewDecreesMonthLessWhatItPaid()
        Dim paid As PaidStaff = PaidPerson()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim oldPay As Decimal = 30000000D, newPay As Decimal = 36000000D
        Dim type As Func(Of Integer) = Function() paid.Type
        ' A person's later decrees are of another type than the hiring decree (حکم استخدام).
        Dim raise As String = "افزایش " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim arrears As New Dictionary(Of String, Double), current As New Dictionary(Of String, Double)
        ' The employment type's own option lets a month be paid before the previous month's voucher.
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "انواعاستخدامToolStripMenuItem1")),
                Window(Of B_Frm_Estekhtam)(Sub(f)
                                               ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 0, CStr(paid.Type))
                                               Click(f, "editToolStripButton")
                                               Field(Of CheckBox)(f, "CheckBx1").Checked = True
                                               Click(f, "SaveToolStripButton")
                                               f.Close()
                                           End Sub),
                Person(code, "رضا", "احمدی"),
                DecreeFrom(code, "حکم استخدام", code & "1", paid, Year & "/01/01", oldPay),
                MonthlyPay(type, 1),
                DecreeType(raise),
                DecreeFrom(code, raise, code & "2", paid, Year & "/02/01", newPay),
                MonthlyPay(type, 2),
                Listed(paid, code, 2, arrears),
                Listed(paid, code, 3, current))
        Dim tax As Func(Of Decimal, Decimal) = Function(pay) (pay - 27500000D) * 10D / 100D
        Assert.True(arrears.Count > 0, "the arrears list has no row for the person; messages: " & String.Join(" / ", Shown))
        Assert.Equal(CDbl(newPay - oldPay), arrears("حقوق پایه"))
        Assert.Equal(CDbl(tax(newPay) - tax(oldPay)), arrears("مالیات"))
        Assert.Equal(CDbl((newPay - tax(newPay)) - (oldPay - tax(oldPay))), arrears("خالص پرداختی"))
        Assert.Equal(CDbl(newPay), current("پایه سنوات"))
        Assert.Equal(arrears("خالص پرداختی"), current("معوقه"))
        Assert.Equal(CDbl(newPay - tax(newPay)) + arrears("خالص پرداختی"), current("خالص پرداختی"))
    End Sub
End Class
