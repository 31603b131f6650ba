' Drives the form that corrects one person's monthly record, keyed by employment code (t1), year
' (t3), month (c1.SelectedIndex + 1) and personnel code (t6); these four values build the WHERE
' clauses against p_Ev_Etelaate_Mahane and p_M_Mohasebe_Hogog. edite reopens an existing month for
' correction. It checks that the record exists, that no other user holds it in FrmFlagShow and
' that no later month exists, then records its own hold in FrmFlag. set_sabt and set_sabt_edit
' switch the controls between key entry and editing, and edit_mode tracks which state is active.
' The N1–N4 buttons and the t6 and t3 handlers build the shared s_code_p filter before refreshing
' personnel data and calling dg_show.
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reopens the selected month. The order matters: validate the keys, confirm the record exists,
    ''' check for another user's hold, ask the user, refuse if later months exist, check the hold
    ''' again, claim it, then reset the record and delete its computed rows.
    ''' </summary>
    Private Sub edite()
        ' Returning while the Edit button is disabled keeps this method from running when the form
        ' is already in editing state or has no saved record.
        If EditToolStripButton.Enabled = False Then Exit Sub

        ' Val returns 0 for empty or non-numeric text, so "abc" and "" are both rejected here. The
        ' same applies to the year check below.
        If Val(t1.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد پرسنل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The month is the combo index plus one, so index 0 is month 1 and an unselected combo
        ' (-1) gives month 0. Quotes in the personnel code are doubled before being placed inside
        ' the literal.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane " & _
                                      "where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The hold key is t1 + "/" + t3 + "/" + month + t6, with no separator before the personnel
        ' code. For example, t1 "7", t3 "10", index 2 and t6 "0000000042" give "7/10/30000000042".
        ' Only rows held by a different CodeKarbar with the same organisational codes block the
        ' edit.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow " & _
                                  "where FrmName='" & Me.Name.Trim & "'  and " & _
                                  "  CodeKarbar <>" & set_data.code_karbar & " and code ='" & Replace(t1.Text, "'", "''") & "/" & Replace(t3.Text, "'", "''") & "/" & (Val(c1.SelectedIndex) + 1).ToString & Replace(Trim(t6.Text), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                  "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Choosing No leaves the database untouched, because nothing has been written yet.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Finds any record of the same person in a later month of the same year, or in any later
        ' year. Editing is refused then, so only the latest recorded month can be reopened.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Etelaate_Mahane " & _
                                      "where code_estakhdam=" & Val(t1.Text) & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' and " & _
                                      "((sal_jari=" & Val(t3.Text) & " and mah_jari>" & Val(c1.SelectedIndex) + 1 & ") or sal_jari>" & Val(t3.Text) & " )  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات ماه های بعد ثبت شده است و امکان اصلاح وجود ندارد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The hold check is repeated after the confirmation dialog because another user may have
        ' opened the same record while the dialog was waiting.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow " & _
                                  "where FrmName='" & Me.Name.Trim & "'  and " & _
                                  "  CodeKarbar <>" & set_data.code_karbar & " and code ='" & Replace(t1.Text, "'", "''") & "/" & Replace(t3.Text, "'", "''") & "/" & (Val(c1.SelectedIndex) + 1).ToString & Replace(Trim(t6.Text), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & _
                                  "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Records this user's hold under the same composite key that the FrmFlagShow checks
        ' compare against, with salmali fixed to '0' as in those queries.
        objDbfunctions.FunQry_sys( _
                             " insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
                               "values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Replace(t1.Text, "'", "''") & "/" & Replace(t3.Text, "'", "''") & "/" & (Val(c1.SelectedIndex) + 1).ToString & Replace(Trim(t6.Text), "'", "''") & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)

        ' Clears sabt and sets flag on the record, moving it out of its saved state.
        objDbfunctions.FunQry("update p_Ev_Etelaate_Mahane " & _
                              "set  sabt='0',flag='1' " & _
                         "where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' Deletes the computed rows for this person and month so that stale results do not survive
        ' the correction.
        objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog " & _
                              "where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
        ' Locks the key fields and enables the save and delete buttons. The Try swallows the error
        ' when the grid has fewer than two rows or five columns, and rdif is then left unchanged.
        set_sabt_edit()
        Me.ActiveControl = DataGridView1
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(4)
            rdif = -1
        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Puts the form into editing state by disabling the key fields and navigation and turning off
    ''' Edit and New. Turning off Edit also enables ButtonX3 through
    ''' EditToolStripButton_EnabledChanged.
    ''' </summary>
    Sub set_sabt_edit()
        ' If t1 is already disabled, the form is treated as already in editing state and nothing
        ' changes, so repeated calls are harmless.
        If t1.Enabled = False Then Exit Sub
        t1.Enabled = False
        t3.Enabled = False
        t6.Enabled = False
        c1.Enabled = False
        edit_mode = True

        N1.Enabled = False
        N2.Enabled = False

        N3.Enabled = False
        N4.Enabled = False

        Combobox_fensaro1.Enabled = False
        TextboxX_fensaroAll1.Enabled = False

        ToolStripButton4.Enabled = True
        ToolStripButton5.Enabled = True

        EditToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False

    End Sub
    ''' <summary>
    ''' Chooses the form state from the stored sabt and flag values of the keyed record. A missing
    ''' record gives new-entry state, a set value gives read-only key entry with Edit available, and
    ''' both clear gives editing state.
    ''' </summary>
    Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_Ev_Etelaate_Mahane " & _
                                    "where code_estakhdam=" & Val(t1.Text) & " and sal_jari=" & Val(t3.Text) & " and mah_jari=" & Val(c1.SelectedIndex) + 1 & " and code_p='" & Replace(Trim(t6.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Either flag being True counts as saved. The comparison relies on the columns
            ' returning values that compare with True.
            If (dt.Rows(0)(0) = True) Or (dt.Rows(0)(1) = True) Then
                ' When noe_pay_alalhasab is True, a saved record leaves every control exactly as
                ' it was.
                If noe_pay_alalhasab = False Then

                    t1.Enabled = True
                    t3.Enabled = True
                    c1.Enabled = True
                    Combobox_fensaro1.Enabled = True
                    TextboxX_fensaroAll1.Enabled = True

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
                ' Both values are clear, so the record is still open and goes straight to editing
                ' state.
                set_sabt_edit()

                Exit Sub
            End If
        Else

            ' No record exists: the keys stay editable and ToolStripButton4 is enabled for a new
            ' entry, while delete and Edit stay off.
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

            Combobox_fensaro1.Enabled = True
            TextboxX_fensaroAll1.Enabled = True

        End If

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' F1 opens the personnel picker for the current year, month and employment code, then reloads
    ''' personnel with a partial LIKE match on whatever t6 holds afterwards.
    ''' </summary>
    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' The test reads t2, although the message and the focus refer to t1.
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If
            set_mah()
            ' Tells the picker which form called it before it is shown modally. It is disposed
            ' right after closing.
            F1_Frm_Av_persnel_motabar_mahane1.frm_name = "F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi"
            F1_Frm_Av_persnel_motabar_mahane1.ShowDialog()
            F1_Frm_Av_persnel_motabar_mahane1.Dispose()
            If Trim(t6.Text) <> "" Then
                s_code_p = "  and  code_p  like N'%" & Replace(Trim(t6.Text), "'", "''") & "%' "
            Else
                s_code_p = ""
                t7.Clear()
            End If
            ' Month is passed as the combo index plus one, as in the queries of edite.
            personel_motabar(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
            If Trim(t6.Text) = "" Then
                t7.Clear()
            End If
            dg_show()
        End If
        If e.KeyCode = Keys.Up Then
            t1.Focus()

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If

    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Right Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(4)
                rdif = -1
            Catch ex As Exception
            End Try
        End If

    End Sub

    ''' <summary>
    ''' Runs on every keystroke in the year box. An entered personnel code is revalidated with an
    ''' exact match, and a code not found for the new year is cleared.
    ''' </summary>
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged

        If Trim(t6.Text) <> "" Then
            s_code_p = "  and  code_p= '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p DESC "
            personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
            If dt_p.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "پرسنل فوق نامعتبر نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t6.Text = ""
                t7.Clear()
            End If
        End If

        ' test_tagvim is called once the year value has four digits, and grid refresh stops when
        ' it returns False.
        If Val(t3.Text) > 999 Then
            If test_tagvim() = False Then
                Exit Sub
            End If
        End If
        dg_show()
    End Sub

    ''' <summary>
    ''' Empties the clipboard on each mouse press in the grid. The Try ignores failures, such as the
    ''' clipboard being locked by another process.
    ''' </summary>
    Private Sub DataGridView1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DataGridView1.MouseDown
        Try
            Clipboard.Clear()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Keeps ButtonX3 enabled exactly when Edit is disabled, so the state methods only need to set
    ''' EditToolStripButton.
    ''' </summary>
    Private Sub EditToolStripButton_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EditToolStripButton.EnabledChanged
        ButtonX3.Enabled = Not EditToolStripButton.Enabled
    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edite()
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub

    ''' <summary>
    ''' Moves to the first person by clearing the code and ordering ascending. N4 does the same for
    ''' the last person by ordering descending.
    ''' </summary>
    Private Sub N1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N1.Click
        s_code_p = " order by code_p "
        t6.Clear()
        t7.Clear()
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        dg_show()
    End Sub

    ''' <summary>
    ''' Moves to the previous person: codes below the current one, ordered descending, so the
    ''' nearest one comes first. An empty code drops the filter.
    ''' </summary>
    Private Sub N2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N2.Click
        If Trim(t6.Text) <> "" Then
            s_code_p = "  and  code_p < '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p DESC "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        dg_show()
    End Sub

    ''' <summary>
    ''' Moves to the next person: codes above the current one, in ascending order.
    ''' </summary>
    Private Sub N3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N3.Click
        If Trim(t6.Text) <> "" Then
            s_code_p = "  and  code_p > '" & Replace(Trim(t6.Text), "'", "''") & "' order by code_p "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        dg_show()
    End Sub

    Private Sub N4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles N4.Click
        s_code_p = "   order by code_p DESC "
        t6.Clear()
        t7.Clear()
        personel_motabar_entakhbi(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        dg_show()
    End Sub

    ''' <summary>
    ''' Left-pads a numeric personnel code with zeros to ten characters. For "42", the loop runs
    ''' from 0 to 9 - 2, adding eight zeros, which gives "0000000042". Text where Val returns 0 is
    ''' left unpadded.
    ''' </summary>
    Private Sub t6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.Leave
        If Val(t6.Text) > 0 Then
            Dim s As String = ""
            If Len(Trim(t6.Text)) < 10 Then
                For s2 As Integer = 0 To 9 - Len(Trim(t6.Text))
                    s = Trim(s & "0")
                Next
            End If
            code_p = Trim(s & Trim(t6.Text))
            t6.Text = code_p
        End If

        If Trim(t6.Text) <> "" Then
            ' The exact-match filter is stored in s_code_p, which personel_motabar reads for the
            ' same year, month and employment code.
            s_code_p = "  and  code_p  = '" & Replace(Trim(t6.Text), "'", "''") & "' "
        Else
            s_code_p = ""
            t7.Clear()
        End If
        personel_motabar(Val(t3.Text), c1.SelectedIndex + 1, Val(t1.Text))
        If Trim(t6.Text) = "" Then
            t7.Clear()
        End If
        dg_show()
    End Sub
    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click

    End Sub
End Class
