Option Compare Text
''' <summary>
''' Form_Sod: the income statement (سود و زیان) to the date TextBoxX1, as Form_Tarazname's sod()
''' builds the balance sheet from sanad_kol: the ledger accounts of the temporary groups 6 and 7
''' (the ones the temporary closing Form_bastan_hasabDeh closes), without the closing vouchers
''' (noe 1, 2); a credit balance is income, a debit one expense, and their difference the
''' surplus or deficit ("مازاد و کسری"). As sod() it warns when some vouchers are not registered.
''' </summary>
Public Class Form_Sod
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxX1 As TextBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents ToolStripButton3 As Button
    Friend WithEvents ToolStripButton2 As Button
    Friend WithEvents DataGridView1 As DataGridView

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBoxX1 = FormParts.Field(row, "TextBoxX1", "تا تاریخ", New TextBox, 90)
        ToolStripButton3 = FormParts.Btn(row, "ToolStripButton3", "نمایش")
        ToolStripButton2 = FormParts.Btn(row, "ToolStripButton2", "بازگشت")
        TextBox1 = FormParts.Field(row, "TextBox1", "جمع درآمد", New TextBox With {.ReadOnly = True}, 110)
        TextBox2 = FormParts.Field(row, "TextBox2", "جمع هزینه", New TextBox With {.ReadOnly = True}, 110)
        TextBox3 = FormParts.Field(row, "TextBox3", "مازاد و کسری", New TextBox With {.ReadOnly = True}, 110)
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_Sod"
        Text = "سود و زیان"
    End Sub

    Private Sub Form_Sod_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        TextBoxX1.Text = If(ParamValue("select payan from sal_mali where code=@salmali and " & UnitWhere), set_data.date_roze).ToString.Trim
        DataGridView1.DataSource = Nothing
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBoxX1.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(ParamValue("select count(*) from sanad1 where salmali=@salmali and isnull(sabt_m,0)<>1 and " & UnitWhere) & "") > 0 Then
            Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده و ممکن است نتیجه گزارش اشتباه باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Dim dt As DataTable = ParamTable("select max(code_hm) as code_hm, max(name_mh) as name_mh," &
            " case when sum(mab_bas)-sum(mab_bad)>0 then sum(mab_bas)-sum(mab_bad) else 0 end as daramad," &
            " case when sum(mab_bad)-sum(mab_bas)>0 then sum(mab_bad)-sum(mab_bas) else 0 end as hazine" &
            " from sanad_kol where salmali=@salmali and " & UnitWhere & " and (code_g=6 or code_g=7) and isnull(noe,0) not in (1,2) and date_s<=@ta" &
            " group by code_g, code_k, code_m having sum(mab_bad)-sum(mab_bas)<>0 order by code_g, code_k, code_m", "@ta", Trim(TextBoxX1.Text))
        FormParts.Show(DataGridView1, dt, "کد حساب", "نام حساب", "درآمد", "هزینه")
        Dim daramad As Decimal = dt.AsEnumerable().Sum(Function(r) CDec(r("daramad")))
        Dim hazine As Decimal = dt.AsEnumerable().Sum(Function(r) CDec(r("hazine")))
        TextBox1.Text = daramad.ToString("#,0")
        TextBox2.Text = hazine.ToString("#,0")
        TextBox3.Text = (daramad - hazine).ToString("#,0")
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
