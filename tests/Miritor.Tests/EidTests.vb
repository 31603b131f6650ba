Imports Miritor

Partial Public Class PayrollTests
    ' Eid (اطلاعات ورودی ▸ عیدی): the earning "عیدی و پاداش" of the paid person's employment type,
    ' by its formula (30 a year), is paid for the days worked up to Farvardin (its 31 days of the
    ' monthly input): 30 / 365 × 31, rounded. The person is listed, ticked and calculated; the
    ' saved batch is listed again and the window closes.
    <Fact>
    Public Sub EidIsCalculatedForTheDaysWorked()
        Dim paid As PaidStaff = PaidPerson()
        Dim listed As New List(Of String)
        Payroll(EarningFor("عیدی و پاداش", "محاسباتی", Function() paid.Type),
                Window(Of Frm_Main_payroll)(Sub(main) Click(main, "عیدیToolStripMenuItem")),
                Window(Of F_Frm_Ev_Etelaate_Eide)(Sub(f)
                                                      Field(Of Control)(f, "t1").Text = CStr(paid.Type)
                                                      Field(Of Control)(f, "t3").Text = CStr(Year)
                                                      Field(Of ComboBox)(f, "c1").SelectedIndex = 0
                                                      Click(f, "ToolStripButton2")
                                                      Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                      ClickRow(grid, 1, paid.Code)
                                                      grid.CurrentRow.Cells(0).Value = True
                                                      Click(f, "ToolStripButton3")
                                                      For Each r As DataGridViewRow In grid.Rows
                                                          listed.Add(String.Join(" ", {1, 3, 4, 5, 6}.Select(Function(i) Trim(r.Cells(i).Value & ""))))
                                                      Next
                                                      f.Close()
                                                  End Sub))
        Dim eid As Decimal = Math.Round(30D / 365D * 31D)
        Assert.Equal({paid.Code & " 31 " & eid & " 0 " & eid}, listed.ToArray())
        Dim rows As DataTable = Query("select Karkard,mablag,KhalasPay from p_M_Mohasebe_Eydi where code_p=@p0", paid.Code)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(eid, CDec(rows.Rows(0)("mablag")))
    End Sub
End Class
