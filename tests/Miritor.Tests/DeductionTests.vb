Imports Miritor

Partial Public Class PayrollTests
    ' "معرفی کسورات": the deductions the council's registration made (the tax, مالیات, and the
    ' savings, پس انداز) are chosen in the list and shown with their kind, not as loan deductions.
    <Fact>
    Public Sub CouncilDeductionsAreShownWhenChosen()
        Dim shown As New List(Of String)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکسوراتToolStripMenuItem1")),
                Window(Of D_Frm_Av_marefi_Kosorat1)(Sub(f)
                                                        Tab(f, "TabControl2", "TabItem1")
                                                        For Each name As String In {"مالیات", "پس انداز"}
                                                            ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                            shown.Add(String.Join(" ", Field(Of Control)(f, "TextBox2").Text.Trim(), Field(Of ComboBox)(f, "ComboBox6").Text.Trim(), Field(Of CheckBox)(f, "CheckBx3").Checked))
                                                        Next
                                                        f.Close()
                                                    End Sub))
        Assert.Equal({"مالیات محاسباتی False", "پس انداز محاسباتی False"}, shown.ToArray())
    End Sub
End Class
