Imports System.Data.SqlClient

''' <summary>
''' Events of the salary-payment screen that had no handler (shared/unhandled-events.md): the record
''' navigator, the shown payment (t1), the voucher button, the payment place (t9) and the totals, and
''' field navigation; as M_Frm_As_Pardakht_alalhasab handles the same controls.
''' </summary>
Partial Public Class M_Frm_As_Pardakht_Hogog1

    Private Function ScopedCommand(ByVal sql As String) As SqlCommand
        Dim cmd As New SqlCommand(sql, ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Return cmd
    End Function

    Private Function ScopedTable(ByVal cmd As SqlCommand) As DataTable
        Dim t As New DataTable
        Using adapter As New SqlDataAdapter(cmd)
            adapter.Fill(t)
        End Using
        Return t
    End Function

    Private Const HeaderScope As String = " salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "

    ''' <summary>The total starts at 0: set_sabt, ButtonX6 and FormClosing read it as a number.</summary>
    Private Sub TotalStartsAtZero(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Trim(t8.Text) = "" Then t8.Text = "0"
    End Sub

    ''' <summary>Moves to the payment whose code the aggregate gives (none: the current one stays).</summary>
    Private Sub MoveTo(ByVal aggregate As String, ByVal condition As String)
        Dim cmd As SqlCommand = ScopedCommand("select " & aggregate & "(code) from p_As_Pardakht_HogogMazya_sarbarg where " & HeaderScope & condition)
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        Dim code As Integer = CInt(Val(cmd.ExecuteScalar() & ""))
        If code > 0 Then
            t1.Text = code.ToString
        End If
    End Sub

    ''' <summary>"آخرین": the highest code.</summary>
    Private Sub BindingNavigatorMoveFirstItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveFirstItem.Click
        MoveTo("max", "")
    End Sub

    ''' <summary>"اولین": the lowest code.</summary>
    Private Sub BindingNavigatorMoveLastItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveLastItem.Click
        MoveTo("min", "")
    End Sub

    ''' <summary>"قبلی": the nearest lower code (from none, the lowest).</summary>
    Private Sub BindingNavigatorMoveNextItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMoveNextItem.Click
        If Val(t1.Text) = 0 Then MoveTo("min", "") Else MoveTo("max", " and code<@code")
    End Sub

    ''' <summary>"بعدی": the nearest higher code (from none, the highest).</summary>
    Private Sub BindingNavigatorMovePreviousItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BindingNavigatorMovePreviousItem.Click
        If Val(t1.Text) = 0 Then MoveTo("max", "") Else MoveTo("min", " and code>@code")
    End Sub

    ''' <summary>"نمایش سند حسابداری": the payment's voucher in the accounting part.</summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        If set_narmafzar.NoeMali = 0 Or Val(t3.Text) <= 0 Then Exit Sub
        set_data.set_data_mali_shardari()
        Try
            calriro.Form_show.shomare_sanad = CInt(Val(t3.Text))
        Catch ex As Exception
        End Try
        calriro.Form_show.form_sanad_show()
    End Sub

    ''' <summary>A payment code (typed or reached by the navigator) shows its period, kind and total; t3_TextChanged shows its voucher.</summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Val(t1.Text) < 1 Then Exit Sub
        Dim cmd As SqlCommand = ScopedCommand("select sal, mah, noe_mande, sh_sanad from p_As_Pardakht_HogogMazya_sarbarg where code=@code and " & HeaderScope)
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        Dim head As DataTable = ScopedTable(cmd)
        If head.Rows.Count < 1 Then Exit Sub
        t6.Text = Trim(head.Rows(0).Item("sal").ToString)
        c1.SelectedIndex = CInt(Val(head.Rows(0).Item("mah").ToString)) - 1
        c3.SelectedIndex = CInt(Val(head.Rows(0).Item("noe_mande").ToString))
        Dim sum As SqlCommand = ScopedCommand("select sum(mabalg_joze) + sum(azafekari) + sum(mamoriat) + sum(jime) + sum(eidi) + sum(sepordeBarhogog) + sum(Bime) + sum(Maliyat) + sum(PayanKar) + sum(refahi) from p_As_Pardakht_HogogMazya where code=@code and " & HeaderScope)
        sum.Parameters.AddWithValue("@code", Val(t1.Text))
        t8.Text = CStr(Val(sum.ExecuteScalar() & ""))
        edit_mod = False
        t3.Text = " "
        t3.Text = Trim(head.Rows(0).Item("sh_sanad").ToString)
        set_sabt()
    End Sub

    ''' <summary>The total with thousands separators; an amount locks the period and kind, as ButtonX6 does.</summary>
    Private Sub t8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        Dim formatted As String = Format(Val(Replace(t8.Text, ",", "")), "#,##0")
        If t8.Text <> formatted Then
            t8.Text = formatted
            Exit Sub
        End If
        If Val(Replace(t8.Text, ",", "")) > 0 Then
            c3.Enabled = False
            c1.Enabled = False
            t6.Enabled = False
        End If
    End Sub

    ''' <summary>A lone zero means no cheque number.</summary>
    Private Sub t11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t11.TextChanged
        If Trim(t11.Text) = "0" Then t11.Clear()
    End Sub

    ''' <summary>The payment-place account code gives its name and codes; for a cheque (c2 = 0) also the bank account and the next free cheque.</summary>
    Private Sub t9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        Dim shart As String = ""
        If c2.SelectedIndex = 0 Then shart = " and code_g='1' " & shart_bank & " "
        Dim cmd As SqlCommand = ScopedCommand("select code_h, code_g, code_k, code_m, code_t, name_h, code_t2 from hasab_kol where " & ShartCodeHesab & " salmali=@salmali " & shart & " and code_h=@code_h and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")
        cmd.Parameters.AddWithValue("@code_h", Trim(t9.Text))
        Dim acc As DataTable = ScopedTable(cmd)
        If acc.Rows.Count < 1 Then
            t9.Tag = 0
            code_g = 0 : code_k = 0 : code_m = 0 : code_t = 0 : code_t2 = 0
            t10.Clear()
            Exit Sub
        End If
        t10.Text = Trim(acc.Rows(0)("name_h").ToString)
        code_g = CInt(Val(acc.Rows(0)("code_g").ToString))
        code_k = CInt(Val(acc.Rows(0)("code_k").ToString))
        code_m = CInt(Val(acc.Rows(0)("code_m").ToString))
        code_t = CInt(Val(acc.Rows(0)("code_t").ToString))
        code_t2 = CInt(Val(acc.Rows(0)("code_t2").ToString))
        If c2.SelectedIndex = 0 Then
            Dim bank As SqlCommand = ScopedCommand("select shomare_hesab, name_shobe from p_bank_show where " & HeaderScope & " and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2")
            bank.Parameters.AddWithValue("@g", code_g)
            bank.Parameters.AddWithValue("@k", code_k)
            bank.Parameters.AddWithValue("@m", code_m)
            bank.Parameters.AddWithValue("@t", code_t)
            bank.Parameters.AddWithValue("@t2", code_t2)
            Dim b As DataTable = ScopedTable(bank)
            If b.Rows.Count > 0 Then
                t13.Text = Trim(b.Rows(0)(0).ToString)
                t14.Text = Trim(b.Rows(0)(1).ToString)
            Else
                t13.Clear()
                t14.Clear()
            End If
            If control_shomare_chek And Val(t3.Text) <= 0 Then
                t11.Text = max_sh_chek()
                t12.Text = MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)
            End If
        End If
    End Sub

    ''' <summary>Enter/Down to the next field, Up to the previous; F1 on the payment place opens the account picker.</summary>
    Private Sub Fields_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, t6.KeyDown, t7.KeyDown, t9.KeyDown, t11.KeyDown, t12.KeyDown, t15.KeyDown, tt1.KeyDown, tt2.KeyDown, tt3.KeyDown, tt4.KeyDown
        If sender Is t9 Then
            If e.KeyCode = Keys.F1 And t9.Enabled Then
                Form_entakhab_hasab_asli.active_form = If(c2.SelectedIndex = 0, "Form_As_Pardakht_Hogog2m", "Form_As_Pardakht_Hogog1m")
                Form_entakhab_hasab_asli.ShowDialog()
                Form_entakhab_hasab_asli.Dispose()
            ElseIf IsNumeric(Chr(e.KeyCode)) Then
                t9.Tag = 1
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then MoveField(CType(sender, Control), True)
        If e.KeyCode = Keys.Up Then MoveField(CType(sender, Control), False)
    End Sub

    ''' <summary>The lists keep Up/Down for their items; Enter moves on.</summary>
    Private Sub Lists_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown, c2.KeyDown, c3.KeyDown
        If e.KeyCode = Keys.Enter Then MoveField(CType(sender, Control), True)
    End Sub

    Private Sub MoveField(ByVal current As Control, ByVal forward As Boolean)
        Dim order() As Control = {t1, t2, t6, c1, t7, c3, c2, t9, t11, t12, t15, tt1, tt2, tt3, tt4}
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
