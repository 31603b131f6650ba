' Partial form logic for entering one person's monthly records, keyed by an employment code (t1),
' a year (t3), a month (c1, index plus one), a personnel code (t6) and the shared organisation
' codes code_a through code_dy. The handlers build the SQL fragment s_code_p before calling
' personel_motabar or personel_motabar_entakhbi, so s_code_p is the channel that selects which
' person gets loaded. Leaving t6 runs Lev, which pads the code, checks for another user's lock and
' for a previous-month voucher, then loads the grid through dg_show. set_sabt switches the toolbar
' and inputs between the new, saved and editable states.
Imports calriro
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2
    Inherits System.Windows.Forms.Form

    Public Sub set_sabt()
        ' Reads the sabt and flag columns of the monthly row that matches the current year, month,
        ' employment code and personnel code. The month is SelectedIndex + 1, so index 0 means
        ' month 1.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "' " & _
                                     " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & _
                                     "  and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and code_a='" & code_a & "' " & _
                                     " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A row counts as locked for editing when sabt is True, or when flag is True and no
            ' person is loaded in code_personel. Any other existing row goes to set_sabt_edit.
            If dt.Rows(0).Item(0) = True Or (dt.Rows(0).Item(1) = True And code_personel = "") Then
                ' When noe_pay_alalhasab is True, the locked branch changes no controls and leaves
                ' the form as it was.
                If noe_pay_alalhasab = False Then
                    t1.Enabled = True
                    t3.Enabled = True
                    c1.Enabled = True
                    t6.Enabled = True
                    ToolStripButton4.Enabled = False
                    ToolStripButton5.Enabled = False
                    EditToolStripButton.Enabled = True
                    ButtonX5.Enabled = False
                    NewToolStripButton.Enabled = True
                    edit_mode = False
                    N1.Enabled = True
                    N2.Enabled = True
                    N3.Enabled = True
                    N4.Enabled = True
                End If
            Else
                set_sabt_edit()
            End If
        Else
            ' No row exists yet, so ToolStripButton4 is enabled and Edit is disabled, the reverse
            ' of the locked case.
            t1.Enabled = True
            t6.Enabled = True
            ToolStripButton4.Enabled = True
            ToolStripButton5.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            t3.Enabled = True
            c1.Enabled = True
            edit_mode = False
            N1.Enabled = True
            N2.Enabled = True
            N3.Enabled = True
            N4.Enabled = True
        End If
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        ' F1 opens the monthly-personnel picker, after the employment type passes test_tagvim when
        ' a p_estekhdam row is found. It then reloads the person and the grid from whatever code
        ' the picker left in t6.
        If e.KeyCode = Keys.F1 Then
            If Trim(t2.Text) = "" Then
                ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t1.Focus()
                Exit Sub
            End If
            Dim dt_estakhdam_tatil As New DataTable
            ' test_tagvim is consulted only when the employment code has a p_estekhdam row. An
            ' unknown code goes straight to the picker.
            dt_estakhdam_tatil = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "' and code_a='" & code_a & "' " & _
                                     " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            If dt_estakhdam_tatil.Rows.Count > 0 Then
                If Not test_tagvim() Then
                    Exit Sub
                End If
            End If
            ' set_mah runs and frm_name is set before ShowDialog. The picker is disposed
            ' afterwards, so each F1 press gets a fresh dialog.
            set_mah()
            F1_Frm_Av_persnel_motabar_mahane1.frm_name = "F_Frm_Ev_Etelaate_Mahane_Fardi"
            F1_Frm_Av_persnel_motabar_mahane1.ShowDialog()
            F1_Frm_Av_persnel_motabar_mahane1.Dispose()
            If Trim(t6.Text) <> "" Then
                ' A partial LIKE match is used here, not the exact match that Lev builds, so a
                ' typed fragment can still select a person.
                s_code_p = "  and  code_p  like N'%" & Replace(Trim(t6.Text), "'", "''") & "%' "
            Else
                s_code_p = ""
                t7.Clear()
            End If
            personel_motabar(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
            If Trim(t6.Text) = "" Then
                t7.Clear()
            End If

            dg_show()
        End If
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        ' Enter or Down with no personnel code reopens the picker and does not move to the grid.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t6.Text) = "" Then
                ShowMessage(1, "لطفا پرسنل مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t6.Clear()
                t6.Focus()
                set_mah()
                F1_Frm_Av_persnel_motabar_mahane1.frm_name = "F_Frm_Ev_Etelaate_Mahane_Fardi"
                F1_Frm_Av_persnel_motabar_mahane1.ShowDialog()
                F1_Frm_Av_persnel_motabar_mahane1.Dispose()
                Exit Sub
            End If

            Me.ActiveControl = DataGridView1
            Try
                ' Focus jumps to row 2, column 3 of the grid. If the grid has fewer rows or
                ' columns, the exception is swallowed and focus stays on the grid without a
                ' current cell.
                DataGridView1.CurrentCell = DataGridView1.Rows.Item(2).Cells(3)
                rdif = -1
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Right Then t6.Focus()
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                ' This targets row 1, column 4, a different cell from the one t6 uses. Failures
                ' are ignored in the same way.
                DataGridView1.CurrentCell = DataGridView1.Rows.Item(1).Cells(4)
                rdif = -1
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        t6.Clear()
        t7.Clear()
        ' test_tagvim runs only once the value has four digits. When it returns False the grid is
        ' not reloaded.
        If Val(t3.Text) > 999 Then
            If Not test_tagvim() Then
                Exit Sub
            End If
        End If
        dg_show()
    End Sub
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        ' Any clipboard failure, such as the clipboard being held by another process, is ignored
        ' so that a click on the grid never raises an error.
        Try : Clipboard.Clear() : Catch ex As Exception : End Try
    End Sub
    Private Sub EditToolStripButton_EnabledChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.EnabledChanged
        ' ButtonX3 is kept as the inverse of the Edit button, so exactly one of them is usable at
        ' a time.
        ButtonX3.Enabled = Not EditToolStripButton.Enabled

    End Sub
    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edite()
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub

    Private Sub N1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N1.Click
        ' The first-record button clears the current person and asks for ascending code order with
        ' no lower bound.
        s_code_p = " order by code_p "
        t6.Clear()
        t7.Clear()
        Me.personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
    End Sub
    Private Sub N2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N2.Click

        If Trim(t6.Text) <> "" Then
            ' Previous takes codes strictly below the current one, in descending order. With an
            ' empty t6 the fragment is empty, so no bound and no ordering are applied.
            s_code_p = "  and  code_p < '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p DESC "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
    End Sub
    Private Sub N3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N3.Click
        If Trim(t6.Text) <> "" Then
            ' Next takes codes strictly above the current one, in ascending order.
            s_code_p = "  and  code_p > '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        Me.personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
    End Sub
    Private Sub N4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N4.Click
        ' The last-record button is the mirror of N1, using descending order with no bound.
        s_code_p = "   order by code_p DESC "
        t6.Clear()
        t7.Clear()
        Me.personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
    End Sub

    Private Sub Lev()
        ' Only text that Val reads as a positive number is padded. Text starting with a letter
        ' gives 0 and is kept as typed.
        If Val(t6.Text) > 0 Then

            Dim st As String = ""
            If Len(Trim(t6.Text)) < 10 Then
                ' The loop adds 10 minus the length in zeros. For "123" (length 3), i runs from 0
                ' to 6, which prepends seven zeros to give "0000000123". Codes of ten or more
                ' characters are left unchanged.
                For i = 0 To 9 - Len(Trim(t6.Text))

                    st = Trim(st & "0")
                Next
            End If
            code_p = Trim(st & Trim(t6.Text))
            t6.Text = code_p
        End If
        If Trim(t6.Text) <> "" Then
            ' After padding, an exact-match filter loads the person.
            s_code_p = "  and  code_p  = '" & Replace(Trim(t6.Text), "'", "''") & "' "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        personel_motabar(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        If Trim(t6.Text) = "" Then
            t7.Clear()
        End If

        Dim dt1 As New DataTable
        ' FrmFlagShow in the system database records forms opened by other users. The key is
        ' t1/t3/month/t6, for example employment code 7, month index 2 and code 0000000123 give
        ' "7/" followed by the year, then "/3/0000000123". Rows owned by the current code_karbar
        ' are excluded.
        dt1 = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code ='" & Replace(t1.Text & "/" & t3.Text & "/" & Trim(c1.SelectedIndex + 1).ToString() & "/" & Trim(t6.Text), "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            ' Another user holds this record, so the person, the grid and code_personel are all
            ' cleared.
            ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt1.Rows.Item(0).Item("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            code_personel = ""
            t6.Clear()
            t7.Clear()
            t6.Focus()
            Try
                DataGridView1.Rows.Clear()
            Catch ex As Exception

            End Try
        Else

            Dim dt2 As New DataTable
            ' Looks for this person's rows in any earlier period, meaning the same year with a
            ' lower month, or any lower year. The voucher check below runs only when such history
            ' exists.
            dt2 = objDbfunctions.FunQry(" select flag from p_Ev_Etelaate_Mahane where code_estakhdam=" & Val(t1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and ((sal_jari=" & Val(t3.Text) & " and mah_jari<" & Val(c1.SelectedIndex) + 1 & " )or sal_jari<" & Val(t3.Text) & ") and code_p='" & Replace(t6.Text, "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                If Trim(t6.Text) = "" = False Then
                    ' Converts day 10 of the selected solar month to a Gregorian date, subtracts
                    ' one month, and converts the result back to solar to get the previous period.
                    Dim dat As DateTime = DateAdd(DateInterval.Month, -1, CDate(shamsi_to_miliadi.tabdil(Trim(t3.Text) & "/" & DateFunction.set_mah(CStr(c1.SelectedIndex + 1)).ToString() & "/10")))
                    Dim shen As String = MiladiToShamsi.tabdil(dat.Year, dat.Month, dat.Day)
                    ' The slicing expects shen to start with a four-digit year and a separator,
                    ' followed by a two-digit month. The result is "shr_", then the year, the
                    ' month and the employment code, joined with underscores, and it names the
                    ' previous month's payroll voucher in sanad_kol.
                    Dim atf_ As String = Trim("shr_" & Mid(shen, 1, 4) & "_" & Mid(shen, 6, 2) & "_" & Trim(t1.Text))
                    Dim dt3 As New DataTable
                    dt3 = objDbfunctions.FunQry("select code_s,date_s,sharh_articl,code_h,name_t as name_h ,mab_bad as bad,mab_bas as bas,code_g,code_k,code_m,code_t from sanad_kol where noe_atf='" & Replace(atf_, "'", "''") & "'and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by r ", ClsFunction.DataType.DataTable)
                    ' A missing voucher blocks the person only when SabtHogogBadonSanadMAhGAbl is
                    ' False. Because t6 is cleared here, code_personel becomes empty below and the
                    ' not-found prompt is skipped.
                    If dt3.Rows.Count < 1 And SabtHogogBadonSanadMAhGAbl = False Then
                        ShowMessage(1, "برای ماه قبل سند ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                        code_personel = ""
                        t6.Clear()
                        t7.Clear()
                        t6.Focus()
                        Try
                            DataGridView1.Rows.Clear()
                        Catch ex As Exception

                        End Try
                    End If
                End If
            End If


            code_personel = Trim(t6.Text)
            dg_show()
            ' t7 is filled by personel_motabar. An empty name with a code still present means no
            ' such person exists, so the picker is offered again.
            If Trim(t7.Text) = "" And Trim(t6.Text) <> "" Then
                ShowMessage(1, "پرسنل مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                t6.Clear()
                t6.Focus()
                set_mah()
                F1_Frm_Av_persnel_motabar_mahane1.frm_name = "F_Frm_Ev_Etelaate_Mahane_Fardi"
                F1_Frm_Av_persnel_motabar_mahane1.ShowDialog()

                F1_Frm_Av_persnel_motabar_mahane1.Dispose()
            End If
        End If
    End Sub
    Private Sub t6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.Leave

        ' All validation and loading for a typed personnel code happens when focus leaves t6.
        Lev()
    End Sub
End Class
