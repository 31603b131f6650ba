''' <summary>
''' Form_moro_asnadDel: the year's deleted vouchers (اسناد حذف شده), as the voucher review lists
''' vouchers: each deletion of Sanad1Del (its number, date, narration, when it was deleted and its
''' Sanad2Del totals); a row opens in Form_sanad_ha1Del, which reads the number (TextBox1) and the
''' deletion (DelTime) and, while this window is visible, shows that voucher's lines.
''' </summary>
Public Class Form_moro_asnadDel
    Inherits System.Windows.Forms.Form

    Friend WithEvents ButtonShow As Button
    Friend WithEvents ButtonBack As Button
    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ButtonShow = FormParts.Btn(row, "ButtonShow", "نمایش سند")
        ButtonBack = FormParts.Btn(row, "ButtonBack", "بازگشت")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_moro_asnadDel"
        Text = "اسناد حذف شده"
    End Sub

    Public Sub db_show()
        Dim key As String = " d.DelTime=s.DelTime and d.salmali=s.salmali and d.code_s=s.code_s and d.code_a=s.code_a and d.code_sh=s.code_sh and d.code_b=s.code_b and d.code_da=s.code_da and d.code_dy=s.code_dy"
        FormParts.Show(DataGridView1, ParamTable("select s.code_s, s.date_s, s.sharh, s.DelTime," &
            " isnull((select sum(d.mab_bad) from Sanad2Del as d where" & key & "),0) as sum_bad," &
            " isnull((select sum(d.mab_bas) from Sanad2Del as d where" & key & "),0) as sum_bas" &
            " from Sanad1Del as s where s.salmali=@salmali and s.code_a=@code_a and s.code_sh=@code_sh and s.code_b=@code_b and s.code_da=@code_da and s.code_dy=@code_dy order by s.code_s, s.DelTime"),
            "شماره سند", "تاریخ", "شرح", "زمان حذف", "بدهکار", "بستانکار")
    End Sub

    Private Sub Form_moro_asnadDel_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
    End Sub

    Private Sub ButtonBack_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBack.Click
        Close()
    End Sub

    Private Sub ButtonShow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonShow.Click, DataGridView1.CellDoubleClick
        Dim code_s As String = FormParts.Cell(DataGridView1, "code_s")
        If code_s = "" Then Exit Sub
        Form_sanad_ha1Del.DelTime = FormParts.Cell(DataGridView1, "DelTime")
        Form_sanad_ha1Del.TextBox1.Text = CInt(Val(code_s)).ToString
        Form_sanad_ha1Del.ShowDialog()
        db_show()
    End Sub
End Class
