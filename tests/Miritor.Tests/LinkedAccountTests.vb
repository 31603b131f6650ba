Imports Miritor

' The linked accounts (تعریف حساب وابسته), opened from the account picker of "معرفی مزایا".
Partial Public Class PayrollTests
    ' A subgroup of group 8 (budget codes, which are saved for one fiscal year only) deleted in
    ' this year: the same code of the year before stays.
    <Fact>
    Public Sub BudgetSubgroupIsDeletedInThisYearOnly()
        Session()
        For Each y As Integer In {1, 2}
            Query("if not exists (select 1 from groh_vabaste where salmali=@p0 and code_m=8 and code_dy=@p1) insert into groh_vabaste(salmali,code_m,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values(@p0,8,N'بودجه','0','0','0','0','0',@p1)", y, Scope)
            Query("delete from zirgroh_vabaste where salmali=@p0 and code_groh=8 and code_m=97 and code_dy=@p1", y, Scope)
            Query("insert into zirgroh_vabaste(salmali,code_groh,code_m,code_m1,code_m2,code_m3,name_m,gofl,code_a,code_sh,code_b,code_da,code_dy) values(@p0,8,97,0,0,0,N'طرح آزمون','0','0','0','0','0',@p1)", y, Scope)
        Next
        Payroll(Window(Of Frm_Main_payroll)(Sub(main) Click(main, "معرفیمزایاوکسواتToolStripMenuItem1")),
                Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f)
                                                       Tab(f, "TabControl2", "TabItem1")
                                                       Click(f, "NewToolStripButton")
                                                       Press(f, "TextBoxX3", Keys.F1)
                                                   End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) Click(picker, "ToolStripButton3")),
                Window(Of Form_tarif_hasab_Vabaste)(Sub(f)
                                                        Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
                                                        ClickRow(grid, 0, "8")
                                                        Invoke(f, "DataGridView1_CellDoubleClick", grid, New DataGridViewCellEventArgs(0, grid.CurrentRow.Index))
                                                        Field(Of Control)(f, "TextBox1").Text = "97"
                                                        Click(f, "ToolStripButton1")
                                                        f.Close()
                                                    End Sub),
                Window(Of Form_entakhab_hasab_asli_vabaste12)(Sub(picker) picker.Close()),
                Window(Of D_Frm_Av_Marefi_Mazaya1)(Sub(f) f.Close()))
        Dim left As DataTable = Query("select salmali from zirgroh_vabaste where code_groh=8 and code_m=97 and code_dy=@p0", Scope)
        Assert.True(left.Rows.Count = 1 AndAlso CInt(left.Rows(0)(0)) = 1, "left: " & left.Rows.Count & "; messages: " & String.Join(" / ", Shown))
    End Sub
End Class
