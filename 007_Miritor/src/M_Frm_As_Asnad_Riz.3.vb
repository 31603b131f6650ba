' Validates and posts the monthly voucher shown on this form. The main entry point is sabt,
' reached from ToolStripButton10 or F4. It checks the t4 date, checks that the selected month and
' t4 fall in the fiscal year, and, when c1 is at index 0, blocks posting while any eligible
' personnel still lack recorded monthly data. It then requires a zero balance in t9 before opening
' the posting dialog. Load snapshots the shared set_data codes, and both FormClosing and Escape in
' TDeh write that snapshot back.
Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a SQL string literal; for example ab'c
    ''' becomes ab''c.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub sabt()
        ' F4 calls sabt directly, so this check keeps the keyboard path from posting while the
        ' toolbar button is disabled.
        If ToolStripButton10.Enabled = False Then Exit Sub
        Dim tarikh1, tarikh2, dehyar As String
        testsabtk = False
        ' t4 holds a Shamsi date; it is converted to Gregorian, and if the conversion does not
        ' give a valid date, nothing else is checked.
        If Not IsDate(shamsi_to_miliadi.tabdil(Trim(t4.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t4.Focus()
            Exit Sub
        End If
        If set_narmafzar.NoeMali = 3 Then
            If ChAll.Checked = True Then
                ' A confirmed all-units post is handed to SplashScreen1 with noe = 6, and the
                ' method returns, skipping every check below.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید در تمامی دهیاری ها ثبت انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    SplashScreen1.noe = 6
                    SplashScreen1.ShowDialog()
                    SplashScreen1.Dispose()
                    Exit Sub
                End If

            End If
        End If

        ' Builds the first day of the chosen month; c2 is zero-based, hence the +1.
        dehyar = Trim(t3.Text) & "/" & DateFunction.set_mah(c2.SelectedIndex + 1).ToString & "/01"

        If Not test_date_in_salmali.test(Trim(dehyar)) Then
            Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t3.Focus()
            Exit Sub
        End If
        If Not test_date_in_salmali.test(Trim(t4.Text)) Then
            Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t4.Focus()
            Exit Sub
        End If

        Dim mah As String
        Dim tarikh As String
        ' The integer month goes into a string and is padded to two digits; for example, index 2
        ' gives "3", which becomes "03".
        mah = c2.SelectedIndex + 1
        tarikh = t3.Text
        If Val(mah) < 10 Then
            mah = "0" & mah
        End If

        tarikh1 = Trim(Trim(tarikh.ToString) & "/" & Trim(mah.ToString) & "/01")

        ' Sets the month's last day: months 1 to 6 end on 31, month 12 on 29, and the rest on 30.
        ' For year Y and index 7 this gives Y/08/01 to Y/08/30.
        Select Case Val(mah)
            Case Is < 7
                tarikh2 = Trim(Trim(tarikh.ToString) & "/" & Trim(mah.ToString) & "/31")
            Case 12
                tarikh2 = Trim(Trim(tarikh.ToString) & "/" & Trim(mah.ToString) & "/29")
            Case Else
                tarikh2 = Trim(Trim(tarikh.ToString) & "/" & Trim(mah.ToString) & "/30")
        End Select

        ' Unions two groups. The first is personnel who have a monthly row for this year and month
        ' with sabt<>'1'. The second is personnel eligible in the tarikh1–tarikh2 range who have
        ' no such row at all. Both are limited to the current codes, the chosen employment code
        ' and g_fal<>'1'. Val(c2.SelectedIndex) + 1 is the month number.
        If c1.SelectedIndex = 0 Then
            dt_r = objDbfunctions.FunQry(" SELECT distinct p_Ev_Etelaate_Mahane.code_p,p_etlate_persnel_show.name_p+ ' ' + p_etlate_persnel_show.family_p  as name_p from p_Ev_Etelaate_Mahane,p_etlate_persnel_show where p_Ev_Etelaate_Mahane.sabt<>'1' and  " & _
                                         "p_Ev_Etelaate_Mahane.code_estakhdam=" & Val(t1.Text) & "   and p_Ev_Etelaate_Mahane.code_a='" & SqlText(set_data.code_a) & "'  and p_Ev_Etelaate_Mahane.code_sh='" & SqlText(set_data.code_sh) & _
                                         "' and p_Ev_Etelaate_Mahane.code_b='" & SqlText(set_data.code_b) & _
                                         "' and p_Ev_Etelaate_Mahane.code_da='" & SqlText(set_data.code_da) & _
                                         "' and p_Ev_Etelaate_Mahane.code_dy='" & SqlText(set_data.code_dy) & _
                                         "'  and p_etlate_persnel_show.code_a='" & SqlText(set_data.code_a) & "'  and p_etlate_persnel_show.code_sh='" & SqlText(set_data.code_sh) & _
                                         "' and p_etlate_persnel_show.code_b='" & SqlText(set_data.code_b) & _
                                         "' and p_etlate_persnel_show.code_da='" & SqlText(set_data.code_da) & _
                                         "' and p_etlate_persnel_show.code_dy='" & SqlText(set_data.code_dy) & _
                                         "'    and p_Ev_Etelaate_Mahane.sal_jari=" & Val(t3.Text) & " and p_Ev_Etelaate_Mahane.mah_jari=" & Val(c2.SelectedIndex) + 1 & _
                                         " and p_Ev_Etelaate_Mahane.code_p=p_etlate_persnel_show.code_p and p_Ev_Etelaate_Mahane.code_p in(  SELECT code_p  from personel_motabar_mahane('" & SqlText(tarikh1) & "','" & SqlText(tarikh2) & "') where code_estekhdam=" & Val(t1.Text) & "  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "')  and  p_Ev_Etelaate_Mahane.code_p in (select code_p from p_etlate_persnel_show as ep where    g_fal<>'1')  " & _
                                         " union   SELECT code_p,name_k  from personel_motabar_mahane('" & SqlText(tarikh1) & "','" & SqlText(tarikh2) & "') where code_estekhdam=" & Val(t1.Text) & " and code_p not in( SELECT code_p from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & "   and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & _
                                         "' and code_b='" & SqlText(set_data.code_b) & _
                                         "' and code_da='" & SqlText(set_data.code_da) & _
                                         "' and code_dy='" & SqlText(set_data.code_dy) & _
                                         "'  and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c2.SelectedIndex) + 1 & " ) and code_a='" & SqlText(set_data.code_a) & _
                                         "'  and code_sh='" & SqlText(set_data.code_sh) & _
                                         "' and code_b='" & SqlText(set_data.code_b) & _
                                         "' and code_da='" & SqlText(set_data.code_da) & _
                                         "' and code_dy='" & SqlText(set_data.code_dy) & _
                                         "'  and  code_p in (select code_p from p_etlate_persnel_show as ep where    g_fal<>'1')    order by code_p  ", ClsFunction.DataType.DataTable)


            ' Any returned row stops posting. The list dialog is shown, and db_show runs before
            ' focus returns to t1.
            If Me.dt_r.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, " اطلاعات ورودی پرسنل زیر ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                M_Frm_personel_sabtnashode.ShowDialog()
                db_show()
                t1.Focus()
                Exit Sub
            End If
        End If
        ' t9 holds a comma-grouped amount. The commas are stripped before CDec, and any non-zero
        ' value stops posting.
        If CDec(Replace(t9.Text, ",", "")) <> 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق نا تراز می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' Any exception from the posting dialog is caught and discarded, and focus still returns
        ' to t1.
        Try
            M_Frm_As_Asnad_Riz_Sabt.ShowDialog()
            M_Frm_As_Asnad_Riz_Sabt.Dispose()
        Catch ex As Exception

        End Try

        t1.Focus()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        sabt()
    End Sub

    ''' <summary>
    ''' Writes back the codes and fiscal year captured at Load, so changes made through TDeh do not
    ''' remain in set_data after the form closes.
    ''' </summary>
    Private Sub M_Frm_As_Asnad_Riz_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        set_data.code_a = Me.code_a
        set_data.code_sh = Me.code_sh
        set_data.code_b = Me.code_b
        set_data.code_da = Me.code_da
        set_data.code_dy = Me.code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub

    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            t1.Focus()
        End If
        ' F1 opens the definition dialog and then reloads through reset.
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
            reset()
        End If
        ' Escape restores the same snapshot that FormClosing writes back, then reloads through
        ' reset.
        If e.KeyCode = Keys.Escape Then
            TDeh.Clear()
            set_data.code_a = Me.code_a
            set_data.code_sh = Me.code_sh
            set_data.code_b = Me.code_b
            set_data.code_da = Me.code_da
            set_data.code_dy = Me.code_dy
            set_data.setSalmali(DateSalentekhabi)
            reset()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, F2 resets, F4 posts and F8 edits; these are the same routines the
    ''' toolbar buttons use.
    ''' </summary>
    Private Sub Form_As_Asnad_Riz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            Call reset()
        End If
        If e.KeyCode = Keys.F4 Then
            Call sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            Call edit()
        End If

    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub

    Private Sub M_Frm_As_Asnad_Riz_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Snapshot of set_data taken before anything on the form can change it; FormClosing and
        ' the TDeh Escape key restore it.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        ' TDeh starts with the text of the main payroll window's toolbar box.
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        If set_narmafzar.NoeMali = 3 Then
            ChAll.Visible = True
        Else
            ChAll.Visible = False
        End If
        ChAll.Checked = False
    End Sub

    Private Sub Form_As_Asnad_Riz_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' When NoeMali is 0, the t5 row (its label and button) is hidden; for any other value, it
        ' is shown.
        If set_narmafzar.NoeMali = 0 Then
            LabelX12.Visible = False
            t5.Visible = False
            ButtonX5.Visible = False
        Else
            LabelX12.Visible = True
            t5.Visible = True
            ButtonX5.Visible = True
        End If
        ' lode_aval stays False while c1, t3 and c2 are set, and becomes True only after they are
        ' filled.
        lode_aval = False
        c1.SelectedIndex = 0
        Dim dgvCellStyle2 As New DataGridViewCellStyle
        dgvCellStyle2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle2
        t1.Focus()

        ' The converted remote date is read as characters 1–4 for the year and 6–7 for the month.
        ' The month minus 1 becomes c2's zero-based index.
        t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        c2.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        lode_aval = True
    End Sub

End Class
