Imports System.Data.SqlClient

' The purchase invoice's unregister (bargasht_sabt), delete (del), print, previous/next (max/min),
' stock display (check_tadad), function keys and button hints on factor_kharid1/factor_kharid2,
' after its twin the sales invoice (Form_factor_forosh_a). TextBox9 holds the invoice's voucher
' (sh_sanad); TextBox22 the number this form holds open.
Partial Public Class Form_factor_kharid_a

    Private Function held() As Boolean
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره فاکتور را وارد نماید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        End If
        Return True
    End Function

    Private Function cmd_f(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, Form_voroda.con)
        cmd.Parameters.AddWithValue("@code_f", Val(TextBox1.Text))
        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        Return cmd
    End Function

    ''' <summary>True when a purchase return was written against this invoice.</summary>
    Private Function returned() As Boolean
        If Val(cmd_f("SELECT count(*) FROM factor_b_kharid2 where code_f=@code_f and salmali=@salmali").ExecuteScalar() & "") > 0 Then
            Pmsgbox.ShowMessage(1, " از اقلام این فاکتور برگشت داده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return True
        End If
        Return False
    End Function

    ''' <summary>Takes the invoice's lines out of its voucher while that voucher is unposted and not open elsewhere.</summary>
    Private Sub bargasht_sabt()
        If Not held() Then Exit Sub
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, " فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If returned() Then Exit Sub
        Dim q As SqlCommand = cmd_f("SELECT sabt,falag FROM sanad1 where code_s=@code_s and salmali=@salmali")
        q.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
        Dim dt As New DataTable
        Dim da As New SqlDataAdapter(q)
        da.Fill(dt)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)("falag").ToString = "1" Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & " توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If dt.Rows(0)("sabt").ToString = "True" Or dt.Rows(0)("sabt").ToString = "1" Then
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox9.Text & "ثبت شده است لطفا سند فوق را برگشت دهید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        Dim del_lines As SqlCommand = cmd_f(" delete from sanad2 where code_s=@code_s and sh_atf=@code_f and noe_atf=@noe_atf and salmali=@salmali")
        del_lines.Parameters.AddWithValue("@code_s", Val(TextBox9.Text))
        del_lines.Parameters.AddWithValue("@noe_atf", "خرید")
        del_lines.ExecuteNonQuery()
        cmd_f(" update factor_kharid1 set sh_sanad='' where code_f=@code_f and salmali=@salmali").ExecuteNonQuery()
        TextBox9.Text = ""
    End Sub

    ''' <summary>Deletes an unregistered invoice with no return against it; payments lose the link.</summary>
    Private Sub del()
        If Not held() Then Exit Sub
        If Trim(TextBox9.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If returned() Then Exit Sub
        If Val(cmd_f("SELECT count(*) FROM factor_kharid1 where code_f=@code_f and salmali=@salmali").ExecuteScalar() & "") = 0 Then
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید فاکتور خرید شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) <> Windows.Forms.DialogResult.Yes Then Exit Sub
        cmd_f(" delete from factor_kharid1 where code_f=@code_f and salmali=@salmali").ExecuteNonQuery()
        cmd_f(" delete from factor_kharid2 where code_f=@code_f and salmali=@salmali").ExecuteNonQuery()
        cmd_f(" update pardakht1 set code_f_kh=0 where code_f_kh=@code_f and salmali=@salmali").ExecuteNonQuery()
        TextBox1.Text = ""
        ne1()
    End Sub

    ''' <summary>Prints the registered invoice (report\factor_kharid.rpt over factor_kharid2).</summary>
    Private Sub print()
        If Not held() Then Exit Sub
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "فاکتور شماره " & TextBox1.Text & " ثبت نشده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt As New DataTable("factor_kharid2")
        Dim da As New SqlDataAdapter(cmd_f("SELECT * FROM factor_kharid2 where code_f=@code_f and salmali=@salmali order by r"))
        da.Fill(dt)
        Dim report As New CrystalDecisions.CrystalReports.Engine.ReportDocument
        report.Load(Form_voroda.directory & "\report\factor_kharid.rpt")
        rep_set.seting(report, "", "", "", "")
        report.SetDataSource(dt)
        report.RecordSelectionFormula = "{factor_kharid2.salmali}=" & Val(codesalmali) & " and {factor_kharid2.code_f}=" & Val(TextBox1.Text)
        Form_gozaresh.CrystalReportViewer1.ReportSource = report
        Form_gozaresh.ShowDialog()
    End Sub

    ''' <summary>Moves to the previous invoice (the one before max_code() when no number is shown).</summary>
    Private Sub max()
        Dim cmd As SqlCommand = cmd_f("SELECT max(code_f) FROM factor_kharid1 where code_f<@from and salmali=@salmali")
        cmd.Parameters.AddWithValue("@from", If(Trim(TextBox1.Text) = "", max_code(), CInt(Val(TextBox1.Text))))
        Dim v As Object = cmd.ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = v.ToString
    End Sub

    ''' <summary>Moves to the next invoice.</summary>
    Private Sub min()
        Dim v As Object = cmd_f("SELECT min(code_f) FROM factor_kharid1 where code_f>@code_f and salmali=@salmali").ExecuteScalar()
        If v IsNot Nothing AndAlso Not IsDBNull(v) Then TextBox1.Text = v.ToString
    End Sub

    ''' <summary>Shows in TextBox21 the stock of the current line's item in its warehouse (stock card).</summary>
    Private Function check_tadad() As Boolean
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.TextBox6.Text = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            Form_kardaks_kalaa1.c_g_k = Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)
            Form_kardaks_kalaa1.c_m_k = Val(DataGridView1.CurrentRow.Cells(10).Value.ToString)
            Form_kardaks_kalaa1.TextBox13.Text = ""
            Form_kardaks_kalaa1.TextBox4.Text = ""
            Form_kardaks_kalaa1.kardaks()
            TextBox21.Text = Form_kardaks_kalaa1.t_m
            Form_kardaks_kalaa1.new1()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>The function keys on the toolbar and buttons, as in the grid: F4 register, F5 delete, F2 new, F8 unregister, F6 print.</summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, Button7.KeyUp, ButtonX1.KeyUp, ButtonX3.KeyUp
        If e.KeyCode = Keys.F4 Then sabt_a()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne1()
        If e.KeyCode = Keys.F8 Then bargasht_sabt()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    ''' <summary>The hints of the voucher (ButtonX1, TextBox14) and account (ButtonX3, TextBox13) buttons while the mouse is over them.</summary>
    Private Sub ButtonX1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX1.MouseEnter, ButtonX3.MouseEnter
        If sender Is ButtonX1 Then TextBox14.Visible = True Else TextBox13.Visible = True
    End Sub

    Private Sub ButtonX1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX1.MouseLeave, ButtonX3.MouseLeave
        If sender Is ButtonX1 Then TextBox14.Visible = False Else TextBox13.Visible = False
    End Sub
End Class
