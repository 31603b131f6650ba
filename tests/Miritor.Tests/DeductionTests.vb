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

    ' A deduction saved from the person's account, not a loan, is shown so when chosen, although
    ' another council of the company has a loan deduction of the same name from before.
    <Fact>
    Public Sub DeductionIsShownWithItsCouncilsFlags()
        Dim other As String = "9905"
        Dim name As String = "کسر " & Guid.NewGuid().ToString("N").Substring(0, 6)
        Dim shown As String = ""
        Session()
        Query("insert into p_av_moarefi_kosorat(name_kosorat,noe_kosorat,code_t,code_m,code_k,code_g,sabt,flag,olaviat,parameter,sort,code_t2,code_a,code_sh,code_b,code_da,code_dy,Vam,AzHesabShaks) values(@p0,N'حکمی',0,0,0,0,1,0,50,'kosorat50',50,0,'0','0','0','0',@p1,'1',0)", name, other)
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیکسوراتToolStripMenuItem1")),
                Window(Of D_Frm_Av_marefi_Kosorat1)(Sub(f)
                                                        Click(f, "NewToolStripButton")
                                                        Field(Of Control)(f, "TextBox2").Text = name
                                                        Field(Of ComboBox)(f, "ComboBox6").SelectedItem = "حکمی"
                                                        Field(Of CheckBox)(f, "Ch1").Checked = True
                                                        Click(f, "SaveToolStripButton")
                                                        Tab(f, "TabControl2", "TabItem1")
                                                        ClickRow(Field(Of DataGridView)(f, "DataGridView2"), 0, name)
                                                        shown = Field(Of CheckBox)(f, "CheckBx3").Checked & " " & Field(Of CheckBox)(f, "Ch1").Checked
                                                        f.Close()
                                                    End Sub))
        Assert.Equal("False True", shown)
    End Sub
End Class
