Imports System.Reflection
Imports Miritor

Partial Public Class PayrollTests
    ' "پیش نمایش فیش حقوق همه پرسنل" on the overall payroll list shows each person's payslip
    ' rows: the person, the deductions and the net pay of the month's pay rows as the calculation
    ' stores them (p_M_Mohasebe_Hogog, read through p_M_Mohasebe_HogogShowKoliFu).
    <Fact>
    Public Sub PayslipsForAllShowThePersonsCalculatedPay()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'رضا',N'نوری',1,0,'0','0','0','0',@p1)", code, Scope)
        For Each pay In {({"sum_mazaya", "جمع مزایا", "25000000"}), ({"mablag_maliat", "مالیات", "1200000"}), ({"sum_daryafti", "خالص پرداختی", "23800000"})}
            Query("insert into p_M_Mohasebe_Hogog(sal_jari,mah_jari,code_p,noe_amalkar,name_amalkar,magdar,olaviat,code_estakhdam,noe,code_a,code_sh,code_b,code_da,code_dy) values(1402,5,@p0,@p2,@p3,@p4,'1',13,1,'0','0','0','0',@p1)", code, Scope, pay(0), pay(1), CDec(pay(2)))
        Next
        ' The list reads the salary list's default instance (My.Forms), as when opened from it.
        Dim all As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim forms As Object = GetType(F_Frm_Ev_Ahkam).Assembly.GetType("Miritor.My.MyProject").GetProperty("Forms", all).GetValue(Nothing)
        Dim owner As Form = CType(forms.GetType().GetProperty("G_Frm_M_gozaresh_Hogog01a", all).GetValue(forms), Form)
        Dim f As New Frm_M_gozaresh_Hogog_MKol
        Dim slips As DataTable = Nothing
        ' The preview window is read (its viewer shows each table of the report in a grid) and closed.
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub()
                                   For Each w As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       Dim viewer = w.Controls.Cast(Of Control)().FirstOrDefault(Function(c) c.GetType().Name = "CrystalReportViewer")
                                       If viewer IsNot Nothing Then
                                           slips = viewer.Controls.OfType(Of TabControl)().Single().TabPages.Cast(Of TabPage)().Select(Function(p) CType(p.Controls.OfType(Of DataGridView)().Single().DataSource, DataTable)).Single(Function(t) t.TableName = "fish_hogog")
                                       End If
                                       w.Close()
                                   Next
                               End Sub
        Try
            owner.Show()
            Application.DoEvents()
            Field(Of Control)(owner, "te1").Text = "13"
            Field(Of Control)(owner, "t1").Text = "1402"
            Field(Of ComboBox)(owner, "c1").SelectedIndex = 4
            Run(owner, "dg2_show")
            Application.RaiseIdle(EventArgs.Empty)
            f.Show()
            Application.DoEvents()
            timer.Start()
            Field(Of ToolStripItem)(f, "ToolStripButton8").PerformClick()
        Finally
            timer.Stop()
            f.Close()
            owner.Close()
        End Try
        Assert.NotNull(slips)
        Dim got = slips.Rows.Cast(Of DataRow).Where(Function(r) r("code_p").ToString() = code).Select(Function(r) String.Join(" ", r("name_p"), r("name_kosorat"), CDec(r("magdar_kosorat")).ToString("0"), CDec(r("jam_kol")).ToString("0"))).ToArray()
        Assert.Equal({"رضا نوری مالیات 1200000 23800000"}, got)
    End Sub
End Class
