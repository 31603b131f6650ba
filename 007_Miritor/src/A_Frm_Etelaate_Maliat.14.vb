' Handles the "raste" tab of the tax-information form: locking and opening a p_raste row for edit,
' switching toolbar and textbox states, looking up a code as it is typed, filtering the grid,
' keyboard navigation, and the guards run when the form closes. Every p_raste and lock query is
' scoped by the same five set_data keys (code_a, code_sh, code_b, code_da, code_dy), and results
' pass through the shared dt field. The grid filter is handed to dg_show_raste through the shared
' s1 field. Editing checks that the row still exists, that no other user holds a lock, and asks
' for confirmation. It then re-checks, inserts a lock row under this user, updates the row and
' switches the controls to edit mode.
Imports DevComponents.DotNetBar
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    'raste
    Private Sub edit_raste()
        ' A blank code stops the edit before any query runs.
        If Trim(TextboxX_fensaroAll5.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll5.Focus() : Exit Sub
        End If
        ' Val turns the text into a number before it is quoted, so "12abc" looks up code 12.
        dt = objDbfunctions.FunQry("SELECT code_raste FROM p_raste where code_raste ='" & Val(TextboxX_fensaroAll5.Text) & "'    and code_a='" & _
                                   set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' A row that is gone is reported as deleted by another user, and the tab is reset.
        If dt.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Call reset_raste() : Exit Sub
        End If

        ' A FrmFlagShow row under this form's name plus "_3", for the same code and keys but owned
        ' by a different CodeKarbar, blocks the edit. The message names that user from NameKarbar.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll5.Text) & " and salmali='0' and code_a='" & _
                                   set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Permission is checked here and again after the confirmation dialog, so a change made
        ' while the dialog was open is still caught.
        If Not MyRecord.Edit_Enable("p_raste", Trim(TextboxX_fensaroAll5.Text), True) Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If Not MyRecord.Edit_Enable("p_raste", Trim(TextboxX_fensaroAll5.Text), True) Then Exit Sub

        ' The lock check is repeated after the dialog, because another user may have opened the
        ' record while it was waiting for an answer.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll5.Text) & " and salmali='0' and code_a='" & _
           set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Records this user's lock in FrmFlag with the same form name, code and keys that the
        ' checks above filter on. Later edits by other users are refused while this lock exists.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_3','" & Val(TextboxX_fensaroAll5.Text) & "','0','" & _
             set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)

        ' Writes sabt '0' and flag '1' on the row before the controls switch to edit mode.
        objDbfunctions.FunQry("update p_raste set sabt='0',flag='1' where code_raste='" & Val(TextboxX_fensaroAll5.Text) & "'      and code_a='" & _
               set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        Call set_sabt_edit_raste()
        TextboxX_fensaroAll6.Focus()
    End Sub

    ''' <summary>
    ''' Edit mode: the code box is locked so the key cannot change mid-edit; save and delete are on,
    ''' edit and new are off, and the name box is editable.
    ''' </summary>
    Private Sub set_sabt_edit_raste()
        TextboxX_fensaroAll5.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextboxX_fensaroAll6.Enabled = True
    End Sub

    ''' <summary>
    ''' Derives the control state from the row's sabt and flag columns. If either is true, the tab
    ''' is in browse state: code editable, name locked, only edit and new enabled. If both are
    ''' false, the tab goes to edit state but the code box is left enabled. With no row, the tab is
    ''' in new-entry state: save, new and name enabled, delete and edit disabled.
    ''' </summary>
    Private Sub set_sabt_raste()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_raste where code_raste ='" & Val(TextboxX_fensaroAll5.Text) & "'    and code_a='" & _
        set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Example: sabt False with flag True still gives the browse state, because the test
            ' uses Or.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll5.Enabled = True
                TextboxX_fensaroAll6.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                Call set_sabt_edit_raste()
                TextboxX_fensaroAll5.Enabled = True
            End If
        Else
            TextboxX_fensaroAll5.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_fensaroAll6.Enabled = True
        End If
    End Sub



    ''' <summary>
    ''' Runs on every change of the code, so each keystroke queries p_raste and refreshes the name
    ''' and the control state.
    ''' </summary>
    Private Sub TextboxX_fensaroAll5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll5.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_raste from p_raste where code_raste='" & Val(TextboxX_fensaroAll5.Text) & "'      and code_a='" & _
        set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_fensaroAll6.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            ' An unknown code above the current maximum is rejected. For example, if
            ' max_code_raste() returns 7 and the user types 9, the message shows 7 and the box is
            ' cleared. An unknown code at or below the maximum just clears the name.
            If Val(TextboxX_fensaroAll5.Text) > max_code_raste() Then
                Call Pmsgbox.ShowMessage(1, "کد  " & max_code_raste() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll5.Clear() : TextboxX_fensaroAll5.Focus() : Exit Sub
            End If
            TextboxX_fensaroAll6.Clear()
        End If
        Call set_sabt_raste()
        ' Codes that evaluate below 1, such as "0" or letters (Val gives 0), are cleared. The
        ' clear raises this handler once more with empty text.
        If Val(TextboxX_fensaroAll5.Text) < 1 Then
            TextboxX_fensaroAll5.Clear()
        Else
        End If
    End Sub

    ''' <summary>
    ''' Clicking a grid cell loads the chosen row through dg_select.
    ''' </summary>
    Private Sub DataGridView5_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellClick
        Call dg_select()
    End Sub

    ''' <summary>
    ''' Arrow-key moves through the grid also load the row; the Right key jumps to the code search
    ''' box.
    ''' </summary>
    Private Sub DataGridView5_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView5.KeyUp
        Call dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Entering one search box clears the other, so only one filter is active. The clear re-runs
    ''' the other box's TextChanged, which resets s1 and refreshes the grid.
    ''' </summary>
    Private Sub TextBox5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.Enter
        TextBox6.Clear()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

        ' Filtering is ignored while the code box is disabled, which is the case in edit mode.
        If TextboxX_fensaroAll5.Enabled = False Then Exit Sub
        If Trim(TextBox5.Text) <> "" Then
            ' s1 is the filter fragment dg_show_raste appends to its query. Val means "1a" filters
            ' on '%1%', and pure letters filter on '%0%'.
            s1 = " and code_raste like N'%" & Val(TextBox5.Text) & "%' "
        Else
            s1 = ""
        End If
        Call dg_show_raste()
        ' Clearing the code box after each filter change returns the tab to its empty-entry state
        ' through that box's TextChanged.
        TextboxX_fensaroAll5.Clear()
    End Sub

    Private Sub TextBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter
        TextBox5.Clear()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged


        If TextboxX_fensaroAll5.Enabled = False Then Exit Sub
        If Trim(TextBox6.Text) <> "" Then
            ' Single quotes in the name are doubled before the condition is wrapped by
            ' toPersianSQL.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_raste like N'%" & Replace(Trim(TextBox6.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        Call dg_show_raste()
        TextboxX_fensaroAll5.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves focus into the grid and selects its first row. The empty Catch blocks swallow
    ''' the errors raised when there is no current row or no rows at all.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView5.CurrentRow.Selected = 0
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView5
            Try
                DataGridView5.CurrentCell = DataGridView5.Rows.Item(0).Cells(0)
                DataGridView5.Rows.Item(0).Selected = 1
            Catch ex As Exception

            End Try

        End If
        ' Left goes to the name search box; that box's Right key comes back here.
        If e.KeyCode = Keys.Left Then TextBox6.Focus()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView5.CurrentRow.Selected = 0
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView5
            Try
                DataGridView5.CurrentCell = DataGridView5.Rows.Item(0).Cells(0)
                DataGridView5.Rows.Item(0).Selected = 1
            Catch ex As Exception

            End Try

        End If
        If e.KeyCode = Keys.Right Then TextBox5.Focus()
    End Sub

    Private Sub TextboxX_fensaroAll5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll5.KeyDown

        ' Enter or Down moves from the code to the name field.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextboxX_fensaroAll6.Focus() : Exit Sub
        End If
    End Sub

    Private Sub TextboxX_fensaroAll6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll6.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_fensaroAll5.Focus()
        ' Enter or Down refuses a blank name; otherwise focus moves to the save button on the
        ' navigator.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_fensaroAll6.Text) = "" Then
                Call Pmsgbox.ShowMessage(1, "لطفا نام رسته را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll6.Focus() : Exit Sub
            End If
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select() : Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Returns False as soon as any of the listed fields holds non-blank text, and True only when
    ''' all of them are blank.
    ''' </summary>
    Private Function allow_exit() As Boolean
        allow_exit = True
        If Trim(TextboxX_fensaroAll7.Text) <> "" Or Trim(TextboxX_fensaroAll9.Text) <> "" Or Trim(TextboxX_fensaroAll8.Text) <> "" Or Trim(ComboBox1.Text) <> "" Or Trim(ComboBox2.Text) <> "" Or Trim(TextboxX_fensaroAll25.Text) <> "" Or Trim(TextboxX_fensaroAll10.Text) <> "" Or Trim(TextboxX_fensaroAll11.Text) <> "" Or Trim(TextboxX_fensaroAll12.Text) <> "" Or Trim(TextboxX_fensaroAll13.Text) <> "" Or _
         Trim(TextboxX_fensaroAll17.Text) <> "" Or Trim(TextboxX_fensaroAll18.Text) <> "" Or Trim(TextboxX_fensaroAll19.Text) <> "" Or Trim(TextboxX_fensaroAll20.Text) <> "" Or Trim(TextboxX_fensaroAll21.Text) <> "" Or Trim(TextboxX_fensaroAll22.Text) <> "" Or Trim(TextboxX_fensaroAll23.Text) <> "" Or Trim(TextboxX_fensaroAll24.Text) <> "" Then
            allow_exit = False
        End If
    End Function

    ''' <summary>
    ''' A disabled code box on any tab means a record there is open for edit, so closing is
    ''' cancelled. The checks run in order: TextboxX_fensaroAll26, TextboxX_fensaroAll7, the
    ''' unsaved-data prompt, TextboxX_fensaroAll1, then TextboxX_fensaroAll5.
    ''' </summary>
    Private Sub Form_etelaate_maliat_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If Not TextboxX_fensaroAll26.Enabled Then
            Call Pmsgbox.ShowMessage(1, "تاریخ اجرای " & Trim(TextBoxX27.Text) & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub

        End If
        If Not TextboxX_fensaroAll7.Enabled Then
            Call Pmsgbox.ShowMessage(1, "کد " & Trim(TextboxX_fensaroAll7.Text) & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True

            Exit Sub
        End If
        ' The discard prompt appears only when some field has text and CheckBox1 is enabled;
        ' answering No keeps the form open.
        If Not allow_exit() And CheckBox1.Enabled Then
            If Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است.در صورت تائید حذف خواهند شد ", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If


        If Not TextboxX_fensaroAll1.Enabled Then
            Call Pmsgbox.ShowMessage(1, "کد " & Trim(TextboxX_fensaroAll1.Text) & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True

            Exit Sub
        End If

        ' Only when the raste code box is enabled does closing copy the form's code_a to code_dy
        ' values back into set_data and reset the fiscal year from DateSalentekhabi.
        If Not TextboxX_fensaroAll5.Enabled Then
            Call Pmsgbox.ShowMessage(1, "کد " & Trim(TextboxX_fensaroAll5.Text) & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True

        Else
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(modPublic.DateSalentekhabi)

        End If
    End Sub

    Private Sub Form_etelaate_maliat_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is marked handled and does nothing else here. F2 resets only while New is enabled;
        ' F4 saves, F8 edits and F5 deletes.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If Not NewToolStripButton.Enabled Then Exit Sub
            reset()
        End If
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F5 Then delete()
    End Sub

    Private Sub reset()
        ' Picks the reset routine by the selected tab's name; a tab not listed here does nothing.
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                reset_etelaat()
            Case "TabItem2"
                reset_gorohe_maliati()

            Case "TabItem5"
                reset_raste()
            Case "TabItem3"
                reset_jadvale_maliati()
        End Select
    End Sub

    Private Sub sabt()
        ' Saving is allowed only while the save button is enabled, so F4 follows the same state
        ' rules as the toolbar.
        If Not SaveToolStripButton.Enabled Then Exit Sub
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                Call sabt_etelaat()
            Case "TabItem2"
                sabt_gorohe_maliati()

            Case "TabItem5"
                sabt_raste()
            Case "TabItem3"
                sabt_jadvale_maliati()
        End Select

    End Sub

End Class
