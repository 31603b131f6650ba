Option Compare Text
''' <summary>
''' Form_Sanad_Ekhtetamy: the year's closing voucher (سند اختتامیه, sanad1.noe 2), as the temporary
''' accounts' closing Form_bastan_hasabDeh (noe 1) writes its voucher: "محاسبه" (ToolStripButton3)
''' lists every account still holding a balance once the temporary accounts are closed, on the
''' opposite side; "ثبت" (SaveToolStripButton) writes them as the voucher TextBoxX2 on the date
''' TextBoxX1 when every voucher is registered, which closes the year (bastab_hasab.test); "برگشت
''' ثبت" (ToolStripButton4) removes it; ButtonX3 shows it in the voucher window, which reads
''' TextBoxX2 while this window is visible. A closed year opens on its closing voucher.
''' </summary>
Public Class Form_Sanad_Ekhtetamy
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxX1 As TextBox
    Friend WithEvents TextBoxX2 As TextBox
    Friend WithEvents TextBoxX3 As TextBox
    Friend WithEvents TextBoxX4 As TextBox
    Friend WithEvents ToolStripButton3 As Button
    Friend WithEvents SaveToolStripButton As Button
    Friend WithEvents ToolStripButton4 As Button
    Friend WithEvents ButtonX3 As Button
    Friend WithEvents ToolStripButton2 As Button
    Friend WithEvents DataGridView1 As DataGridView

    Private Const Sharh As String = "بابت بستن حسابهای دائمی"

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBoxX1 = FormParts.Field(row, "TextBoxX1", "تاریخ", New TextBox, 90)
        TextBoxX2 = FormParts.Field(row, "TextBoxX2", "شماره سند", New TextBox With {.ReadOnly = True}, 60)
        TextBoxX3 = FormParts.Field(row, "TextBoxX3", "بدهکار", New TextBox With {.ReadOnly = True}, 110)
        TextBoxX4 = FormParts.Field(row, "TextBoxX4", "بستانکار", New TextBox With {.ReadOnly = True}, 110)
        ToolStripButton3 = FormParts.Btn(row, "ToolStripButton3", "محاسبه")
        SaveToolStripButton = FormParts.Btn(row, "SaveToolStripButton", "ثبت")
        ToolStripButton4 = FormParts.Btn(row, "ToolStripButton4", "برگشت ثبت")
        ButtonX3 = FormParts.Btn(row, "ButtonX3", "نمایش سند")
        ToolStripButton2 = FormParts.Btn(row, "ToolStripButton2", "بازگشت")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_Sanad_Ekhtetamy"
        Text = "سند اختتامیه"
    End Sub

    Private Shared Function Unit(ByVal t As String) As String
        Return " " & t & ".salmali=@salmali and " & t & ".code_a=@code_a and " & t & ".code_sh=@code_sh and " & t & ".code_b=@code_b and " & t & ".code_da=@code_da and " & t & ".code_dy=@code_dy "
    End Function

    Private Sub ShowLines(ByVal dt As DataTable)
        FormParts.Show(DataGridView1, dt, "کد حساب", "نام حساب", "بدهکار", "بستانکار")
        TextBoxX3.Text = dt.AsEnumerable().Sum(Function(r) CDec(r("mab_bad"))).ToString("#,0")
        TextBoxX4.Text = dt.AsEnumerable().Sum(Function(r) CDec(r("mab_bas"))).ToString("#,0")
    End Sub

    Private Sub db_show()
        Dim head As DataTable = ParamTable("select code_s, date_s from sanad1 as s where noe=2 and" & Unit("s"))
        If head.Rows.Count = 0 Then
            TextBoxX1.Text = If(ParamValue("select max(date_s) from sanad1 as s where" & Unit("s")), set_data.date_roze).ToString.Trim
            TextBoxX2.Clear()
            ShowLines(Lines(""))
        Else
            TextBoxX1.Text = head.Rows(0)("date_s").ToString.Trim
            TextBoxX2.Text = head.Rows(0)("code_s").ToString.Trim
            ShowLines(Lines(TextBoxX2.Text))
        End If
    End Sub

    ''' <summary>The lines of closing voucher code_s, or with none the balances it would close.</summary>
    Private Function Lines(ByVal code_s As String) As DataTable
        Dim name As String = "(select top(1) name_m from code_hasab c where c.salmali=d.salmali and c.code_g=d.code_g and c.code_k=d.code_k and c.code_m=d.code_m and c.code_t=d.code_t and c.code_t2=d.code_t2 and c.code_a=d.code_a and c.code_sh=d.code_sh and c.code_b=d.code_b and c.code_da=d.code_da and c.code_dy=d.code_dy)"
        If code_s <> "" Then
            Return ParamTable("select d.code_h, " & name & " as name_m, d.mab_bad, d.mab_bas, d.code_g, d.code_k, d.code_m, d.code_t, d.code_t2 from sanad2 as d where d.code_s=@s and" & Unit("d") & " order by d.r", "@s", CInt(Val(code_s)))
        End If
        Return ParamTable("select code_h, name_m, case when mande<0 then -mande else 0 end as mab_bad, case when mande>0 then mande else 0 end as mab_bas, code_g, code_k, code_m, code_t, code_t2 from" &
            " (select d.code_h, max(" & name & ") as name_m, sum(d.mab_bad)-sum(d.mab_bas) as mande, d.code_g, d.code_k, d.code_m, d.code_t, d.code_t2 from sanad2 as d where" & Unit("d") &
            " group by d.code_h, d.code_g, d.code_k, d.code_m, d.code_t, d.code_t2, d.salmali, d.code_a, d.code_sh, d.code_b, d.code_da, d.code_dy having sum(d.mab_bad)-sum(d.mab_bas)<>0) as a" &
            " order by code_g, code_k, code_m, code_t, code_t2")
    End Function

    Private Sub Form_Sanad_Ekhtetamy_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
    End Sub

    Private Sub Message(ByVal text As String)
        Pmsgbox.ShowMessage(1, text, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        If Trim(TextBoxX2.Text) <> "" Then Message("فرم فوق ثبت شده است") : Exit Sub
        ShowLines(Lines(""))
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SaveToolStripButton.Click
        Dim dt As DataTable = TryCast(DataGridView1.DataSource, DataTable)
        If Trim(TextBoxX2.Text) <> "" Then Message("فرم فوق ثبت شده است") : Exit Sub
        If dt Is Nothing OrElse dt.Rows.Count = 0 Then Message("فرم فوق خالی می باشد") : Exit Sub
        If TextBoxX3.Text <> TextBoxX4.Text Then Message("سند فوق تراز نمی باشد") : Exit Sub
        If Not Form_sanad_ha1a.chek_date(TextBoxX1.Text) Then Exit Sub
        If Val(ParamValue("select count(*) from sanad1 as s where (sabt_m=0 or sabt_m is null) and" & Unit("s")) & "") > 0 Then Message("برخی از اسناد ثبت نشده است") : Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        Dim code_s As Integer = CInt(Val(ParamValue("select max(code_s) from sanad1 as s where" & Unit("s")) & "")) + 1
        Dim sum As Decimal = dt.AsEnumerable().Sum(Function(r) CDec(r("mab_bad")))
        ParamExec("insert into sanad1(salmali,code_s,date_s,sharh,taraz,sabt_m,sabt_g,noe,sum_bad,sum_bas,ekhtalaf,code_a,code_sh,code_b,code_da,code_dy) values(@salmali,@s,@d,@sharh,1,1,0,2,@sum,@sum,0,@code_a,@code_sh,@code_b,@code_da,@code_dy)",
                  "@s", code_s, "@d", Trim(TextBoxX1.Text), "@sharh", "سند اختتامیه", "@sum", sum)
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim r As DataRow = dt.Rows(i)
            ParamExec("insert into sanad2(noe_atf,salmali,code_s,r,code_h,code_g,code_k,code_m,code_t,code_t2,code_mh,sharh_articl,mab_bad,mab_bas,code_h_m,shomare,code_goroh,code_zirgoroh,code_m1,code_m2,code_m3,code_a,code_sh,code_b,code_da,code_dy)" &
                      " values(N'اختتامیه',@salmali,@s,@r,@h,@g,@k,@m,@t,@t2,0,@sharh,@bad,@bas,@h,0,0,0,0,0,0,@code_a,@code_sh,@code_b,@code_da,@code_dy)",
                      "@s", code_s, "@r", i + 1, "@h", r("code_h").ToString.Trim, "@g", r("code_g"), "@k", r("code_k"), "@m", r("code_m"), "@t", r("code_t"), "@t2", r("code_t2"),
                      "@sharh", Sharh, "@bad", r("mab_bad"), "@bas", r("mab_bas"))
        Next
        ' As the temporary closing does, every voucher of the year is marked final.
        ParamExec("update sanad1 set sabt_g=1 where" & Unit("sanad1"))
        TextBoxX2.Text = code_s.ToString
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        If Val(TextBoxX2.Text) <= 0 Then Message("فرم فوق ثبت نشده است") : Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        Dim v() As Object = {"@s", CInt(Val(TextBoxX2.Text))}
        ParamExec("delete from sanad2 where code_s=@s and" & Unit("sanad2"), v)
        ParamExec("delete from sanad2markazhazine where code_s=@s and" & Unit("sanad2markazhazine"), v)
        ParamExec("delete from sanad1 where code_s=@s and noe=2 and" & Unit("sanad1"), v)
        ParamExec("update sanad1 set sabt_g=0 where" & Unit("sanad1"))
        db_show()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        If Trim(TextBoxX2.Text) <> "" Then Form_sanad_ha1a.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
