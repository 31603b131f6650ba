' Maintains rows of p_av_moarefi_taahodat within the scope given by code_a, code_sh, code_b,
' code_da and code_dy. The loaded record's name in TextBox2.Tag is the key for delete, edit and
' state queries, and each name goes through SqlText before it is joined into SQL.
' set_sabt_taahodat and set_sabt_edit_taahodat decide which toolbar buttons and fields are enabled
' from the stored sabt, flag and olaviat values. edit_taahodat and delete_taahodat coordinate with
' other users through FrmFlag rows keyed by the form name plus "_1". KeyDown handlers move focus
' through the name, type, account code and TextBoxX9 fields, opening selection dialogs when a
' field is empty.
Imports calriro
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escapes a value for a quoted SQL literal by doubling each single quote, so a'b becomes a''b.
    ''' Nothing becomes an empty string, so callers can concatenate without a null check.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then Return ""
        Return value.Replace("'", "''")
    End Function

    Private Sub delete_taahodat()
        ' Returns silently when the delete button is disabled, so the routine follows the button
        ' state however it is invoked.
        If Me.deleteToolStripButton.Enabled = False Then Exit Sub
        ' Confirms the row still exists in the current scope before asking anything. Tag is used
        ' rather than Text, so a retyped name does not change which row is targeted.
        dt = objDbfunctions.FunQry("SELECT name_taahodat FROM p_av_moarefi_taahodat where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
           "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "تعهدات  " & Trim(Me.TextBox2.Tag) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' delete_chek runs both before and after the confirmation prompt, so a condition that
        ' changes while the dialog is open still blocks the delete.
        If Me.delete_chek() = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        If Me.delete_chek() = False Then Exit Sub
        Try
            ' Deletes the main row first, then its rows in p_taahodat_estekhdam_hesab, then this
            ' user's FrmFlag marker, and finally resets the form. Any exception stops the sequence
            ' at that point and is reported as the record being in use.
            objDbfunctions.FunQry("delete from p_av_moarefi_taahodat where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
            "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete from p_taahodat_estekhdam_hesab where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
            "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The marker row goes through FunQry_sys, the same function edit_taahodat uses to
            ' insert it, and matches on this user's code_karbar and salmali '0'.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar=" & code_karbar & " and code =N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Me.reset_taahodat()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub edit_taahodat()
        If Me.editToolStripButton.Enabled = False Then Exit Sub
        ' The typed name must be non-blank before any database work, even though the lookups below
        ' key on Tag.
        If Trim(Me.TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام تعهدات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT name_taahodat FROM p_av_moarefi_taahodat where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
           "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' A missing row means another user deleted it, so the form is reset instead of editing
        ' stale data.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.reset_taahodat()
            Exit Sub
        End If
        ' Looks for another user's open-edit marker on this record. CodeKarbar <> code_karbar
        ' leaves out the current user's own marker, so it does not block them, and the first row's
        ' NameKarbar is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & code_karbar & " and code =N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        ' Repeated after the confirmation because another user may have opened the record while
        ' the dialog was waiting.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & code_karbar & " and code =N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Writes the current user's marker, which the checks above will find in other users'
        ' sessions and which delete_taahodat removes.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_1',N'" & SqlText(Trim(Me.TextBox2.Tag)) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

        ' Stores the row with sabt='0' and flag='1' before the form switches to edit mode.
        objDbfunctions.FunQry("update p_av_moarefi_taahodat set sabt='0',flag='1' where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
           "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Me.set_sabt_edit_taahodat()
        Me.TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Puts the form into edit mode and then narrows what may change. After ComboBox6 is first set,
    ''' later steps only disable TextBox2, ComboBox6 and the delete button, so the strictest rule
    ''' wins.
    ''' </summary>
    Private Sub set_sabt_edit_taahodat()
        Me.SaveToolStripButton.Enabled = True
        Me.deleteToolStripButton.Enabled = True
        Me.editToolStripButton.Enabled = False
        Me.NewToolStripButton.Enabled = False
        Me.TextBox2.Enabled = True
        Me.Ch1.Enabled = True

        ' The type combo stays editable only while p_av_taahodat_khososiat has no row for this
        ' name.
        dt = objDbfunctions.FunQry("select name_taahodat,olaviat from p_av_taahodat_khososiat where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
           "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Me.ComboBox6.Enabled = True
        Else
            Me.ComboBox6.Enabled = False
        End If

        Me.TextBoxX3.Enabled = True
        Me.TextBoxX9.Enabled = True
        ' TextBoxX3 and TextBoxX9 are already enabled above, so this branch only decides ButtonX8,
        ' which is usable exactly when Ch1 is checked.
        If Me.Ch1.Checked = False Then
            Me.TextBoxX3.Enabled = True
            Me.TextBoxX9.Enabled = True
            Me.ButtonX8.Enabled = False
        Else
            Me.ButtonX8.Enabled = True
        End If

        Dim v As Double
        dt = objDbfunctions.FunQry("select name_taahodat,olaviat from p_av_moarefi_taahodat where name_taahodat=N'" & SqlText(Trim(Me.TextBox2.Tag)) & "' " & _
           "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
        Try
            ' Val reads the olaviat text leniently. For example, olaviat 3 gives v = 3 and locks
            ' delete, name and type, while 7 leaves them alone. If no row is found, Rows(0) throws
            ' and the empty catch keeps the enabled state as it is.
            v = Val(dt.Rows(0).Item(1).ToString)
            If v < 5 Then
                Me.deleteToolStripButton.Enabled = False
                Me.TextBox2.Enabled = False
                Me.ComboBox6.Enabled = False
            End If
        Catch ex As Exception

        End Try

        ' Either failing Edit_Enable or a True result from amel_in_mohasebat locks the name and
        ' type, even when olaviat allowed them.
        If MyRecord.Edit_Enable("p_av_moarefi_taahodat", Trim(Me.TextBox2.Tag), False) = False Or amel_in_mohasebat(Trim(Me.TextBox2.Tag), "taahodat", False) = True Then
            Me.TextBox2.Enabled = False
            Me.ComboBox6.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Checking Ch1 switches to the ButtonX8 path. It clears the code fields and zeroes the shared
    ''' code_t2, code_t, code_m, code_k and code_g values, so no earlier account selection survives.
    ''' Unchecking only re-enables typing and disables ButtonX8, without restoring anything.
    ''' </summary>
    Private Sub Ch1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Ch1.CheckedChanged
        If Me.Ch1.Checked = True Then
            Me.TextBoxX3.Clear()
            code_t2 = 0
            code_t = 0
            code_m = 0
            code_k = 0
            code_g = 0
            Me.TextBoxX3.Clear()
            Me.TextBoxX2.Clear()
            Me.TextBoxX3.Enabled = False
            Me.ButtonX8.Enabled = True
        Else
            Me.TextBoxX3.Enabled = True
            Me.ButtonX8.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Chooses the form state from the row matching the typed name in Text. A stored row with sabt
    ''' or flag true is shown read-only with only Edit and New usable. A stored row with neither set
    ''' goes to edit mode, and a name with no row is treated as a new entry with Save enabled and
    ''' Delete and Edit disabled.
    ''' </summary>
    Private Sub set_sabt_taahodat()
        dt = objDbfunctions.FunQry("SELECT sabt,flag,olaviat FROM p_av_moarefi_taahodat where name_taahodat =N'" & SqlText(Trim(Me.TextBox2.Text)) & "' " & _
            "     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                Me.TextBox2.Enabled = False
                Me.ComboBox6.Enabled = False
                Me.TextBoxX3.Enabled = False
                Me.TextBoxX9.Enabled = False
                Me.SaveToolStripButton.Enabled = False
                Me.deleteToolStripButton.Enabled = False
                Me.editToolStripButton.Enabled = True
                Me.Ch1.Enabled = False
                Me.NewToolStripButton.Enabled = True
            Else
                Me.set_sabt_edit_taahodat()
            End If
        Else
            Me.SaveToolStripButton.Enabled = True
            Me.deleteToolStripButton.Enabled = False
            Me.editToolStripButton.Enabled = False
            Me.NewToolStripButton.Enabled = True
            Me.TextBox2.Enabled = True
            Me.ComboBox6.Enabled = True
            Me.TextBoxX3.Enabled = True
            Me.TextBoxX9.Enabled = True
            Me.Ch1.Enabled = True

        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter or Down moves to the next enabled field: the type combo, then the account code,
        ' then TextBoxX9. Only in the last case does F1_Frm_Sazeman open, with frm_name set first
        ' and the dialog disposed once it closes. A blank name keeps focus here and shows an
        ' error.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then 'enter 'down 
            If Trim(Me.TextBox2.Text) <> "" Then
                e.Handled = True
                If Me.ComboBox6.Enabled = True Then
                    Me.ComboBox6.Focus()
                ElseIf Me.TextBoxX3.Enabled = True Then
                    Me.TextBoxX3.Focus()
                ElseIf Me.TextBoxX9.Enabled = True Then
                    Me.TextBoxX9.Focus()
                    F1_Frm_Sazeman.frm_name = "form_av_taahodat"
                    F1_Frm_Sazeman.ShowDialog()
                    F1_Frm_Sazeman.Dispose()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام تعهدات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBox2.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        ' Enter or Left moves forward and Right goes back to the name. An empty type keeps focus
        ' here with an error.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then ' enter 'left 
            e.Handled = True
            If Trim(Me.ComboBox6.Text) <> "" Then

                If Me.TextBoxX3.Enabled = True Then

                    Me.TextBoxX3.Focus()
                    ' The account selector opens automatically only when TextBoxX3 is still empty,
                    ' with active_form set before the modal dialog is shown.
                    If Me.TextBoxX3.Text = "" Then
                        Form_entakhab_hasab_asli_vabaste12.active_form = "D_Frm_Av_marefi_Taahodat_karfarma"
                        Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                        Form_entakhab_hasab_asli_vabaste12.Dispose()
                    End If

                Else
                    ' When the account code is disabled, focus skips to TextBoxX9, and its
                    ' selector opens only if that field is blank.
                    Me.TextBoxX9.Focus()
                    If Trim(Me.TextBoxX9.Text) = "" Then
                        F1_Frm_Sazeman.frm_name = "form_av_taahodat"
                        F1_Frm_Sazeman.ShowDialog()
                        F1_Frm_Sazeman.Dispose()
                    End If
                End If

            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع تعهدات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.ComboBox6.Focus()
            End If
        End If
        If e.KeyCode = Keys.Right Then ' right
            e.Handled = True
            Me.TextBox2.Focus()
        End If

    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' Sets TextBoxX3.Tag to 1 when the key code maps to a digit character. Keys.D5 has code 53
        ' and Chr(53) is "5", so it counts, whereas NumPad5 (code 101) gives "e" and does not.
        If Not IsNumeric(Chr(e.KeyCode)) = False Then
            Me.TextBoxX3.Tag = 1
        End If

        If e.KeyCode = Keys.Up Then '  up  
            e.Handled = True
            Me.ComboBox6.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then ' enter 'down 
            ' A filled account code moves on to TextBoxX9 and opens F1_Frm_Sazeman only if that
            ' field is still blank. An empty one shows an error and keeps focus.
            If Trim(Me.TextBoxX3.Text) <> "" Then
                Me.TextBoxX9.Focus()
                If Trim(Me.TextBoxX9.Text) = "" Then
                    F1_Frm_Sazeman.frm_name = "form_av_taahodat"
                    F1_Frm_Sazeman.ShowDialog()
                    F1_Frm_Sazeman.Dispose()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBoxX3.Focus()
            End If
        End If

        ' F1 always opens the account selector. With an empty field, Enter or Down also opens it,
        ' right after the error message from the branch above.
        If e.KeyCode = Keys.F1 Or ((Trim(Me.TextBoxX3.Text) = "") And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter)) Then ' f1
            Form_entakhab_hasab_asli_vabaste12.active_form = "D_Frm_Av_marefi_Taahodat_karfarma"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If
    End Sub
End Class
