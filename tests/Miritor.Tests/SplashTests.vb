Imports System.Reflection
Imports Miritor

Partial Public Class PayrollTests
    ' The salary list's "محاسبه" button runs through the please-wait window (noe 1), which finds the
    ' list that asked among the open forms: the list then shows each pay item as now stored.
    <Fact>
    Public Sub SalaryListIsCalculatedAgainThroughThePleaseWaitWindow()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'لیلا',N'صادقی',1,0,'0','0','0','0',@p1)", code, Scope)
        Query("insert into p_M_Mohasebe_Hogog(sal_jari,mah_jari,code_p,noe_amalkar,name_amalkar,magdar,olaviat,code_estakhdam,noe,code_a,code_sh,code_b,code_da,code_dy) values(1402,5,@p0,'mazaya1',N'حقوق پایه',25000000,'1',9,1,'0','0','0','0',@p1)", code, Scope)
        Query("if not exists(select 1 from p_av_moarefi_mazaya where name_mazaya=N'حقوق پایه' and code_dy=@p0) insert into p_av_moarefi_mazaya(name_mazaya,noe_mazaya,Sabt,flag,olaviat,parameter,code_a,code_sh,code_b,code_da,code_dy) values(N'حقوق پایه',N'حکمی',1,0,'1','mazaya1','0','0','0','0',@p0)", Scope)
        Dim all As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim forms As Object = GetType(F_Frm_Ev_Ahkam).Assembly.GetType("Miritor.My.MyProject").GetProperty("Forms", all).GetValue(Nothing)
        Dim list As Form = CType(forms.GetType().GetProperty("G_Frm_M_gozaresh_Hogog01a", all).GetValue(forms), Form)
        Dim salaries As Form = CType(forms.GetType().GetProperty("G_Frm_M_gozaresh_Hogog_M0A", all).GetValue(forms), Form)
        Try
            list.Show()
            Application.DoEvents()
            Field(Of Control)(list, "te1").Text = "9"
            Field(Of Control)(list, "t1").Text = "1402"
            Field(Of ComboBox)(list, "c1").SelectedIndex = 4
            Field(Of ComboBox)(list, "C2").SelectedIndex = 0
            Run(list, "dg2_show")
            Application.RaiseIdle(EventArgs.Empty)
            salaries.Show()
            Application.DoEvents()
            Query("update p_M_Mohasebe_Hogog set magdar=26000000 where code_p=@p0 and code_dy=@p1", code, Scope)
            salaries.GetType().GetMethod("ToolStripButton3_Click", all).Invoke(salaries, {Nothing, EventArgs.Empty})
            Dim grid As DataGridView = Field(Of DataGridView)(salaries, "DataGridView1")
            Dim column As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText.Trim() = "حقوق پایه")
            Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value).Trim() = code)
            Assert.Equal(26000000.0, CDbl(row.Cells(column.Index).Value))
        Finally
            salaries.Close()
            list.Close()
        End Try
    End Sub
End Class
