Imports System.Data.SqlClient

''' <summary>
''' Events of the salary-payment screen that had no handler (shared/unhandled-events.md): the record
''' navigator, the shown payment (t1), the voucher button, the payment place (t9) and the totals, and
''' field navigation; as M_Frm_As_Pardakht_alalhasab handles the same controls.
''' </summary>
Partial Public Class M_Frm_As_Pardakht_Hogog1A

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

    ''' <summary>
    ''' The from-year box and from-month list the designer makes (TextboxX_chekadAll1, Combobox_chekad1)
    ''' are the ones the code names TextboxX_fensaroAll1 and Combobox_fensaro1 (set_sabt, ButtonX6, the save).
    ''' </summary>
    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        TextboxX_fensaroAll1 = TextboxX_chekadAll1
        Combobox_fensaro1 = Combobox_chekad1
        MyBase.OnLoad(e)
    End Sub

    ''' <summary>Moves to the payment whose code the aggregate gives (none: the current one stays).</summary>
    Private Sub MoveTo(ByVal aggregate As String, ByVal condition As String)
        Dim cmd As SqlCommand = ScopedCommand("select " & aggregate & "(code) from p_As_Pardakht_Hogog_sarbarg where " & HeaderScope & condition)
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
        Dim cmd As SqlCommand = ScopedCommand("select sal, mah, noe_mande, sh_sanad from p_As_Pardakht_Hogog_sarbarg where code=@code and " & HeaderScope)
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        Dim head As DataTable = ScopedTable(cmd)
        If head.Rows.Count < 1 Then Exit Sub
        t6.Text = Trim(head.Rows(0).Item("sal").ToString)
        c1.SelectedIndex = CInt(Val(head.Rows(0).Item("mah").ToString)) - 1
        c3.SelectedIndex = CInt(Val(head.Rows(0).Item("noe_mande").ToString))
        Dim sum As SqlCommand = ScopedCommand("select sum(mabalg_joze + azafekari + mamoriat + jime + eidi + refahi + PayanKar) from p_As_Pardakht_Hogog where code=@code and " & HeaderScope)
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
                Form_entakhab_hasab_asli.active_form = If(c2.SelectedIndex = 0, "Form_As_Pardakht_Hogog2", "Form_As_Pardakht_Hogog1")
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

Partial Public Class M_Frm_As_Pardakht_Hogog1A

    ''' <summary>"چاپ فیش پرداختی" and its format 1 (rep_fish_hogogPay), as in M_Frm_As_Pardakht_Hogog1.</summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click, فرمت1ToolStripMenuItem1.Click
        PrintSlips(New rep_fish_hogogPay)
    End Sub

    ''' <summary>The payment slips in format 2 (rep_fish_hogogPay2).</summary>
    Private Sub فرمت2ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت2ToolStripMenuItem1.Click
        PrintSlips(New rep_fish_hogogPay2)
    End Sub

    ''' <summary>
    ''' One line for each item paid to each person in this payment, with the person's account
    ''' number, as M_Frm_As_Pardakht_Hogog1 prints its slips (its items and labels).
    ''' </summary>
    Private Sub PrintSlips(ByVal rep As CrystalDecisions.CrystalReports.Engine.ReportDocument)
        Dim items(,) As String = {{"mabalg_joze", "سایر مزایا"}, {"azafekari", "اضافه کاری"}, {"mamoriat", "حق ماموریت"}, {"jime", "جمعه و تعطیلات"}, {"eidi", "عیدی و پاداش"}, {"sepordeBarhogog", "سپرده بر حقوق"}, {"refahi", "رفاهی"}}
        Dim parts As New List(Of String)
        For i As Integer = 0 To items.GetLength(0) - 1
            parts.Add("select code_p, '' as name_p, '' as codemeli, '' as shheshab, @l" & i & " as mazaya, " & items(i, 0) & " as mab, code_a, code_sh, code_b, code_da, code_dy, '' as shhesab from p_As_Pardakht_Hogog where " & items(i, 0) & ">0 and code=@code and " & HeaderScope)
        Next
        Dim cmd As SqlCommand = ScopedCommand(String.Join(" union ", parts.ToArray))
        cmd.Parameters.AddWithValue("@code", Val(t1.Text))
        For i As Integer = 0 To items.GetLength(0) - 1
            cmd.Parameters.AddWithValue("@l" & i, items(i, 1))
        Next
        Dim dt_p As DataTable = ScopedTable(cmd)
        ' The account in force at the start of the paid month.
        Dim start As String = Trim(t6.Text) & "/" & set_mah(c1.SelectedIndex + 1) & "/01"
        For Each r As DataRow In dt_p.Rows
            Dim acc As SqlCommand = ScopedCommand("select top 1 shomare_hesab from p_ep_Bank where NoeHesab=N'حساب شخص' and code_p=@code_p and tarikh_ejra<=@start and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy order by tarikh_ejra desc")
            acc.Parameters.AddWithValue("@code_p", Trim(r("code_p").ToString))
            acc.Parameters.AddWithValue("@start", start)
            r("shhesab") = Trim(acc.ExecuteScalar() & "")
        Next
        rep_set.seting(rep)
        rep.SetDataSource(dt_p)
        rep.SetParameterValue("sal", Trim(t6.Text))
        rep.SetParameterValue("mah", Trim(set_name_mah(c1.SelectedIndex + 1)))
        If set_narmafzar.NoeMali = 3 Then
            rep.SetParameterValue("shercat", "دهیاری " & Trim(G_Frm_M_gozaresh_Hogog01a.TDeh.Text))
        Else
            rep.SetParameterValue("shercat", Trim(name_shercat))
        End If
        rep.SetParameterValue("tarikh", tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day))
        Form_gozaresh.CrystalReportViewer1.ReportSource = rep
        Form_gozaresh.ShowDialog()
        Form_gozaresh.CrystalReportViewer1.ReportSource = Nothing
        rep.Close()
        rep.Dispose()
    End Sub
End Class

Partial Public Class M_Frm_As_Pardakht_Hogog1A

    ''' <summary>"دیسکت بانک سپه": one line "account$amount$+$9" for each person, as M_Frm_As_Pardakht_Hogog1 writes it.</summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        BankDisk("سپه", "banksepah.TXT",
                 Sub(w, staff, bankAccount, total)
                     For Each r As DataRow In staff.Rows
                         w.WriteLine(r("shomare_hesab").ToString.Trim & "$" & r("mablag_k").ToString.Trim & "$" & "+$9")
                     Next
                 End Sub)
    End Sub

    ''' <summary>"دیسکت بانک شهر": a header "1,count,sum", the paying account "account,sum,D", then "account,amount,C" for each person, as in M_Frm_As_Pardakht_Hogog1.</summary>
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        BankDisk("شهر", "ListBankShahr.TXT",
                 Sub(w, staff, bankAccount, total)
                     w.WriteLine("1," & staff.Rows.Count & "," & total)
                     w.WriteLine(bankAccount & "," & total & ",D")
                     For Each r As DataRow In staff.Rows
                         w.WriteLine(r("shomare_hesab").ToString.Trim & "," & r("mablag_k").ToString.Trim & ",C")
                     Next
                 End Sub)
    End Sub

    ''' <summary>
    ''' The bank file of this payment for the bank whose name holds bankName among the banks of the
    ''' payment place: every person needs an account at that bank (the one in force at the start of
    ''' the paid month); the file goes to a folder named year+month under the folder chosen.
    ''' </summary>
    Private Sub BankDisk(ByVal bankName As String, ByVal fileName As String, ByVal write As Action(Of IO.StreamWriter, DataTable, String, Long))
        Const Scope As String = " and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
        Dim bankCmd As SqlCommand = ScopedCommand("select code_sazeman, Shomarehesab from p_sazeman_show where name_sazeman like @bank and noe=N'بانک' and geyre_faal='0' and code_g=@g and code_k=@k and code_m=@m and code_t=@t and code_t2=@t2" & Scope)
        bankCmd.Parameters.AddWithValue("@bank", "%" & bankName & "%")
        bankCmd.Parameters.AddWithValue("@g", code_g)
        bankCmd.Parameters.AddWithValue("@k", code_k)
        bankCmd.Parameters.AddWithValue("@m", code_m)
        bankCmd.Parameters.AddWithValue("@t", code_t)
        bankCmd.Parameters.AddWithValue("@t2", code_t2)
        Dim bank As DataTable = ScopedTable(bankCmd)
        If bank.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "بانک " & bankName & " تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim staffCmd As SqlCommand = ScopedCommand("select a.code_p, a.azafekari + a.mamoriat + a.jime + a.eidi + a.mabalg_joze + a.PayanKar + a.refahi as mablag_k, '' as shomare_hesab from p_As_Pardakht_Hogog as a inner join p_As_Pardakht_Hogog_sarbarg as b on a.code_dy=b.code_dy and a.code_da=b.code_da and a.salmali=b.salmali and a.code=b.code " &
                                                   "where a.code=@code and b.sal=@sal and b.mah=@mah and b.salmali=@salmali and b.code_a=@code_a and b.code_sh=@code_sh and b.code_b=@code_b and b.code_da=@code_da and b.code_dy=@code_dy")
        staffCmd.Parameters.AddWithValue("@code", Val(t1.Text))
        staffCmd.Parameters.AddWithValue("@sal", Val(t6.Text))
        staffCmd.Parameters.AddWithValue("@mah", c1.SelectedIndex + 1)
        Dim staff As DataTable = ScopedTable(staffCmd)
        If staff.Rows.Count < 1 Then Exit Sub
        Dim start As String = Trim(t6.Text) & "/" & set_mah(c1.SelectedIndex + 1) & "/01"
        Dim total As Long = 0
        For Each r As DataRow In staff.Rows
            Dim acc As SqlCommand = ScopedCommand("select top 1 shomare_hesab from p_ep_Bank where code_sazeman=@org and NoeHesab=N'حساب شخص' and code_p=@code_p and tarikh_ejra<=@start" & Scope & " order by tarikh_ejra desc")
            acc.Parameters.AddWithValue("@org", Trim(bank.Rows(0)(0).ToString))
            acc.Parameters.AddWithValue("@code_p", Trim(r("code_p").ToString))
            acc.Parameters.AddWithValue("@start", start)
            Dim account As String = Trim(acc.ExecuteScalar() & "")
            If account = "" Then
                Pmsgbox.ShowMessage(1, "شماره حساب برخی پرسنل ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            r("shomare_hesab") = account
            r("mablag_k") = CLng(Val(r("mablag_k").ToString))
            total += CLng(Val(r("mablag_k").ToString))
        Next
        Using dlg As New FolderBrowserDialog
            If dlg.ShowDialog() <> DialogResult.OK Then Exit Sub
            Dim folder As String = IO.Path.Combine(dlg.SelectedPath, Trim(t6.Text) & set_mah(c1.SelectedIndex + 1).ToString)
            IO.Directory.CreateDirectory(folder)
            For Each old As String In IO.Directory.GetFiles(folder)
                Try
                    IO.File.Delete(old)
                Catch ex As Exception
                End Try
            Next
            Using w As New IO.StreamWriter(IO.Path.Combine(folder, fileName), False, System.Text.Encoding.Unicode)
                write(w, staff, Trim(bank.Rows(0)(1).ToString), total)
            End Using
        End Using
        Pmsgbox.ShowMessage(1, "تهیه دیسکت بانک انجام شد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub
End Class
