' Loads, locks and unlocks the khadamat_darmani record shown on this form. Picking a row in
' DataGridView4 sets TextboxX_chekadAll5, whose TextChanged handler looks the record up by
' code_makhfi, fills the boxes and calls set_sabt_khadamat_darmani to choose a control state from
' the row's sabt and flag columns. edit_khadamat_darmani checks the date, the in_Etelate_mahane
' guard and FrmFlagShow for another user's hold, then writes FrmFlag and marks the row so
' set_sabt_edit_khadamat_darmani can open the fields. Each query overwrites the shared dt field in
' turn, so its contents are only valid until the next query.
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    Private Sub edit_khadamat_darmani()
        ' An empty execution date stops here, because every later query and the year/month split
        ' depend on TextBoxX27.
        If Trim(TextBoxX27.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX27.Focus()
        Else
            ' The row is looked up again by date because it may have been deleted since it was
            ' loaded; if no row is found, the form is reset instead of edited.
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_khadamat_darmani where tarikh_ejra ='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_khadamat_darmani()
            Else
                ' The year is characters 1–4 and the month characters 6–7 of the date text. For a
                ' yyyy/mm/dd text such as 1234/05/67, Val gives 1234 and 5. A True result from
                ' in_Etelate_mahane ends the edit with no changes.
                If MyRecord.in_Etelate_mahane(0, CInt(Val(Mid(TextBoxX27.Text, 1, 4))), CInt(Val(Mid(TextBoxX27.Text, 6, 2))), True, "") = True Then Exit Sub
                ' Finds a FrmFlag entry held by any user other than the current one for this form,
                ' this code and the current set_data codes. The first such row's NameKarbar is
                ' named in the message.
                dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll5.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    ' Answering No leaves the record and the controls untouched.
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
                    ' The guard and the hold check run again after the confirmation, so a hold
                    ' taken by another user while the dialog was open is still caught before this
                    ' user writes one.
                    If MyRecord.in_Etelate_mahane(0, CInt(Val(Mid(TextBoxX27.Text, 1, 4))), CInt(Val(Mid(TextBoxX27.Text, 6, 2))), True, "") = True Then Exit Sub
                    dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll5.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        ' Records that the current user now holds this form and code, so another
                        ' user's FrmFlagShow check on the same record finds it.
                        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(TextboxX_chekadAll5.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
                        ' Clearing sabt and setting flag marks the stored row as being edited. On
                        ' a later load, set_sabt_khadamat_darmani sees flag true and shows the row
                        ' locked.
                        objDbfunctions.FunQry("update p_khadamat_darmani set sabt='0',flag='1' where tarikh_ejra='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
                        ' Switches the controls to edit mode directly rather than through
                        ' set_sabt_khadamat_darmani, which would read the flag just written and
                        ' lock them.
                        set_sabt_edit_khadamat_darmani()
                        TextBoxX19.Focus()
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Puts the controls into edit mode: the code box and New/Edit are disabled, Save/Delete are
    ''' enabled, and the value boxes are opened pair by pair.
    ''' </summary>
    Private Sub set_sabt_edit_khadamat_darmani()
        TextboxX_chekadAll5.Enabled = False
        TextBoxX27.Enabled = True
        saveToolStripButton1.Enabled = True
        deleteToolStripButton1.Enabled = True
        editToolStripButton1.Enabled = False
        newToolStripButton1.Enabled = False
        TextBoxX19.Enabled = True
        ComboBox1.Enabled = True
        ' Each block handles one darsad/mablag pair (here mablag_a1 in X21, darsad_a1 in X18). If
        ' one box has text, only that box stays editable. For example, X21 = 500 with X18 empty
        ' leaves X21 enabled and X18 disabled. If both are empty, both are enabled.
        If Trim(TextBoxX21.Text) <> "" Then
            TextBoxX21.Enabled = True
            TextBoxX18.Enabled = False
        ElseIf Trim(TextBoxX18.Text) <> "" Then
            TextBoxX18.Enabled = True
            TextBoxX21.Enabled = False
        Else
            TextBoxX18.Enabled = True
            TextBoxX21.Enabled = True
        End If
        If Trim(TextBoxX22.Text) <> "" Then
            TextBoxX22.Enabled = True
            TextBoxX11.Enabled = False
        ElseIf Trim(TextBoxX11.Text) <> "" Then
            TextBoxX11.Enabled = True
            TextBoxX22.Enabled = False
        Else
            TextBoxX11.Enabled = True
            TextBoxX22.Enabled = True
        End If
        If Trim(TextBoxX12.Text) <> "" Then
            TextBoxX12.Enabled = True
            TextBoxX9.Enabled = False
        ElseIf Trim(TextBoxX9.Text) <> "" Then
            TextBoxX9.Enabled = True
            TextBoxX12.Enabled = False
        Else
            TextBoxX9.Enabled = True
            TextBoxX12.Enabled = True
        End If

        If Trim(TextBoxX13.Text) <> "" Then
            TextBoxX13.Enabled = True
            TextBoxX10.Enabled = False
        ElseIf Trim(TextBoxX10.Text) <> "" Then
            TextBoxX10.Enabled = True
            TextBoxX13.Enabled = False
        Else
            TextBoxX10.Enabled = True
            TextBoxX13.Enabled = True
        End If

        If Trim(TextBoxX16.Text) <> "" Then
            TextBoxX16.Enabled = True
            TextBoxX14.Enabled = False
        ElseIf Trim(TextBoxX14.Text) <> "" Then
            TextBoxX14.Enabled = True
            TextBoxX16.Enabled = False
        Else
            TextBoxX14.Enabled = True
            TextBoxX16.Enabled = True
        End If


        If Trim(TextBoxX17.Text) <> "" Then
            TextBoxX17.Enabled = True
            TextBoxX15.Enabled = False
        ElseIf Trim(TextBoxX15.Text) <> "" Then
            TextBoxX15.Enabled = True
            TextBoxX17.Enabled = False
        Else
            TextBoxX15.Enabled = True
            TextBoxX17.Enabled = True
        End If

        If Trim(TextBoxX24.Text) <> "" Then
            TextBoxX24.Enabled = True
            TextBoxX20.Enabled = False
        ElseIf Trim(TextBoxX20.Text) <> "" Then
            TextBoxX20.Enabled = True
            TextBoxX24.Enabled = False
        Else
            TextBoxX20.Enabled = True
            TextBoxX24.Enabled = True
        End If
        If Trim(TextBoxX25.Text) <> "" Then
            TextBoxX25.Enabled = True
            TextBoxX23.Enabled = False
        ElseIf Trim(TextBoxX23.Text) <> "" Then
            TextBoxX23.Enabled = True
            TextBoxX25.Enabled = False
        Else
            TextBoxX23.Enabled = True
            TextBoxX25.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Chooses the control state from the stored row with the current date: locked view, edit mode,
    ''' or new entry when no row exists.
    ''' </summary>
    Private Sub set_sabt_khadamat_darmani()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_khadamat_darmani where tarikh_ejra ='" & Replace(Trim(TextBoxX27.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' If either sabt or flag is true, every field is locked and only New and Edit stay
            ' active. If both are false, the row is still open for changes.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_chekadAll5.Enabled = True
                TextBoxX27.Enabled = False
                TextBoxX19.Enabled = False
                ComboBox1.Enabled = False
                TextBoxX18.Enabled = False
                TextBoxX11.Enabled = False
                TextBoxX9.Enabled = False
                TextBoxX10.Enabled = False
                TextBoxX14.Enabled = False
                TextBoxX15.Enabled = False
                TextBoxX20.Enabled = False
                TextBoxX23.Enabled = False
                TextBoxX21.Enabled = False
                TextBoxX22.Enabled = False
                TextBoxX12.Enabled = False
                TextBoxX13.Enabled = False
                TextBoxX16.Enabled = False
                TextBoxX17.Enabled = False
                TextBoxX24.Enabled = False
                TextBoxX25.Enabled = False

                saveToolStripButton1.Enabled = False
                deleteToolStripButton1.Enabled = False
                editToolStripButton1.Enabled = True
                newToolStripButton1.Enabled = True
            Else
                ' set_sabt_edit_khadamat_darmani disables the code box, so it is re-enabled here
                ' to keep row selection working.
                set_sabt_edit_khadamat_darmani()
                TextboxX_chekadAll5.Enabled = True
            End If
        Else
            ' No stored row for this date, so the controls are set for a new entry: everything is
            ' editable and Delete/Edit are off because there is nothing to delete or edit.
            TextboxX_chekadAll5.Enabled = True
            TextBoxX27.Enabled = True
            saveToolStripButton1.Enabled = True
            deleteToolStripButton1.Enabled = False
            editToolStripButton1.Enabled = False
            newToolStripButton1.Enabled = True
            TextBoxX19.Enabled = True
            ComboBox1.Enabled = True
            TextBoxX18.Enabled = True
            TextBoxX11.Enabled = True
            TextBoxX9.Enabled = True
            TextBoxX10.Enabled = True
            TextBoxX14.Enabled = True
            TextBoxX15.Enabled = True
            TextBoxX20.Enabled = True
            TextBoxX23.Enabled = True
            TextBoxX21.Enabled = True
            TextBoxX22.Enabled = True
            TextBoxX12.Enabled = True
            TextBoxX13.Enabled = True
            TextBoxX16.Enabled = True
            TextBoxX17.Enabled = True
            TextBoxX24.Enabled = True
            TextBoxX25.Enabled = True
        End If
    End Sub

    Private Sub TextboxX_fensaroAll5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll5.TextChanged

        Dim dt5 As New DataTable
        ' Val turns non-numeric text into 0 before it is used as the code_makhfi key. The column
        ' order here fixes the indexes read below, with tarikh_ejra last at index 18.
        dt5 = objDbfunctions.FunQry("SELECT code_shenasai,noe_edare,darsad_a1,darsad_a2,darsad_b1,darsad_b2,darsad_c1,darsad_c2,darsad_d1,darsad_d2,mablag_a1,mablag_a2,mablag_b1,mablag_b2,mablag_c1,mablag_c2,mablag_d1,mablag_d2,tarikh_ejra from p_khadamat_darmani where code_makhfi='" & Val(TextboxX_chekadAll5.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt5.Rows.Count > 0 Then
            ' Indexes 2–9 are the darsad columns and 10–17 the mablag columns, which is what makes
            ' the pairs in set_sabt_edit_khadamat_darmani line up.
            TextBoxX27.Text = Trim(dt5.Rows(0)(18).ToString)
            TextBoxX19.Text = Trim(dt5.Rows(0)(0).ToString)
            ComboBox1.Text = Trim(dt5.Rows(0)(1).ToString)
            TextBoxX18.Text = Trim(dt5.Rows(0)(2).ToString)
            TextBoxX11.Text = Trim(dt5.Rows(0)(3).ToString)
            TextBoxX9.Text = Trim(dt5.Rows(0)(4).ToString)
            TextBoxX10.Text = Trim(dt5.Rows(0)(5).ToString)
            TextBoxX14.Text = Trim(dt5.Rows(0)(6).ToString)
            TextBoxX15.Text = Trim(dt5.Rows(0)(7).ToString)
            TextBoxX20.Text = Trim(dt5.Rows(0)(8).ToString)
            TextBoxX23.Text = Trim(dt5.Rows(0)(9).ToString)
            TextBoxX21.Text = Trim(dt5.Rows(0)(10).ToString)
            TextBoxX22.Text = Trim(dt5.Rows(0)(11).ToString)
            TextBoxX12.Text = Trim(dt5.Rows(0)(12).ToString)
            TextBoxX13.Text = Trim(dt5.Rows(0)(13).ToString)
            TextBoxX16.Text = Trim(dt5.Rows(0)(14).ToString)
            TextBoxX17.Text = Trim(dt5.Rows(0)(15).ToString)
            TextBoxX24.Text = Trim(dt5.Rows(0)(16).ToString)
            TextBoxX25.Text = Trim(dt5.Rows(0)(17).ToString)
            ' The date box is filled first, so this state check reads the newly loaded date.
            set_sabt_khadamat_darmani()
        Else
            TextBoxX27.Clear()
            ' This runs after the date is cleared, so the lookup inside uses the emptied date.
            set_sabt_khadamat_darmani()
            TextBoxX19.Clear()
            ' This assumes ComboBox1 has at least one item; setting index 0 on an empty list
            ' throws.
            ComboBox1.SelectedIndex = 0
            TextBoxX18.Clear()
            TextBoxX11.Clear()
            TextBoxX9.Clear()
            TextBoxX10.Clear()
            TextBoxX14.Clear()
            TextBoxX15.Clear()
            TextBoxX20.Clear()
            TextBoxX23.Clear()
            TextBoxX21.Clear()
            TextBoxX22.Clear()
            TextBoxX12.Clear()
            TextBoxX13.Clear()
            TextBoxX16.Clear()
            TextBoxX17.Clear()
            TextBoxX24.Clear()
            TextBoxX25.Clear()
        End If
        ' Any code below 1, including text that Val reads as 0, is removed from the box.
        If Val(TextboxX_chekadAll5.Text) < 1 Then
            TextboxX_chekadAll5.Clear()
        Else

        End If
    End Sub
    ''' <summary>
    ''' Loads the record behind DataGridView4's current row, where cell 0 holds the execution date
    ''' and cell 7 the code.
    ''' </summary>
    Private Sub dg4_select()
        ' While editing, the code box is disabled, so grid clicks and keys cannot swap the record
        ' being edited.
        If TextboxX_chekadAll5.Enabled = False Then Exit Sub
        Try
            ' The date is checked against the table first, so a row deleted by another user resets
            ' the form instead of loading.
            dt = objDbfunctions.FunQry("select tarikh_ejra FROM p_khadamat_darmani where tarikh_ejra = '" & Replace(Trim(DataGridView4.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_khadamat_darmani()
            Else
                ' Setting the code raises TextboxX_fensaroAll5_TextChanged, which does the actual
                ' loading.
                Me.TextboxX_chekadAll5.Text = Trim(DataGridView4.CurrentRow.Cells(7).Value.ToString)
                ' Any exception in the block is caught and ignored, so a click with no current row
                ' does nothing.
                DataGridView4.CurrentRow.Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg4_select()
    End Sub

    ''' <summary>
    ''' Runs on every key release in the grid, so arrow-key moves load the newly current row.
    ''' </summary>
    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg4_select()
    End Sub

    Private Sub TextBoxX27_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX27.KeyDown
        ' Enter or Down moves on only when controle_tarikh_system accepts the date; otherwise
        ' focus stays on the date box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim c As String = Trim(TextBoxX27.Text)
            If DateFunction.controle_tarikh_system(c, "اجرا") Then
                TextBoxX19.Focus()
            Else
                TextBoxX27.Focus()
            End If
        End If
    End Sub
    Private Sub Textboxx19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX19.KeyDown
        ' F5 and F4 are marked handled and return at once, so deleting or saving never also moves
        ' the focus.
        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            delete_khadamat_darmani()
            Exit Sub
        End If
        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            sabt_khadamat_darmani()
            Exit Sub
        End If
        If e.KeyCode = Keys.Up Then
            TextBoxX27.Focus()
        End If
        ' Enter is marked handled so the text box does not process it before focus moves to
        ' ComboBox1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            ComboBox1.Focus()
        End If


    End Sub
End Class
