Option Compare Text
''' <summary>
''' Form_Daftare_Etebarat: the credit ledger's conditions (دفتر اعتبارات) outside the villages, as
''' their Form_Daftare_EtebaratDeh takes them: the ledger kind ComboBox1 (revenue, the three
''' service functions, all expenses, as the account picker Form_entakhab_hasab_asli lists its
''' accounts), the account TextBox5/TextBox6 picked with F1 (the picker fills code_g..code_t2 while
''' noe is 1), the voucher numbers TextBox1/2 and dates TextBox3/4 (their conditions s1/s2, which
''' the monthly statistics read too), the ledger ComboBox2; "نمایش" (ToolStripButton3) opens
''' Form_Show_Daftare_Etebarat once the approved budget is registered and an account is chosen.
''' </summary>
Partial Public Class Form_Daftare_Etebarat
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As TextBox
    Friend WithEvents TextBox6 As TextBox
    Friend WithEvents ComboBox2 As ComboBox
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents TextBox2 As TextBox
    Friend WithEvents TextBox3 As TextBox
    Friend WithEvents TextBox4 As TextBox
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents ToolStripButton3 As Button
    Friend WithEvents ToolStripButton2 As Button
    Public s1 As String = ""
    Public s2 As String = ""
    Public code_g As Integer
    Public code_k As Integer
    Public code_m As Integer
    Public code_t As Integer
    Public code_t2 As Integer

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        ComboBox1 = FormParts.Field(row, "ComboBox1", "نوع", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 140)
        ComboBox1.Items.AddRange({"درآمد ", "وظیفه خدمات اداری", "وظیفه خدمات  ", "وظیفه خدمات عمرانی ", "هزینه"})
        TextBox5 = FormParts.Field(row, "TextBox5", "حساب (F1)", New TextBox, 110)
        TextBox6 = FormParts.Field(row, "TextBox6", "", New TextBox With {.ReadOnly = True}, 180)
        TextBox1 = FormParts.Field(row, "TextBox1", "از سند", New TextBox, 60)
        TextBox2 = FormParts.Field(row, "TextBox2", "تا سند", New TextBox, 60)
        TextBox3 = FormParts.Field(row, "TextBox3", "از تاریخ", New TextBox, 90)
        TextBox4 = FormParts.Field(row, "TextBox4", "تا تاریخ", New TextBox, 90)
        ComboBox2 = FormParts.Field(row, "ComboBox2", "دفتر", New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList}, 100)
        ComboBox2.Items.AddRange({"دفتر حساب"})
        ToolStripButton3 = FormParts.Btn(row, "ToolStripButton3", "نمایش")
        ToolStripButton2 = FormParts.Btn(row, "ToolStripButton2", "بازگشت")
        ClientSize = New Size(900, 120)
        Name = "Form_Daftare_Etebarat"
        Text = "دفتر اعتبارات"
    End Sub

    Private Sub Form_Daftare_Etebarat_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        noe = 0
        code_g = 0 : code_k = 0 : code_m = 0 : code_t = 0 : code_t2 = 0
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        TextBox5.Clear() : TextBox6.Clear()
        TextBox1.Text = If(ParamValue("select min(code_s) from sanad1 where salmali=@salmali and " & UnitWhere), "").ToString
        TextBox2.Text = If(ParamValue("select max(code_s) from sanad1 where salmali=@salmali and " & UnitWhere), "").ToString
        TextBox3.Clear() : TextBox4.Clear()
    End Sub

    ''' <summary>A new kind asks for its account again.</summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox1.SelectedIndexChanged
        code_g = 0 : code_k = 0 : code_m = 0 : code_t = 0 : code_t2 = 0
        TextBox5.Clear() : TextBox6.Clear()
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode <> Keys.F1 Then Exit Sub
        noe = 1
        Form_entakhab_hasab_asli.ShowDialog()
        noe = 0
    End Sub

    Private Sub Message(ByVal text As String)
        Pmsgbox.ShowMessage(1, text, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton3.Click
        If Val(ParamValue("select count(*) from budje_date where sabt_mosavab=1 and salmali=@salmali and " & UnitWhere) & "") = 0 Then Message("بودجه مصوب ثبت نشده است") : Exit Sub
        If Trim(TextBox6.Text) = "" And ComboBox1.SelectedIndex <> 4 Then Message("لطفا کد حساب را انتخاب نمایید") : Exit Sub
        s1 = If(Trim(TextBox1.Text) <> "" And Trim(TextBox2.Text) <> "", " and ((code_s between " & Val(TextBox1.Text) & " and " & Val(TextBox2.Text) & ") )", "")
        s2 = If(IsDate(SFrm_salmali.ShamsiToMiladi(TextBox3.Text)) And IsDate(SFrm_salmali.ShamsiToMiladi(TextBox4.Text)),
                " and(( date_s between '" & Replace(Trim(TextBox3.Text), "'", "''") & "' and '" & Replace(Trim(TextBox4.Text), "'", "''") & "') )", "")
        ' As the village's: unregistered vouchers in the range are offered for registration first.
        If Val(ParamValue("select count(*) from sanad1 where salmali=@salmali and isnull(sabt_m,0)<>1 and " & UnitWhere & s1 & s2) & "") > 0 AndAlso
           Pmsgbox.ShowMessage(1, "برخی اسناد ثبت نشده است ، آیا می خواهید ثبت شوند؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
            Form_sabt_asnad_koli.ShowDialog()
            Exit Sub
        End If
        Form_Show_Daftare_Etebarat.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub
End Class
