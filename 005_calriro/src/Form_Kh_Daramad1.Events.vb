Option Compare Text
Imports System.Data.SqlClient
' Form, slip-number and keyboard handlers of Form_Kh_Daramad1 (income slips, daramad1/daramad2),
' after its twin Form_Kh_Daryaft2, calling the form's own db_show, set_sabt, delelet, print1/2
' and test_shabake.
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' New (F2, Shown): an empty slip, dated today, cursor in the date.
    ''' </summary>
    Private Sub reset()
        t1.Text = " "
        t1.Clear()
        t2.Focus()
    End Sub

    Private Sub Form_Kh_Daramad1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
    End Sub

    ''' <summary>
    ''' A slip with cheques, neither saved nor with a voucher (t4), is not left unsaved.
    ''' </summary>
    Private Sub Form_Kh_Daramad1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Trim(t4.Text) <> "" Or Trim(t1.Text) = "" Or Val(Replace(t16.Text, ",", "")) = 0 Or Not SaveToolStripButton.Enabled Then Exit Sub
        Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        e.Cancel = True
    End Sub

    ''' <summary>
    ''' Closing lets the slip go (t1_TextChanged releases it).
    ''' </summary>
    Private Sub Form_Kh_Daramad1_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        t1.Clear()
    End Sub

    ''' <summary>
    ''' Esc closes, F2 new slip, F4 save, F5 delete, F6 print (format 2), F7 print.
    ''' </summary>
    Private Sub Form_Kh_Daramad1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F2 AndAlso NewToolStripButton.Enabled Then reset()
        If e.KeyCode = Keys.F5 Then delelet()
        If e.KeyCode = Keys.F6 AndAlso ToolStripButton4.Enabled Then
            noe_print = "m"
            print2()
        End If
        If e.KeyCode = Keys.F7 AndAlso PrintToolStripButton.Enabled Then
            noe_print = "n"
            print1()
        End If
    End Sub

    ''' <summary>
    ''' A new slip number: the slip held so far (TextBox22) is let go (falag 0, FrmFlag row), the
    ''' new one is marked open unless another user holds it, and its voucher (t4), accounts and
    ''' lines are shown; an unknown number starts an empty slip dated today.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Try
            If Trim(t1.Text) <> Trim(TextBox22.Text) AndAlso Trim(TextBox22.Text) <> "" Then
                Dim up As New SqlCommand("update daramad1 set falag='0' where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                AddFormParameters(up, CStr(Val(TextBox22.Text)))
                up.ExecuteNonQuery()
                ClsFunction.FlagQuery("delete from FrmFlag where" & FlagKeys, Name.Trim, TextBox22.Text)
                TextBox22.Clear()
            End If
            Dim found As Boolean = False
            If Val(t1.Text) > 0 AndAlso test_shabake() Then
                ClsFunction.FlagQuery("if not exists (select 1 from FrmFlag where" & FlagKeys & ") insert into FrmFlag(CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy) values(@karbar, @frm, @code, @salmali, @code_a, @code_sh, @code_b, @code_da, @code_dy)", Name.Trim, t1.Text)
                Dim sel As New SqlCommand("SELECT * FROM daramad1 where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                AddFormParameters(sel, CStr(Val(t1.Text)))
                Dim dt As New DataTable
                Call New SqlDataAdapter(sel).Fill(dt)
                If dt.Rows.Count > 0 Then
                    Dim r As DataRow = dt.Rows(0)
                    t4.Text = Trim(r("Sanad").ToString)
                    If Trim(r("date").ToString) <> "" Then t2.Text = Trim(r("date").ToString)
                    t15.Text = Trim(r("sharh").ToString)
                    code_g_daryaftkonande = Val(r("code_g_daryaftkonande").ToString)
                    code_k_daryaftkonande = Val(r("code_k_daryaftkonande").ToString)
                    code_m_daryaftkonande = Val(r("code_m_daryaftkonande").ToString)
                    code_t_daryaftkonande = Val(r("code_t_daryaftkonande").ToString)
                    code_t2_daryaftkonande = Val(r("code_t2_daryaftkonande").ToString)
                    code_gv_daryaftkonande = Val(r("code_gv_daryaftkonande").ToString)
                    code_zv_daryaftkonande = Val(r("code_zv_daryaftkonande").ToString)
                    code_g_daramad = Val(r("code_g_daramad").ToString)
                    code_k_daramad = Val(r("code_k_daramad").ToString)
                    code_m_daramad = Val(r("code_m_daramad").ToString)
                    code_t_daramad = Val(r("code_t_daramad").ToString)
                    code_t2_daramad = Val(r("code_t2_daramad").ToString)
                    code_gv_daramad = Val(r("code_gv_daramad").ToString)
                    code_zv_daramad = Val(r("code_zv_daramad").ToString)
                    Dim up As New SqlCommand("update daramad1 set falag='1' where code_d=@code_d and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                    AddFormParameters(up, CStr(Val(t1.Text)))
                    up.ExecuteNonQuery()
                    TextBox22.Text = t1.Text
                    found = True
                End If
            End If
            If Not found Then
                t2.Text = set_data.date_roze
                t4.Clear()
                t16.Clear()
                t17.Clear()
                code_g_daryaftkonande = 0 : code_k_daryaftkonande = 0 : code_m_daryaftkonande = 0 : code_t_daryaftkonande = 0
                code_t2_daryaftkonande = 0 : code_gv_daryaftkonande = 0 : code_zv_daryaftkonande = 0
                code_g_daramad = 0 : code_k_daramad = 0 : code_m_daramad = 0 : code_t_daramad = 0
                code_t2_daramad = 0 : code_gv_daramad = 0 : code_zv_daramad = 0
                ListBox1.Text = "" : ListBox2.Text = "" : ListBox3.Text = "" : ListBox4.Text = ""
            End If
            db_show()
            If Trim(t1.Text) = "0" Then t1.Clear()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The slip number takes digits only.
    ''' </summary>
    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        If Not (Char.IsDigit(e.KeyChar) Or e.KeyChar = vbBack) Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Opens the voucher of the slip (t4) when it has one.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If Val(t4.Text) > 0 Then
            If Form_sanad_ha1a.Visible = False Then Form_sanad_ha1a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Enter and Down follow the slip fields by their tab order (t1, t2, t15, t3, t21, t24, t22,
    ''' t23, then t5, t7, t9, t11, t14, t13, ch1 and the grid); Up goes back.
    ''' </summary>
    Private Sub MoveOn(ByVal e As System.Windows.Forms.KeyEventArgs, ByVal previous As Control, ByVal [next] As Control)
        If e.KeyCode = Keys.Up AndAlso previous IsNot Nothing Then previous.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim c As Control = [next]
            Dim chain() As Control = {t1, t2, t15, t3, t21, t24, t22, t23, t5, t7, t9, t11, t14, t13, ch1, DataGridView1}
            Dim i As Integer = Array.IndexOf(chain, c)
            While i >= 0 AndAlso i < chain.Length - 1 AndAlso Not (chain(i).Enabled AndAlso chain(i).Visible)
                i += 1
                c = chain(i)
            End While
            c.Focus()
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        MoveOn(e, Nothing, t2)
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        MoveOn(e, t1, t15)
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        MoveOn(e, t15, t21)
    End Sub

    Private Sub t21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t21.KeyDown
        MoveOn(e, t3, t24)
    End Sub

    Private Sub t24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t24.KeyDown
        MoveOn(e, t21, t22)
    End Sub

    Private Sub t22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t22.KeyDown
        MoveOn(e, t24, t23)
    End Sub

    Private Sub t23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t23.KeyDown
        MoveOn(e, t22, t5)
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        MoveOn(e, t23, t7)
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        MoveOn(e, t5, t9)
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        MoveOn(e, t7, t11)
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t11.KeyDown
        MoveOn(e, t9, t14)
    End Sub

    Private Sub t14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t14.KeyDown
        MoveOn(e, t11, t13)
    End Sub

    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        MoveOn(e, t14, ch1)
    End Sub

    Private Sub ch1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ch1.KeyDown
        MoveOn(e, t13, DataGridView1)
    End Sub

    ''' <summary>
    ''' Date, amount and code boxes as on the twin payment form Form_Kh_Pardakht1: the date is shown
    ''' as year/month/day, the cash amount t13 grouped in thousands and added to the cheques (t16)
    ''' in the total t17; account codes take digits only, amounts digits, point and comma.
    ''' </summary>
    Private Sub t2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
        t2.SelectionStart = Len(t2.Text)
    End Sub

    Private Sub t13_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t13.TextChanged
        t13.Text = Format(Val(Replace(t13.Text, ",", "")), "###,###,###,###,###,###")
        t13.SelectionStart = Len(t13.Text)
        t17.Text = Val(Replace(t13.Text, ",", "")) + Val(Replace(t16.Text, ",", ""))
    End Sub

    Private Sub t5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t5.KeyPress, t7.KeyPress, t9.KeyPress, t11.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then e.KeyChar = ""
    End Sub

    Private Sub t13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t13.KeyPress, t22.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = ControlChars.Back And Not e.KeyChar = "," Then e.KeyChar = ""
    End Sub

End Class
