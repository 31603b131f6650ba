Option Compare Text
''' <summary>
''' Form_Budget_Mosavab1: registers a stage of the year's budget (ثبت بودجه), the one noe_form names
''' (Budget_Pishnahadi, Budget_Mosavab, Budget_Motamem_P, Budget_Motamem), on the unit's budje_date
''' row: its flag (sabt_*, which the main window reads before approval, amendments and settlement
''' open), the lock the stage's forms read (flag_sabt*) and its date t5. Registering the approved
''' budget also issues its voucher (Form_sabt_sanada, dated t5); t4 is that voucher, which the
''' voucher button opens (Form_sanad_ha1a reads t4).
''' </summary>
Public Class Form_Budget_Mosavab1
    Inherits System.Windows.Forms.Form

    Friend WithEvents t5 As TextBox
    Friend WithEvents t4 As TextBox
    Friend WithEvents ButtonSabt As Button
    Friend WithEvents ButtonBargasht As Button
    Friend WithEvents ButtonSanad As Button
    Friend WithEvents ButtonClose As Button
    Friend WithEvents Label1 As Label
    Public noe_form As String = ""

    Public Sub New()
        Dim row As FlowLayoutPanel = FormParts.TopRow(Me)
        t5 = FormParts.Field(row, "t5", "تاریخ ثبت", New TextBox, 90)
        t4 = FormParts.Field(row, "t4", "شماره سند", New TextBox With {.ReadOnly = True}, 70)
        ButtonSabt = FormParts.Btn(row, "ButtonSabt", "ثبت بودجه")
        ButtonBargasht = FormParts.Btn(row, "ButtonBargasht", "برگشت ثبت")
        ButtonSanad = FormParts.Btn(row, "ButtonSanad", "نمایش سند")
        ButtonClose = FormParts.Btn(row, "ButtonClose", "بازگشت")
        Label1 = New Label With {.Name = "Label1", .Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Font = New Font("Tahoma", 11)}
        Controls.Add(Label1)
        Label1.BringToFront()
        Name = "Form_Budget_Mosavab1"
        ClientSize = New Size(640, 180)
    End Sub

    ''' <summary>The stage's registered flag, form lock, date column and title.</summary>
    Private Function Stage() As String()
        Select Case noe_form
            Case "Budget_Mosavab" : Return {"sabt_mosavab", "flag_sabt_mosavab", "date_mosavab", "بودجه مصوب"}
            Case "Budget_Motamem_P" : Return {"sabt_motamem_p", "flag_sabt_p_motamem", "date_motamem_p", "اصلاح و متمم پیشنهادی بودجه"}
            Case "Budget_Motamem" : Return {"sabt_motamem", "flag_sabt_motamem", "date_motamem", "اصلاح و متمم مصوب بودجه"}
            Case Else : Return {"sabt_pishnahadi", "flag_sabt", "date_pishnahadi", "بودجه پیشنهادی"}
        End Select
    End Function

    Private Function Row() As DataTable
        Return ParamTable("select * from budje_date where salmali=@salmali and " & UnitWhere)
    End Function

    ''' <summary>The stage's state: its date (today's when it has none) and whether it is registered.</summary>
    Private Sub db_show()
        Dim s() As String = Stage()
        Dim dt As DataTable = Row()
        Dim registered As Boolean = dt.Rows.Count > 0 AndAlso Val(dt.Rows(0)(s(0)).ToString) = 1
        t5.Text = If(dt.Rows.Count > 0 AndAlso Trim(dt.Rows(0)(s(2)).ToString) <> "", Trim(dt.Rows(0)(s(2)).ToString), date_roze)
        Text = "ثبت " & s(3)
        Label1.Text = s(3) & If(registered, " ثبت شده است", " ثبت نشده است")
        t5.Enabled = Not registered
        ButtonSabt.Enabled = Not registered
        ButtonBargasht.Enabled = registered
        ButtonSanad.Visible = noe_form = "Budget_Mosavab"
        t4.Text = ""
        If noe_form = "Budget_Mosavab" Then
            Dim v As Object = ParamValue("select max(code_s) from sanad2 where noe_atf=N'ثبت بودجه مصوب' and salmali=@salmali and " & UnitWhere)
            If v IsNot Nothing Then t4.Text = v.ToString
        End If
    End Sub

    Private Sub Form_Budget_Mosavab1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        db_show()
    End Sub

    ''' <summary>Sets the stage's flag and lock to v (1 registered, 0 open again) and its date.</summary>
    Private Sub SetFlag(ByVal v As Integer)
        Dim s() As String = Stage()
        If Row().Rows.Count = 0 Then
            ParamExec("insert into budje_date(salmali,code_a,code_sh,code_b,code_da,code_dy) values(@salmali,@code_a,@code_sh,@code_b,@code_da,@code_dy)")
        End If
        ParamExec("update budje_date set " & s(0) & "=@v, " & s(1) & "=@v, " & s(2) & "=@d where salmali=@salmali and " & UnitWhere, "@v", v, "@d", Trim(t5.Text))
    End Sub

    Private Sub ButtonSabt_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSabt.Click
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(t5.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا " & Stage()(3) & " ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        ' The approved budget goes into the books first: its voucher is issued on t5's date.
        If noe_form = "Budget_Mosavab" Then
            Form_sabt_sanada.ShowDialog()
            Form_sabt_sanada.Dispose()
        End If
        SetFlag(1)
        db_show()
        Pmsgbox.ShowMessage(1, Stage()(3) & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub

    Private Sub ButtonBargasht_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonBargasht.Click
        If Pmsgbox.ShowMessage(1, "آیا ثبت " & Stage()(3) & " برگشت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> DialogResult.Yes Then Exit Sub
        SetFlag(0)
        db_show()
    End Sub

    Private Sub ButtonSanad_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonSanad.Click
        If Val(t4.Text) > 0 Then Form_sanad_ha1a.ShowDialog()
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonClose.Click
        Close()
    End Sub
End Class
