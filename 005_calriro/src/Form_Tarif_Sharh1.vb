Option Compare Text
''' <summary>
''' Form_Tarif_Sharh1: the year's standard narrations (تعریف شرح های ثابت), table sharh: its number
''' code_sh and text sharh (the organisation's code_sh is kept in code_sha, as Form_Entekhabe_Sharh,
''' the narration picker, reads them). A number of an existing narration changes its text.
''' </summary>
Public Class Form_Tarif_Sharh1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents ButtonSabt As Button
    Friend WithEvents ButtonHazf As Button
    Friend WithEvents DataGridView1 As DataGridView

    Private Const Unit As String = " salmali=@salmali and code_a=@code_a and code_sha=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        TextBox1 = FormParts.Field(row, "TextBox1", "کد", New TextBox, 60)
        TextBox2 = FormParts.Field(row, "TextBox2", "شرح", New TextBox, 420)
        ButtonSabt = FormParts.Btn(row, "ButtonSabt", "ثبت")
        ButtonHazf = FormParts.Btn(row, "ButtonHazf", "حذف")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_Tarif_Sharh1"
        Text = "تعریف شرح های ثابت"
    End Sub

    Private Sub db_show()
        FormParts.Show(DataGridView1, ParamTable("select code_sh, sharh from sharh where " & Unit & " order by cast(code_sh as int)"), "کد", "شرح")
        TextBox1.Text = (CInt(Val(ParamValue("select max(cast(code_sh as int)) from sharh where " & Unit) & "")) + 1).ToString
        TextBox2.Clear()
    End Sub

    Private Sub Form_Tarif_Sharh1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
        TextBox2.Focus()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        TextBox1.Text = FormParts.Cell(DataGridView1, "code_sh")
        TextBox2.Text = FormParts.Cell(DataGridView1, "sharh")
    End Sub

    Private Sub ButtonSabt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSabt.Click
        If Val(TextBox1.Text) <= 0 Or Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد و شرح را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim v() As Object = {"@c", CInt(Val(TextBox1.Text)).ToString, "@s", Trim(TextBox2.Text)}
        If ParamExec("update sharh set sharh=@s where code_sh=@c and " & Unit, v) = 0 Then
            ParamExec("insert into sharh(salmali,code_sh,sharh,code_a,code_sha,code_b,code_da,code_dy) values(@salmali,@c,@s,@code_a,@code_sh,@code_b,@code_da,@code_dy)", v)
        End If
        db_show()
    End Sub

    Private Sub ButtonHazf_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonHazf.Click
        Dim code As String = FormParts.Cell(DataGridView1, "code_sh")
        If code = "" Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا شرح فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        ParamExec("delete from sharh where code_sh=@c and " & Unit, "@c", code)
        db_show()
    End Sub
End Class
