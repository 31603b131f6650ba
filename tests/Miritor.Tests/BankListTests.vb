Imports Miritor

Partial Public Class PayrollTests
    ' "لیست حقوق جهت بانک": a paid person moved to the list, with the employment type left empty as
    ' the window opens, goes back to the unlisted staff when the window closes.
    <Fact>
    Public Sub BankListSelectionEndsWithTheWindow()
        Dim paid As PaidStaff = PaidPerson()
        Dim listed As Boolean = False
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "لیستحقوقجهتبانکToolStripMenuItem")),
                Window(Of G_Frm_list_hogog_bang)(Sub(f)
                                                     Field(Of Control)(f, "t1").Text = CStr(Year)
                                                     Field(Of ComboBox)(f, "c1").SelectedIndex = 0
                                                     ClickRow(Field(Of DataGridView)(f, "DataGridView1"), 1, paid.Code)
                                                     Click(f, "ButtonX5")
                                                     listed = Field(Of DataGridView)(f, "DataGridView2").Rows.Cast(Of DataGridViewRow).Any(Function(r) Trim(r.Cells(0).Value & "") = paid.Code)
                                                     f.Close()
                                                 End Sub))
        Assert.True(listed, String.Join(" / ", Shown))
        Dim kept As DataTable = Query("select code_p from p_M_Mohasebe_Hogog where code_p=@p0 and code_dy=@p1 and sal_jari=@p2 and mah_jari=1 and noe=1", paid.Code, Scope, Year)
        Assert.Equal(0, kept.Rows.Count)
    End Sub
End Class
