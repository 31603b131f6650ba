Imports System.Data.SqlClient

''' <summary>Events of the advance-payment screen that had no handler (shared/unhandled-events.md), as its sibling M_Frm_As_Pardakht_Hogog1.</summary>
Partial Public Class M_Frm_As_Pardakht_alalhasab

    Private Sub M_Frm_As_Pardakht_alalhasab_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Without accounting (NoeMali 0) there is no voucher to show.
        LabelX12.Visible = (set_narmafzar.NoeMali <> 0)
        t3.Visible = (set_narmafzar.NoeMali <> 0)
        ButtonX5.Visible = (set_narmafzar.NoeMali <> 0)
        Dim samat As DataTable = objDbfunctions.FunQry(" select * from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If samat.Rows.Count > 0 AndAlso Not IsDBNull(samat.Rows(0)(11)) Then ToolStripButton1.Enabled = CBool(samat.Rows(0)(11))
        reset()
    End Sub

    ''' <summary>A list with an amount but no voucher, or one still open (t1 locked), is not left unsaved.</summary>
    Private Sub M_Frm_As_Pardakht_alalhasab_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Val(t3.Text) = 0 And Val(Replace(t8.Text, ",", "")) > 0 And Not sabtsanad Or t1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    Private Sub M_Frm_As_Pardakht_alalhasab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F5 Then delete()
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F2 Then reset()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        reset()
    End Sub

    ''' <summary>A new, empty list: this year and month, today's date (F2 / "جدید").</summary>
    Private Sub reset()
        ' While a list with an amount is open, New is disabled (t8_TextChanged).
        If Not ToolStripButton15.Enabled Then Exit Sub
        sabtsanad = False
        t8.Clear()
        t3.Text = " "
        t1.Text = " "
        t1.Clear()
        t4.Clear()
        t7.Clear()
        t9.Clear()
        t6.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        t2.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
        If c2.SelectedIndex < 0 Then c2.SelectedIndex = 0
        t2.Focus()
        set_sabt()
    End Sub

    ''' <summary>"جدید" beside the payment place: the bank definitions for a cheque, else the chart of accounts.</summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If c2.SelectedIndex = 1 Then
            Form_tarif_hasab.ShowDialog()
            Form_tarif_hasab.Dispose()
        Else
            B_Frm_sazeman.ShowDialog()
            B_Frm_sazeman.Dispose()
        End If
    End Sub

    ''' <summary>"انتخاب پرسنل": the staff of the employment type, year and month get their advances (the window totals them into t8).</summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If Val(t4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t4.Focus()
            Exit Sub
        End If
        If Val(t6.Text) < 1300 Or c1.SelectedIndex < 0 Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t6.Focus()
            Exit Sub
        End If
        M_Frm_As_Pardakht_alalhasab_Per.ShowDialog()
        M_Frm_As_Pardakht_alalhasab_Per.Dispose()
    End Sub

    ''' <summary>Cheque (0) opens the cheque fields while there is no voucher; cash clears and locks them. The payment place is chosen anew.</summary>
    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        If Not c2.Focused Then
            ' Set by code (t3_TextChanged shows a saved voucher): keep the shown account.
        Else
            t9.Clear()
        End If
        If c2.SelectedIndex = 0 And Val(t3.Text) <= 0 Then
            Dim tabl As DataTable = objDbfunctions.FunQry("select kotrol_sh_chek from samat where code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If tabl.Rows.Count > 0 AndAlso Not IsDBNull(tabl.Rows(0).Item(0)) Then control_shomare_chek = CBool(tabl.Rows(0).Item(0))
            t11.Enabled = True
            t12.Enabled = True
            t15.Enabled = True
        ElseIf c2.SelectedIndex = 0 Then
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
        Else
            t11.Clear()
            t12.Clear()
            t13.Clear()
            t14.Clear()
            t15.Clear()
            t11.Enabled = False
            t12.Enabled = False
            t15.Enabled = False
        End If
    End Sub

    ''' <summary>A list code typed or reached by the navigator shows that list: type, year, month, total and voucher.</summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Val(t1.Text) < 1 Then Exit Sub
        Dim com As New SqlCommand("select code_estakdam, sal, mah, max(sh_sanad), sum(mabalg_joze) from p_As_Pardakht_alalhasab where code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy group by code_estakdam, sal, mah")
        com.Connection = ClsFunction.setcon
        com.Parameters.AddWithValue("@code", Val(t1.Text))
        com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Dim dt1 As New DataTable
        Using adapter As New SqlDataAdapter(com)
            adapter.Fill(dt1)
        End Using
        If dt1.Rows.Count < 1 Then Exit Sub
        Dim r As DataRow = dt1.Rows(0)
        t4.Text = Trim(r(0).ToString)
        t6.Text = Trim(r(1).ToString)
        c1.SelectedIndex = Val(r(2).ToString) - 1
        t8.Text = CStr(Val(r(4).ToString))
        ' t3_TextChanged shows the voucher's date, account and cheque, or opens the list for changes.
        sabtsanad = (Val(r(3).ToString) = -1)
        t3.Text = " "
        t3.Text = Trim(r(3).ToString)
    End Sub

    ''' <summary>Enter/Down to the next field, Up to the previous; F1 opens the picker of an employment type or account box.</summary>
    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t4.KeyDown, t6.KeyDown, t7.KeyDown, t9.KeyDown, t11.KeyDown, t12.KeyDown, t15.KeyDown
        If e.KeyCode = Keys.F1 And sender Is t4 And t4.Enabled Then
            F1_Frm_estekhdam1.frm_name = "Form_As_Pardakht_alalhasab"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If e.KeyCode = Keys.F1 And sender Is t9 And t9.Enabled Then
            Form_entakhab_hasab_asli.active_form = If(c2.SelectedIndex = 0, "Form_As_Pardakht_alalhasab2", "Form_As_Pardakht_alalhasab1")
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If
        If sender Is t9 Then t9.Tag = 1
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then MoveField(CType(sender, Control), True)
        If e.KeyCode = Keys.Up Then MoveField(CType(sender, Control), False)
    End Sub

    Private Sub Lists_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown, c2.KeyDown
        If e.KeyCode = Keys.Enter Then MoveField(CType(sender, Control), True)
    End Sub

    Private Sub MoveField(ByVal current As Control, ByVal forward As Boolean)
        Dim order() As Control = {t1, t2, t4, t6, c1, t7, c2, t9, t11, t12, t15}
        Dim i As Integer = Array.IndexOf(order, current)
        Do
            i += If(forward, 1, -1)
            If i < 0 Then Exit Sub
            If i >= order.Length Then
                ButtonX6.Focus()
                Exit Sub
            End If
        Loop Until order(i).Enabled And order(i).Visible
        order(i).Focus()
    End Sub
End Class
