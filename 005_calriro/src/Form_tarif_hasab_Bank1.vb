Option Compare Text
''' <summary>
''' Form_tarif_hasab_Bank1: the details of a bank account of the chart (مشخصات بانک), which the chart of
''' accounts (Form_tarif_hasab, ButtonX2) opens with the account's code t1 and name t2 and writes into
''' moshakhasat_bank when it saves the account: the bank account (its shobe code t3, which shows the
''' bank t4 and account t5 of Form_Tarif_Bank), account number t7, holder t8, IBAN TShSheba, kind c1,
''' cheque print format c2, cheque book ch1; and where each item of its deposit slip prints (h_* across,
''' v_* down, moshakhasat_fish). An account already described opens with its details.
''' </summary>
Public Class Form_tarif_hasab_Bank1
    Inherits System.Windows.Forms.Form

    Friend WithEvents c1 As ComboBox
    Friend WithEvents c2 As ComboBox
    Friend WithEvents ch1 As CheckBox
    Friend WithEvents t1 As TextBox
    Friend WithEvents t2 As TextBox
    Friend WithEvents t3 As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents t5 As TextBox
    Friend WithEvents t6 As TextBox
    Friend WithEvents t7 As TextBox
    Friend WithEvents t8 As TextBox
    Friend WithEvents TShSheba As TextBox
    Friend WithEvents ButtonOk As Button
    Friend WithEvents DataGridView1 As DataGridView
    Public h_fish As String = ""
    Public v_fish As String = ""
    Public h_date_barge As String = ""
    Public v_date_barge As String = ""
    Public h_namesh As String = ""
    Public v_namesh As String = ""
    Public h_tadavagh As String = ""
    Public v_tadavagh As String = ""
    Public h_shomarehasab As String = ""
    Public v_shomarehasab As String = ""
    Public h_namesahebhesab As String = ""
    Public v_namesahebhesab As String = ""
    Public h_address As String = ""
    Public v_address As String = ""
    Public h_telphon As String = ""
    Public v_telphon As String = ""
    Public h_date1 As String = ""
    Public v_date1 As String = ""
    Public h_shchek1 As String = ""
    Public v_shchek1 As String = ""
    Public h_shhasab1 As String = ""
    Public v_shhasab1 As String = ""
    Public h_namebank As String = ""
    Public v_namebank As String = ""
    Public h_mab1 As String = ""
    Public v_mab1 As String = ""
    Public h_daramad As String = ""
    Public v_daramad As String = ""
    Public h_mabh As String = ""
    Public v_mabh As String = ""
    Public h_shobepayin As String = ""
    Public v_shobepayin As String = ""
    Public h_malek As String = ""
    Public v_malek As String = ""
    Public h_plak As String = ""
    Public v_plak As String = ""
    Public h_Shmeli As String = ""
    Public v_Shmeli As String = ""

    ''' <summary>The deposit slip's items, each with its h_ and v_ positions.</summary>
    Private ReadOnly SlipItems() As String = {"fish", "date_barge", "namesh", "tadavagh", "shomarehasab", "namesahebhesab", "address", "telphon", "date1", "shchek1", "shhasab1", "namebank", "mab1", "daramad", "mabh", "shobepayin", "malek", "plak", "Shmeli"}

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        t1 = FormParts.Field(row, "t1", "کد حساب", New TextBox With {.ReadOnly = True}, 100)
        t2 = FormParts.Field(row, "t2", "نام حساب", New TextBox With {.ReadOnly = True}, 160)
        t3 = FormParts.Field(row, "t3", "کد حساب بانکی", New TextBox, 50)
        t4 = FormParts.Field(row, "t4", "بانک", New TextBox With {.ReadOnly = True}, 120)
        t5 = FormParts.Field(row, "t5", "", New TextBox With {.ReadOnly = True}, 110)
        t6 = New TextBox With {.Name = "t6", .Visible = False}
        t7 = FormParts.Field(row, "t7", "شماره حساب", New TextBox, 130)
        t8 = FormParts.Field(row, "t8", "نام صاحب حساب", New TextBox, 160)
        TShSheba = FormParts.Field(row, "TShSheba", "شماره شبا", New TextBox, 200)
        c1 = FormParts.Field(row, "c1", "نوع حساب", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 90)
        c2 = FormParts.Field(row, "c2", "فرمت چاپ", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 90)
        ' The kind of account (moshakhasat_bank.noe_hasab) and the deposit-slip print format
        ' (format_chap_chek: 0 none, 1-4 the formats Form_Kh_Nagd prints), both by position.
        c1.Items.AddRange(New Object() {"جاری", "پس انداز", "سپرده"})
        c2.Items.AddRange(New Object() {"بدون فرمت", "فرمت 1", "فرمت 2", "فرمت 3", "فرمت 4"})
        ch1 = New CheckBox With {.Name = "ch1", .Text = "دسته چک", .AutoSize = True}
        row.Controls.Add(ch1)
        ButtonOk = FormParts.Btn(row, "ButtonOk", "تایید")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        DataGridView1.ReadOnly = False
        DataGridView1.Columns.Add("item", "محل چاپ در فیش")
        DataGridView1.Columns.Add("h", "افقی")
        DataGridView1.Columns.Add("v", "عمودی")
        DataGridView1.Columns(0).ReadOnly = True
        For Each item As String In SlipItems
            DataGridView1.Rows.Add(item, "", "")
        Next
        Controls.Add(t6)
        Name = "Form_tarif_hasab_Bank1"
        Text = "مشخصات بانک"
    End Sub

    Private Sub SetPosition(ByVal axis As String, ByVal item As String, ByVal value As String)
        Me.GetType().GetField(axis & "_" & item).SetValue(Me, value)
    End Sub

    Private Function Position(ByVal axis As String, ByVal item As String) As String
        Return CStr(Me.GetType().GetField(axis & "_" & item).GetValue(Me))
    End Function

    ''' <summary>An account already described (this year's moshakhasat_bank and moshakhasat_fish rows of the chart's account) opens with its details.</summary>
    Private Sub Form_tarif_hasab_Bank1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Dim key() As Object = {"@g", Form_tarif_hasab.code_g, "@k", Form_tarif_hasab.code_k, "@m", Form_tarif_hasab.code_m, "@t", Form_tarif_hasab.code_t, "@t2", Form_tarif_hasab.code_t2}
        Const where As String = " code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2 and "
        Dim bank As DataTable = ParamTable("select * from moshakhasat_bank where salmali=@salmali and" & where & UnitWhere, key)
        If bank.Rows.Count > 0 AndAlso Trim(t8.Text) = "" Then
            Dim r As DataRow = bank.Rows(0)
            t3.Text = Trim(r("code_shobe").ToString)
            t7.Text = Trim(r("shomare_hesab").ToString)
            t8.Text = Trim(r("name_hesab").ToString)
            TShSheba.Text = Trim(r("ShSheba").ToString)
            c1.SelectedIndex = Math.Min(CInt(Val(r("noe_hasab").ToString)), c1.Items.Count - 1)
            c2.SelectedIndex = Math.Min(CInt(Val(r("format_chap_chek").ToString)), c2.Items.Count - 1)
            ch1.Checked = r("chek") IsNot DBNull.Value AndAlso CBool(r("chek"))
        End If
        Dim fish As DataTable = ParamTable("select * from moshakhasat_fish where" & where & UnitWhere, key)
        For Each row As DataGridViewRow In DataGridView1.Rows
            Dim item As String = CStr(row.Cells(0).Value)
            If fish.Rows.Count > 0 And Position("h", item) = "" And Position("v", item) = "" Then
                SetPosition("h", item, Trim(fish.Rows(0)("h_" & item).ToString))
                SetPosition("v", item, Trim(fish.Rows(0)("v_" & item).ToString))
            End If
            row.Cells(1).Value = Position("h", item)
            row.Cells(2).Value = Position("v", item)
        Next
    End Sub

    ''' <summary>The bank account of code t3 (Form_Tarif_Bank's shobe): its bank and account number.</summary>
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t3.TextChanged
        Dim dt As DataTable = ParamTable("select fax, (select top(1) name_b from bank where bank.code_b=shobe.code_b and bank.code_a=shobe.code_a and bank.code_sh=shobe.code_sha and bank.code_ba=shobe.code_b1 and bank.code_da=shobe.code_da and bank.code_dy=shobe.code_dy) as name_b from shobe where code=@c and code_a=@code_a and code_sha=@code_sh and code_b1=@code_b and code_da=@code_da and code_dy=@code_dy", "@c", Val(t3.Text))
        t4.Text = If(dt.Rows.Count > 0, Trim(dt.Rows(0)("name_b").ToString), "")
        t5.Text = If(dt.Rows.Count > 0, Trim(dt.Rows(0)("fax").ToString), "")
    End Sub

    ''' <summary>The slip positions typed go into h_*/v_*, which the chart saves with the account.</summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.ColumnIndex < 1 Then Exit Sub
        SetPosition(If(e.ColumnIndex = 1, "h", "v"), CStr(DataGridView1.Rows(e.RowIndex).Cells(0).Value), Trim(DataGridView1.Rows(e.RowIndex).Cells(e.ColumnIndex).Value & ""))
    End Sub

    Private Sub ButtonOk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonOk.Click
        Close()
    End Sub
End Class
