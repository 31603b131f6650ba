Imports System.Data.SqlClient
Imports System.Reflection
Imports Miritor

' One test per payroll job, through the program's own forms and routines, against the stand-in.
Partial Public Class PayrollTests
    ' The scope (organisation codes) every row of these tests is written under.
    Const Scope As String = "t-miritor"

    ' What the programs install at start so that Mono's grids show their bound columns.
    Private Shared gridsBound As Boolean

    ' What Fensaro leaves once its licence check has passed: the company and system
    ' connections and the signed-in user, then the payroll's scope.
    Private Shared Sub SignIn()
        If Not gridsBound Then fensaro.GridBinding.Install() : gridsBound = True
        If Fensaro.set_data.con.State <> ConnectionState.Open Then
            Fensaro.set_data.con.ConnectionString = Company
            Fensaro.set_data.con.Open()
        End If
        If Fensaro.set_data.con_Sys.State <> ConnectionState.Open Then
            Fensaro.set_data.con_Sys.ConnectionString = Sys
            Fensaro.set_data.con_Sys.Open()
        End If
        Miritor.set_data.code_karbar = 100
        Miritor.set_data.name_karbar = "test"
        Miritor.set_data.date_system = "1402/05/01"
        Miritor.set_data.sal_system = 1402
        Miritor.set_data.mah_system = 5
        Miritor.set_data.code_a = "0" : Miritor.set_data.code_sh = "0" : Miritor.set_data.code_b = "0"
        Miritor.set_data.code_da = "0" : Miritor.set_data.code_dy = Scope
        ' Forms that import Fensaro read its copy of the scope.
        Fensaro.set_data.code_a = "0" : Fensaro.set_data.code_sh = "0" : Fensaro.set_data.code_b = "0"
        Fensaro.set_data.code_da = "0" : Fensaro.set_data.code_dy = Scope
    End Sub

    ' Runs a statement with its values as parameters (@p0, @p1, ...) on the company database.
    Private Shared Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Using cmd As New SqlCommand(sql, Fensaro.set_data.con)
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("@p" & i, values(i))
            Next
            Dim dt As New DataTable
            Using da As New SqlDataAdapter(cmd)
                da.Fill(dt)
            End Using
            Return dt
        End Using
    End Function

    ' Answers the program's questions with Yes and notes every message shown, as a user saving.
    Private Shared Shown As New List(Of String)
    Private Shared Function AnswerYes() As Timer
        Shown.Clear()
        Dim timer As New Timer With {.Interval = 150}
        AddHandler timer.Tick, Sub(s, e)
                                   For Each f As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToList()
                                       ' Mono's message box draws its text itself and keeps it in msgbox_text.
                                       Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                       Shown.Add(f.Text & ":" & If(text Is Nothing, "", CStr(text.GetValue(f))) & ":" & String.Join("|", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                                       f.DialogResult = DialogResult.Yes
                                   Next
                               End Sub
        timer.Start()
        Return timer
    End Function

    Private Shared Sub Run(ByVal target As Object, ByVal routine As String)
        target.GetType().GetMethod(routine, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).Invoke(target, Nothing)
    End Sub

    Private Shared Function Field(Of T)(ByVal target As Object, ByVal name As String) As T
        Dim f As FieldInfo = target.GetType().GetField(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public)
        If f IsNot Nothing Then Return CType(f.GetValue(target), T)
        Return CType(target.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(target), T)
    End Function

    <Fact>
    Public Sub DecreeTypeIsSaved()
        SignIn()
        Dim title As String = "حکم " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New F_Frm_Ev_Anvae_Hokm
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "t1").Text = title
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt")
        Finally
            t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select noe,vaziat,sabt from p_Ev_Anvae_Hokm where anvan=@p0 and code_dy=@p1", title, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("حقوق", rows.Rows(0)("noe").ToString().Trim())
        Assert.Equal("مشغول به خدمت", rows.Rows(0)("vaziat").ToString().Trim())
    End Sub

    <Fact>
    Public Sub StaffRecordIsSaved()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim f As New C_Frm_Etlate_persnel12
        f.Show()
        Application.DoEvents()
        f.code_a = "0" : f.code_sh = "0" : f.code_b = "0" : f.code_da = "0" : f.code_dy = Scope
        Field(Of Control)(f, "TextBox1").Text = code
        Field(Of Control)(f, "TextBox2").Text = "علی"
        Field(Of Control)(f, "TextBox3").Text = "رضایی"
        Field(Of Control)(f, "TextBox10").Text = "00" & code & "12"
        Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
        Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt_p")
        Finally
            t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select name_p,family_p,code_mali,sabt from p_etlate_persnel where code_p=@p0 and code_dy=@p1", code, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("رضایی", rows.Rows(0)("family_p").ToString().Trim())
        Assert.Equal("00" & code & "12", rows.Rows(0)("code_mali").ToString().Trim())
    End Sub

    <Fact>
    Public Sub LoanTypeIsSaved()
        SignIn()
        Dim name As String = "وام " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New D_Frm_Av_Marefi_Vam
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "TextBox2").Text = name
        Field(Of ComboBox)(f, "ComboBox6").SelectedIndex = 0
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt_vam")
        Finally
            t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select noe_vam,parameter,sabt from p_av_moarefi_vam where name_vam=@p0", name)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.StartsWith("vam", rows.Rows(0)("parameter").ToString())
    End Sub

    <Fact>
    Public Sub IssuedPayrollVouchersAreListed()
        SignIn()
        Miritor.set_data.id_salmali = 9701
        Dim code_s As Integer = New Random().Next(1000, 9000)
        Query("delete from sanad1 where salmali=@p0 and code_dy=@p1; delete from sanad2 where salmali=@p0 and code_dy=@p1; delete from kol_hasab where salmali=@p0 and code_dy=@p1; delete from moein_hasab where salmali=@p0 and code_dy=@p1; delete from p_sal_mali where code=@p0 and code_dy=@p1", 9701, Scope)
        Query("insert into p_sal_mali(code,name,shoro,payan,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'1402','1402/01/01','1402/12/29','0','0','0','0',@p1)", 9701, Scope)
        Query("insert into kol_hasab(salmali,code_g,code_k,code_h,name_k,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,1,'11',N'حقوق','0','0','0','0',@p1)", 9701, Scope)
        Query("insert into moein_hasab(salmali,code_g,code_k,code_m,code_h,name_m,code_a,code_sh,code_b,code_da,code_dy) values(@p0,1,1,1,'111',N'حقوق پرسنل','0','0','0','0',@p1)", 9701, Scope)
        Query("insert into sanad1(salmali,code_s,date_s,sharh,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p2,'1402/05/31',N'سند حقوق مرداد','0','0','0','0',@p1)", 9701, Scope, code_s)
        Query("insert into sanad2(salmali,code_s,r,noe_atf,code_g,code_k,code_m,code_t,mab_bad,mab_bas,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p2,1,'shr_1402_05_1',1,1,1,0,1000,0,'0','0','0','0',@p1)", 9701, Scope, code_s)
        Dim f As New M_Frm_As_Asnad
        f.Show()
        Application.DoEvents()
        Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
        Dim found = grid.Rows.Cast(Of DataGridViewRow).Where(Function(r) CStr(r.Cells(1).Value) = CStr(code_s)).ToList()
        f.Close()
        Assert.Single(found)
        Assert.Equal("1402/05/31", CStr(found(0).Cells(0).Value))
        Assert.Equal(DateFunction.set_name_mah(5), CStr(found(0).Cells(4).Value))
    End Sub

    ' Monthly input lists the staff whose latest pay decree is in force in the chosen month.
    <Fact>
    Public Sub MonthlyInputListsStaffWithADecreeInForce()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim hokm As String = "استخدام " & code
        Query("insert into p_Ev_Anvae_Hokm(olaviat,anvan,noe,zaman,vaziat,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(1,@p0,N'حقوق',N'در ابتدای استخدام',N'مشغول به خدمت',1,0,'0','0','0','0',@p1)", hokm, Scope)
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,g_fal,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'مریم',N'کریمی',0,1,0,'0','0','0','0',@p1)", code, Scope)
        Query("insert into p_Ev_Ahkam_Moshakhasat(code_p,sh_hokm,name_hokm,code_estakhdam,date_sodor,date_ejra,date_atabar,olaviat,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,'1',@p2,7,'1402/01/01','1402/01/01','',1,1,0,'0','0','0','0',@p1)", code, Scope, hokm)
        Dim f As New F_Frm_Ev_Etelaate_Mahane2
        Try
            Assert.True(f.personel_motabar(1402, "5", 7))
            Dim staff As DataTable = Field(Of DataTable)(f, "dt_p")
            Dim row As DataRow = staff.Select("code_p='" & code & "'").Single()
            Assert.Equal("مریم کریمی", row("name_k").ToString().Trim())
            Assert.Equal("1402/01/01", Field(Of String)(f, "date_ejra"))
        Finally
            f.Dispose()
        End Try
    End Sub

    ' The tax groups the tax list files staff under.
    <Fact>
    Public Sub TaxGroupIsSaved()
        SignIn()
        Dim name As String = "گروه " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New A_Frm_Etelaate_Maliat
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "TextboxX_fensaroAll1").Text = ""
        Field(Of Control)(f, "TextboxX_fensaroAll2").Text = name
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt_gorohe_maliati")
        Finally
            t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select code_gorohe_maliati from p_gorohe_maliati where name_gorohe_maliati=@p0 and code_dy=@p1", name, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.True(CInt(rows.Rows(0)(0)) > 0)
    End Sub

    ' The workshops the social-security list is made for.
    <Fact>
    Public Sub InsuranceWorkshopIsSaved()
        SignIn()
        Dim number As String = CStr(New Random().Next(1000000, 9999999))
        Dim f As New A_Frm_Etelaate_Bime
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "TextboxX_chekadAll9").Text = ""
        Field(Of Control)(f, "TextboxX_chekadAll24").Text = number
        Field(Of Control)(f, "TextboxX_chekadAll1").Text = "کارگاه دهیاری"
        Field(Of Control)(f, "TextboxX_chekadAll11").Text = "دهیار"
        Field(Of Control)(f, "TextboxX_chekadAll6").Text = "شعبه ۱"
        Field(Of Control)(f, "TextboxX_chekadAll12").Text = "میدان اصلی"
        f.code_sazeman = 3
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt_kargah")
        Finally
            t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select name_kargah,code_sazeman from p_kargah where shomare_kargah=@p0 and code_dy=@p1", number, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal("کارگاه دهیاری", rows.Rows(0)("name_kargah").ToString().Trim())
    End Sub

    ' The bank accounts salaries are paid from, which the payment vouchers and bank files name.
    <Fact>
    Public Sub BankAccountIsSaved()
        SignIn()
        Dim account As String = CStr(New Random().Next(10000000, 99999999))
        Dim edition As Integer = Miritor.set_narmafzar.NoeMali
        Miritor.set_narmafzar.NoeMali = 0
        Dim f As New A_Frm_Bank
        Try
            f.Show()
            Application.DoEvents()
            f.code_sazeman = 5 : f.code_g = 1 : f.code_k = 2 : f.code_m = 3 : f.code_t = CInt(account)
            Field(Of Control)(f, "TextboxX_chekadAll1").Text = ""
            Field(Of Control)(f, "TextboxX_chekadAll8").Text = "بانک ملی"
            Field(Of Control)(f, "TextboxX_chekadAll3").Text = account
            Field(Of Control)(f, "TextBoxX1").Text = "بانک ملی جاری"
            Field(Of Control)(f, "TextboxX_chekadAll4").Text = "02100000000"
            Dim t As Timer = AnswerYes()
            Try
                Run(f, "sabt")
            Finally
                t.Stop()
            End Try
        Finally
            f.Close()
            Miritor.set_narmafzar.NoeMali = edition
        End Try
        Dim rows As DataTable = Query("select code_bank,code_sazeman,telphone from p_bank where shomare_hesab=@p0", account)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(5, CInt(rows.Rows(0)("code_sazeman")))
    End Sub

    ' The monthly salary list (before payslips) lists the staff whose pay was calculated that month.
    <Fact>
    Public Sub MonthlySalaryListShowsTheCalculatedStaff()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'رضا',N'نوری',1,0,'0','0','0','0',@p1)", code, Scope)
        Query("insert into p_M_Mohasebe_Hogog(sal_jari,mah_jari,code_p,noe_amalkar,name_amalkar,magdar,olaviat,code_estakhdam,noe,code_a,code_sh,code_b,code_da,code_dy) values(1402,5,@p0,'sum_daryafti',N'جمع دریافتی',25000000,'1',9,1,'0','0','0','0',@p1)", code, Scope)
        Dim f As New G_Frm_M_gozaresh_Hogog01a
        Try
            f.Show()
            Application.DoEvents()
            Field(Of Control)(f, "te1").Text = "9"
            Field(Of Control)(f, "t1").Text = "1402"
            Field(Of ComboBox)(f, "c1").SelectedIndex = 4
            Run(f, "dg2_show")
            Application.RaiseIdle(EventArgs.Empty)
            Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView2")
            Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value).Trim() = code)
            Assert.Equal("رضا نوری", CStr(row.Cells(1).Value))
            Assert.Equal(CStr(grid.Rows.Count), Field(Of Control)(f, "t5").Text)
        Finally
            f.Close()
        End Try
    End Sub

    ' The overall payroll list, opened from the salary list's button, puts each person's calculated
    ' pay and tax (read through p_M_Mohasebe_HogogShowKoliFu) under their columns.
    <Fact>
    Public Sub OverallPayrollListShowsPayAndTaxPerPerson()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'رضا',N'نوری',1,0,'0','0','0','0',@p1)", code, Scope)
        For Each pay In {({"sum_mazaya", "جمع مزایا", "25000000"}), ({"mablag_maliat", "مالیات", "1200000"}), ({"sum_daryafti", "خالص پرداختی", "23800000"})}
            Query("insert into p_M_Mohasebe_Hogog(sal_jari,mah_jari,code_p,noe_amalkar,name_amalkar,magdar,olaviat,code_estakhdam,noe,code_a,code_sh,code_b,code_da,code_dy) values(1402,5,@p0,@p2,@p3,@p4,'1',12,1,'0','0','0','0',@p1)", code, Scope, pay(0), pay(1), CDec(pay(2)))
        Next
        ' The list reads the salary list's default instance (My.Forms), as when opened from it.
        Dim all As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim forms As Object = GetType(F_Frm_Ev_Ahkam).Assembly.GetType("Miritor.My.MyProject").GetProperty("Forms", all).GetValue(Nothing)
        Dim owner As Form = CType(forms.GetType().GetProperty("G_Frm_M_gozaresh_Hogog01a", all).GetValue(forms), Form)
        Dim f As New Frm_M_gozaresh_Hogog_MKol
        Try
            owner.Show()
            Application.DoEvents()
            Field(Of Control)(owner, "te1").Text = "12"
            Field(Of Control)(owner, "t1").Text = "1402"
            Field(Of ComboBox)(owner, "c1").SelectedIndex = 4
            Run(owner, "dg2_show")
            Application.RaiseIdle(EventArgs.Empty)
            f.Show()
            Application.DoEvents()
            Dim grid As DataGridView = Field(Of DataGridView)(f, "DataGridView1")
            Dim row As DataGridViewRow = grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells(0).Value).Trim() = code)
            Assert.Equal(1200000.0, CDbl(row.Cells("mablag_maliat").Value))
            Assert.Equal(25000000.0, CDbl(row.Cells("sum_mazaya").Value))
            Assert.Equal(23800000.0, CDbl(row.Cells("sum_daryafti").Value))
        Finally
            f.Close()
            owner.Close()
        End Try
    End Sub

    ' An employment decree saved from the decree form's details page, with its years of service.
    <Fact>
    Public Sub EmploymentDecreeIsSaved()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim hokm As String = "استخدام " & code
        Query("insert into p_Ev_Anvae_Hokm(olaviat,anvan,noe,zaman,vaziat,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(1,@p0,N'حقوق',N'در ابتدای استخدام',N'مشغول به خدمت',1,0,'0','0','0','0',@p1)", hokm, Scope)
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,g_fal,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'سارا',N'امینی',0,1,0,'0','0','0','0',@p1)", code, Scope)
        Query("if not exists(select 1 from p_estekhdam where code_estekhdam=6 and code_dy=@p0) insert into p_estekhdam(code_estekhdam,noe_estekhdam,Sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(6,N'قراردادی',1,0,'0','0','0','0',@p0)", Scope)
        ' The details page reads the decree form's default instance (My.Forms), as when opened from it.
        Dim all As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim forms As Object = GetType(F_Frm_Ev_Ahkam).Assembly.GetType("Miritor.My.MyProject").GetProperty("Forms", all).GetValue(Nothing)
        Dim owner As F_Frm_Ev_Ahkam = CType(forms.GetType().GetProperty("F_Frm_Ev_Ahkam", all).GetValue(forms), F_Frm_Ev_Ahkam)
        Field(Of ComboBox)(owner, "c1").SelectedIndex = 0
        owner.new_hokm = True
        Dim f As New F_Frm_Ev_Ahkam_Moshakhasat
        Dim t As Timer = Nothing
        Try
            f.Show()
            Application.DoEvents()
            For Each pair In {({"t1", code}), ({"tt1", hokm}), ({"t5", code}), ({"tt2", "6"}), ({"t7", "قراردادی"}),
                              ({"tt5", "1402/05/01"}), ({"tt6", "1402/05/01"}), ({"tt7", "1402/05/01"}), ({"tt8", ""}), ({"tsals", "3"})}
                Field(Of Control)(f, pair(0)).Text = pair(1)
            Next
            t = AnswerYes()
            Run(f, "sabt")
        Finally
            If t IsNot Nothing Then t.Stop()
            f.Close()
        End Try
        Dim rows As DataTable = Query("select name_hokm,code_estakhdam,date_ejra,sanavatsal from p_Ev_Ahkam_Moshakhasat where code_p=@p0 and code_dy=@p1", code, Scope)
        Assert.True(rows.Rows.Count = 1, String.Join(" / ", Shown))
        Assert.Equal(6, CInt(rows.Rows(0)("code_estakhdam")))
        Assert.Equal("3", rows.Rows(0)("sanavatsal").ToString().Trim())
    End Sub

    ' The monthly calculation, as the monthly input's save runs it for one person, writes that
    ' person's pay rows.
    <Fact>
    Public Sub PayIsCalculatedForStaffWithADecreeInForce()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Dim hokm As String = "استخدام " & code
        Query("insert into p_Ev_Anvae_Hokm(olaviat,anvan,noe,zaman,vaziat,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(1,@p0,N'حقوق',N'در ابتدای استخدام',N'مشغول به خدمت',1,0,'0','0','0','0',@p1)", hokm, Scope)
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,g_fal,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'مریم',N'کریمی',0,1,0,'0','0','0','0',@p1)", code, Scope)
        Query("insert into p_Ev_Ahkam_Moshakhasat(code_p,sh_hokm,name_hokm,code_estakhdam,date_sodor,date_ejra,date_atabar,Shagel,olaviat,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p0,@p2,8,'1402/01/01','1402/01/01','',0,1,1,0,'0','0','0','0',@p1)", code, Scope, hokm)
        Query("insert into p_Ev_Ahkam_Hogog(code_p,sh_hokm,name_mazaya,mablag,date_ejra,olaviat,Sabt,flag,code_estekhdam,code_a,code_sh,code_b,code_da,code_dy) values(@p0,@p0,N'حقوق پایه',30000000,'1402/01/01','1',1,0,'8','0','0','0','0',@p1)", code, Scope)
        Query("update Soft_Version set DateH='1402/01/01' where DateH is null or DateH=''")
        Query("if not exists(select 1 from Soft_Version where DateH>'') insert into Soft_Version(Version,DateH) values('1403008','1402/01/01')")
        Query("if not exists(select 1 from p_estekhdam where code_estekhdam=8 and code_dy=@p0) insert into p_estekhdam(code_estekhdam,noe_estekhdam,Sabt,flag,SabtSanad,code_a,code_sh,code_b,code_da,code_dy) values(8,N'قراردادی',1,0,0,'0','0','0','0',@p0)", Scope)
        Query("if not exists(select 1 from p_av_moarefi_mazaya where name_mazaya=N'حقوق پایه' and code_dy=@p0) insert into p_av_moarefi_mazaya(name_mazaya,noe_mazaya,Sabt,flag,olaviat,parameter,code_a,code_sh,code_b,code_da,code_dy) values(N'حقوق پایه',N'حکمی',1,0,'1','mazaya1','0','0','0','0',@p0)", Scope)
        Query("if not exists(select 1 from p_av_mazaya_khososiat where name_mazaya=N'حقوق پایه' and code_estekhdam=8 and code_dy=@p0) insert into p_av_mazaya_khososiat(name_mazaya,code_estekhdam,code_makhfi,sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,mabnaye_mohasebe,bime,maliat,anbashtgar,entegal,estegrar,moavage_sale_jari,moavage_na_pazir,Sabt,geyre_faal,code_a,code_sh,code_b,code_da,code_dy) values(N'حقوق پایه',8,1,1402,1,1402,1,N'ماهانه',100,100,0,0,0,0,0,1,0,'0','0','0','0',@p0)", Scope)
        ' The calculation probes this table with code_dy=-1000, which a text scope breaks once rows exist.
        Query("delete from p_M_Mohasebe_Hogog_Mohasebe where code_dy=@p0", Scope)
        Dim all As BindingFlags = BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public
        Dim forms As Object = GetType(F_Frm_Ev_Ahkam).Assembly.GetType("Miritor.My.MyProject").GetProperty("Forms", all).GetValue(Nothing)
        Dim input As Form = CType(forms.GetType().GetProperty("F_Frm_Ev_Etelaate_Mahane2", all).GetValue(forms), Form)
        Dim calc As G_Frm_M_gozaresh_Hogog_M0A = CType(forms.GetType().GetProperty("G_Frm_M_gozaresh_Hogog_M0A", all).GetValue(forms), G_Frm_M_gozaresh_Hogog_M0A)
        input.Show()
        Application.DoEvents()
        Field(Of Control)(input, "t3").Text = "1402"
        Field(Of ComboBox)(input, "c1").SelectedIndex = 4
        Field(Of Control)(input, "t1").Text = "8"
        calc.frm_lode_aval("1402", "5", 8, code)
        calc.frm_lode(code, "مریم کریمی", "1402", "5", 8, 1)
        input.Close()
        Dim rows As DataTable = Query("select noe_amalkar,name_amalkar,magdar from p_M_Mohasebe_Hogog where code_p=@p0 and code_dy=@p1", code, Scope)
        ' One row per pay column: the decree's pay element and the totals, net pay among them.
        Dim names As List(Of String) = rows.Rows.Cast(Of DataRow).Select(Function(r) r("name_amalkar").ToString().Trim()).ToList()
        Assert.Contains("حقوق پایه", names)
        Assert.Equal(0D, CDec(rows.Select("noe_amalkar='sum_daryafti'").Single()("magdar")))
    End Sub

    ' --- rules the jobs rest on ---

    ' A leaving decree must be a non-pay decree issued at the end of employment; the save stops
    ' with the rule's message and writes nothing.
    <Fact>
    Public Sub LeavingDecreeTypeMustBeNonPayAtTheEndOfEmployment()
        SignIn()
        Dim title As String = "پایان " & Guid.NewGuid().ToString("N").Substring(0, 8)
        Dim f As New F_Frm_Ev_Anvae_Hokm
        f.Show()
        Application.DoEvents()
        Field(Of Control)(f, "t1").Text = title
        Field(Of ComboBox)(f, "c3").SelectedIndex = 1
        Field(Of ComboBox)(f, "c1").SelectedIndex = 0
        Dim t As Timer = AnswerYes()
        Try
            Run(f, "sabt")
        Finally
            t.Stop()
            f.Close()
        End Try
        Assert.Contains(Shown, Function(m) m.Contains("لطفا نوع حکم را غیر حقوقی انتخاب نمائید"))
        Assert.Equal(0, Query("select anvan from p_Ev_Anvae_Hokm where anvan=@p0", title).Rows.Count)
    End Sub

    ' A national code shorter than ten characters, or one another employee holds, is refused.
    <Fact>
    Public Sub StaffNationalCodeMustBeTenCharactersAndUnique()
        SignIn()
        Dim code As String = CStr(New Random().Next(100000, 999999))
        Query("insert into p_etlate_persnel(code_p,name_p,family_p,code_mali,sabt,flag,code_a,code_sh,code_b,code_da,code_dy) values(@p0,N'حسن',N'احمدی','0011223344',1,0,'0','0','0','0',@p1)", "x" & code, Scope)
        For Each mali As String In {"12345", "0011223344"}
            Dim f As New C_Frm_Etlate_persnel12
            f.Show()
            Application.DoEvents()
            f.code_a = "0" : f.code_sh = "0" : f.code_b = "0" : f.code_da = "0" : f.code_dy = Scope
            Field(Of Control)(f, "TextBox1").Text = code
            Field(Of Control)(f, "TextBox2").Text = "علی"
            Field(Of Control)(f, "TextBox3").Text = "رضایی"
            Field(Of Control)(f, "TextBox10").Text = mali
            Field(Of ComboBox)(f, "ComboBox1").SelectedIndex = 0
            Field(Of ComboBox)(f, "ComboBox2").SelectedIndex = 0
            Dim t As Timer = AnswerYes()
            Try
                Run(f, "sabt_p")
            Finally
                t.Stop()
                f.Close()
            End Try
            Assert.Contains(Shown, Function(m) m.Contains(If(mali.Length < 10, "کد ملی نامعتبر می باشد", "کد ملی فوق قبلا ثبت شده است")))
        Next
        Assert.Equal(0, Query("select code_p from p_etlate_persnel where code_p=@p0", code).Rows.Count)
    End Sub
End Class
