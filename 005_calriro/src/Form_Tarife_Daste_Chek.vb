Option Compare Text
Imports System.Data.SqlClient
''' <summary>
''' Form_Tarife_Daste_Chek: the cheque books of the year's bank accounts (تعریف دسته چک). The bank
''' account comes from the account picker (F1 in TextBox1; Form_entakhab_hasab_asli fills TextBox1,
''' TextBox2 and code_g..code_t2); a book (dasta_chek: number, name, first and last cheque number,
''' count) is saved with one unused cheque per number (moror_dasta_chek, vazeat 0), the leaves the
''' cheque-book review (Form_Morore_Daste_Chek) and the payments use. A book none of whose cheques
''' is used can be deleted.
''' </summary>
Public Class Form_Tarife_Daste_Chek
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents ButtonSabt As Button
    Friend WithEvents ButtonHazf As Button
    Friend WithEvents DataGridView1 As DataGridView
    Public code_g As String = ""
    Public code_k As String = ""
    Public code_m As String = ""
    Public code_t As String = ""
    Public code_t2 As String = ""

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBox1 = FormParts.Field(row, "TextBox1", "حساب بانک (F1)", New TextBox, 100)
        TextBox2 = FormParts.Field(row, "TextBox2", "", New TextBox With {.ReadOnly = True}, 180)
        TextBox3 = FormParts.Field(row, "TextBox3", "شماره دسته", New TextBox, 70)
        TextBox4 = FormParts.Field(row, "TextBox4", "نام دسته", New TextBox, 120)
        TextBox5 = FormParts.Field(row, "TextBox5", "از شماره چک", New TextBox, 90)
        TextBox6 = FormParts.Field(row, "TextBox6", "تعداد برگ", New TextBox, 50)
        ButtonSabt = FormParts.Btn(row, "ButtonSabt", "ثبت")
        ButtonHazf = FormParts.Btn(row, "ButtonHazf", "حذف")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_Tarife_Daste_Chek"
        Text = "تعریف دسته چک"
    End Sub

    Private Sub db_show()
        FormParts.Show(DataGridView1, ParamTable("select code_h, name_h, code_dasta, name_dasta, sh_sh, sh_pa, tadad from dasta_chek where salmali=@salmali and " & UnitWhere & " order by code_h, code_dasta"),
                       "کد حساب", "نام حساب", "شماره دسته", "نام دسته", "از شماره", "تا شماره", "تعداد")
    End Sub

    Private Sub Form_Tarife_Daste_Chek_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        For Each t As TextBox In New TextBox() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6}
            t.Clear()
        Next
        db_show()
        TextBox1.Focus()
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_asli.ShowDialog()
        End If
    End Sub

    Private Sub ButtonSabt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSabt.Click
        Dim first As Decimal = Val(TextBox5.Text)
        Dim count As Integer = CInt(Val(TextBox6.Text))
        If Trim(TextBox2.Text) = "" Or Trim(TextBox3.Text) = "" Or first <= 0 Or count <= 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If ParamTable("select code_dasta from dasta_chek where salmali=@salmali and code_h=@h and code_dasta=@d and " & UnitWhere, "@h", Trim(TextBox1.Text), "@d", Trim(TextBox3.Text)).Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "دسته چک فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        Dim codes() As Object = {"@g", Val(code_g), "@k", Val(code_k), "@m", Val(code_m), "@t", Val(code_t), "@t2", Val(code_t2), "@h", Trim(TextBox1.Text), "@nh", Trim(TextBox2.Text),
                                 "@d", Trim(TextBox3.Text), "@nd", Trim(TextBox4.Text)}
        ParamExec("insert into dasta_chek(salmali,code_g,code_k,code_m,code_t,code_t2,code_h,name_h,code_dasta,name_dasta,sh_sh,sh_pa,tadad,code_a,code_sh,code_b,code_da,code_dy) " &
                  "values(@salmali,@g,@k,@m,@t,@t2,@h,@nh,@d,@nd,@sh,@pa,@n,@code_a,@code_sh,@code_b,@code_da,@code_dy)", codes.Concat({"@sh", first.ToString, "@pa", (first + count - 1).ToString, "@n", count}).ToArray)
        For r As Integer = 1 To count
            ParamExec("insert into moror_dasta_chek(salmali,code_hb,name_hb,code_gb,code_kb,code_mb,code_tb,code_t2b,code_d,name_d,sh_chek,r,vazeat,mablag,code_a,code_sh,code_b,code_da,code_dy) " &
                      "values(@salmali,@h,@nh,@g,@k,@m,@t,@t2,@d,@nd,@sh,@r,'0',0,@code_a,@code_sh,@code_b,@code_da,@code_dy)", codes.Concat({"@sh", (first + r - 1).ToString, "@r", r}).ToArray)
        Next
        db_show()
        For Each t As TextBox In New TextBox() {TextBox3, TextBox4, TextBox5, TextBox6}
            t.Clear()
        Next
    End Sub

    Private Sub ButtonHazf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonHazf.Click
        Dim h As String = FormParts.Cell(DataGridView1, "code_h"), d As String = FormParts.Cell(DataGridView1, "code_dasta")
        If d = "" Then Exit Sub
        Const book As String = " from moror_dasta_chek where salmali=@salmali and code_hb=@h and code_d=@d and "
        If ParamTable("select sh_chek" & book & "isnull(vazeat,'0')<>'0' and " & UnitWhere, "@h", h, "@d", Val(d)).Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "از دسته چک فوق استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا دسته چک " & d & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        ParamExec("delete" & book & UnitWhere & "; delete from dasta_chek where salmali=@salmali and code_h=@h and code_dasta=@d2 and " & UnitWhere, "@h", h, "@d", Val(d), "@d2", d)
        db_show()
    End Sub
End Class
