Option Compare Text
''' <summary>
''' Form_Tarif_Bank: the organisation's banks (bank: code_b, name_b) and their accounts (shobe:
''' code, the bank code_b, the account number fax and En, the account the levy bills name, as
''' Bravara's bills read it). A bank is typed in te1; an account's bank is picked with F1 in te2
''' (Form_entakhab_bank1 fills te2 and code_b). Bravara's settings open it too, after setting the
''' organisation's codes (set_data.code_a .. code_dy).
''' </summary>
Public Class Form_Tarif_Bank
    Inherits System.Windows.Forms.Form

    Friend WithEvents te1 As TextBox
    Friend WithEvents ButtonX1 As Button
    Friend WithEvents te2 As TextBox
    Friend WithEvents te3 As TextBox
    Friend WithEvents ch1 As CheckBox
    Friend WithEvents ButtonX2 As Button
    Friend WithEvents ButtonX3 As Button
    Friend WithEvents DataGridView1 As DataGridView
    Public code_b As String = ""
    ' 1 while the receipt's cheque grid (Form_Kh_Daryaft2, F1 in its bank column) asks for a
    ' cheque's bank: a double click hands the row's code and bank to the cheque.
    Public noe As Integer

    ' The organisation's rows of bank and of shobe (whose columns for code_sh and code_b are
    ' code_sha and code_b1, as Bravara joins them).
    Private Const BankUnit As String = " code_a=@code_a and code_sh=@code_sh and code_ba=@code_b and code_da=@code_da and code_dy=@code_dy "
    Private Const ShobeUnit As String = " code_a=@code_a and code_sha=@code_sh and code_b1=@code_b and code_da=@code_da and code_dy=@code_dy "

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        te1 = FormParts.Field(row, "te1", "نام بانک", New TextBox, 150)
        ButtonX1 = FormParts.Btn(row, "ButtonX1", "ثبت بانک")
        te2 = FormParts.Field(row, "te2", "بانک حساب (F1)", New TextBox With {.ReadOnly = True}, 150)
        te3 = FormParts.Field(row, "te3", "شماره حساب", New TextBox, 150)
        ch1 = New CheckBox With {.Name = "ch1", .Text = "حساب درج در قبوض", .AutoSize = True}
        row.Controls.Add(ch1)
        ButtonX2 = FormParts.Btn(row, "ButtonX2", "ثبت حساب")
        ButtonX3 = FormParts.Btn(row, "ButtonX3", "حذف حساب")
        DataGridView1 = FormParts.List(Me, "DataGridView1")
        Name = "Form_Tarif_Bank"
        Text = "تعریف بانک ها"
    End Sub

    Private Sub db_show()
        FormParts.Show(DataGridView1, ParamTable("select code, (select top(1) name_b from bank where bank.code_b=shobe.code_b and bank.code_a=shobe.code_a and bank.code_sh=shobe.code_sha and bank.code_ba=shobe.code_b1 and bank.code_da=shobe.code_da and bank.code_dy=shobe.code_dy) as name_b, fax, case when En=1 then N'بلی' else N'' end as En from shobe where " & ShobeUnit & " order by code"),
                       "کد", "بانک", "شماره حساب", "درج در قبوض")
    End Sub

    Private Sub Form_Tarif_Bank_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        For Each t As TextBox In New TextBox() {te1, te2, te3}
            t.Clear()
        Next
        code_b = ""
        ch1.Checked = False
        db_show()
        te1.Focus()
    End Sub

    Private Function Tell(ByVal text As String) As Boolean
        Pmsgbox.ShowMessage(1, text, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Return False
    End Function

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click
        If Trim(te1.Text) = "" Then
            Tell("لطفا نام بانک را وارد نمایید")
            Exit Sub
        End If
        If ParamTable("select code_b from bank where name_b=@n and " & BankUnit, "@n", Trim(te1.Text)).Rows.Count > 0 Then
            Tell("بانک فوق قبلا ثبت شده است")
            Exit Sub
        End If
        Dim code As Integer = CInt(Val(ParamValue("select max(cast(code_b as int)) from bank where " & BankUnit) & "")) + 1
        ParamExec("insert into bank(code_b,name_b,code_a,code_sh,code_ba,code_da,code_dy) values(@c,@n,@code_a,@code_sh,@code_b,@code_da,@code_dy)", "@c", code.ToString, "@n", Trim(te1.Text))
        te1.Clear()
    End Sub

    Private Sub te2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te2.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        code_bank = Nothing
        Form_entakhab_bank1.ShowDialog()
        ' The picker fills calriro's own bank form; Bravara's settings open a form of their own,
        ' which takes the bank the picker keeps (code_bank, name_bank).
        If Val(code_bank & "") > 0 Then te2.Text = name_bank : code_b = code_bank
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX2.Click
        If Val(code_b) = 0 Then
            Tell("لطفا بانک را انتخاب نمایید")
            te2.Focus()
            Exit Sub
        End If
        If Trim(te3.Text) = "" Then
            Tell("لطفا شماره حساب را وارد نمایید")
            te3.Focus()
            Exit Sub
        End If
        Dim code As Integer = CInt(Val(ParamValue("select max(code) from shobe where " & ShobeUnit) & "")) + 1
        ParamExec("insert into shobe(code,code_b,fax,En,code_a,code_sha,code_b1,code_da,code_dy) values(@c,@bank,@fax,@en,@code_a,@code_sh,@code_b,@code_da,@code_dy)",
                  "@c", code, "@bank", Val(code_b).ToString, "@fax", Trim(te3.Text), "@en", If(ch1.Checked, 1, 0))
        te3.Clear()
        ch1.Checked = False
        db_show()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim code As String = FormParts.Cell(DataGridView1, "code")
        If noe <> 1 Or code = "" Then Exit Sub
        Dim row As DataGridViewRow = Form_Kh_Daryaft2.DataGridView1.CurrentRow
        row.Cells(32).Value = Val(code)
        row.Cells(6).Value = FormParts.Cell(DataGridView1, "name_b") & " - " & FormParts.Cell(DataGridView1, "fax")
        Form_Kh_Daryaft2.sabt2()
        Close()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        Dim code As String = FormParts.Cell(DataGridView1, "code")
        If code = "" Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا حساب فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        ParamExec("delete from shobe where code=@c and " & ShobeUnit, "@c", Val(code))
        db_show()
    End Sub
End Class
