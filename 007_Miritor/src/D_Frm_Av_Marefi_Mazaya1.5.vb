' Handles editing of one mazaya record on this form. edit_mazaya checks that no other user holds
' the record in FrmFlagShow, asks for confirmation, writes a lock row to FrmFlag, and marks the
' p_av_moarefi_mazaya row as being edited. It then hands off to set_sabt_edit_mazaya.
' set_sabt_mazaya chooses between a read-only view, the edit state and a blank new-entry state
' from the stored sabt and flag values. Every query filters by the form-level code_a, code_sh,
' code_b, code_da and code_dy values and finds the record by its name. The KeyDown handlers move
' focus from TextBox2 to ComboBox4, then TextBoxX3, then ButtonX4, and open the
' Form_entakhab_hasab_asli_vabaste12 dialog when TextBoxX3 is blank.
Imports fensaro
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

#Region "    "
    ''' <summary>
    ''' Enters edit mode for the record named by TextBox2.Tag, the stored name, so text already
    ''' typed into TextBox2 does not change which row is locked or updated.
    ''' </summary>
    Private Sub edit_mazaya()
        ' When the Edit button is off, a call from any shortcut does nothing.
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام مزایا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()

        Else
            ' Looks for an open-record flag held by a different user (CodeKarbar <> code_karbar)
            ' on the same form key (Name & "_1"), record name and org codes, so the current user's
            ' own flags never block. Doubling quotes keeps a name such as O'Brien inside the
            ' N'...' literal.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else

                ' Answering No leaves the record untouched and writes no lock.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If
                ' The same check runs again after the dialog, because another user may have opened
                ' the record while the question was showing.
                dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    ' Records the current user's hold on the record, so other sessions hit the
                    ' check above.
                    objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_1',N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
                    ' sabt='0' and flag='1' mark the row as being edited. set_sabt_mazaya shows a
                    ' row read-only when either sabt or flag is true.
                    objDbfunctions.FunQry("update p_av_moarefi_mazaya set sabt='0',flag='1' where name_mazaya=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    set_sabt_edit_mazaya()
                    TextBox2.Focus()
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' Starts by enabling the editing controls. The later checks on name, type and delete can only
    ''' switch them off again, so they must stay after the enabling lines.
    ''' </summary>
    Private Sub set_sabt_edit_mazaya()
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        Ch1.Enabled = True
        TextBox2.Enabled = True
        ' The type in ComboBox4 can change only while p_av_mazaya_khososiat has no rows for this
        ' name.
        dt = objDbfunctions.FunQry("select name_mazaya from p_av_mazaya_khososiat where name_mazaya = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ComboBox4.Enabled = True
        Else
            ComboBox4.Enabled = False
        End If
        TextBoxX3.Enabled = True
        ' Unlike the other queries here, this one matches by TextBox2.Text. It finds the stored
        ' row only while the text still equals the stored name.
        dt = objDbfunctions.FunQry("SELECT SysFensaro from p_av_moarefi_mazaya where name_mazaya =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item(0)) Then
            ' A SysFensaro item cannot be renamed, deleted or retyped. The user's own items hold
            ' NULL there.
            If dt.Rows(0).Item(0) = True Then
                deleteToolStripButton.Enabled = False
                TextBox2.Enabled = False
                ComboBox4.Enabled = False
            End If
        End If
        ' An Edit_Enable result of False, or an amel_in_mohasebat result of True, freezes the name
        ' and type but keeps Save and Delete.
        If MyRecord.Edit_Enable("p_av_moarefi_mazaya", Trim(TextBox2.Tag), False) = False Or amel_in_mohasebat(Trim(TextBox2.Tag), "mazaya", False) = True Then
            TextBox2.Enabled = False
            ComboBox4.Enabled = False
        End If
        ' These four fixed names are also barred from rename, retype and delete.
        If TextBox2.Text.Trim = "رند کردن حقوق" Or TextBox2.Text.Trim = "ماموریت با بیتوته" Or TextBox2.Text.Trim = "ماموریت بدون بیتوته" Or TextBox2.Text.Trim = "هزینه سفر" Then
            TextBox2.Enabled = False
            ComboBox4.Enabled = False
            deleteToolStripButton.Enabled = False
        End If
        ' With Ch1 unchecked, ButtonX8 is off and TextBoxX3 is on. With Ch1 checked, ButtonX8 is
        ' on and TextBoxX3 keeps its earlier state.
        If Ch1.Checked = False Then

            TextBoxX3.Enabled = True
            ButtonX8.Enabled = False
        Else
            ButtonX8.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Picks the form state for the name in TextBox2.Text: read-only, edit, or new entry when no
    ''' row exists.
    ''' </summary>
    Private Sub set_sabt_mazaya()
        dt = objDbfunctions.FunQry("SELECT sabt,flag,olaviat FROM p_av_moarefi_mazaya where name_mazaya =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A true sabt or flag shows the record read-only, with only Edit and New available.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox2.Enabled = False
                ComboBox4.Enabled = False
                TextBoxX3.Enabled = False
                Ch1.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                ' Val of the olaviat text gives 0 for NULL or non-numeric text, so only a value of
                ' exactly 8 also removes Edit. For example, "8" turns Edit off and "" leaves it
                ' on.
                If Val(dt.Rows(0).Item(2).ToString) = 8 Then editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = True

            Else
                ' When both values are false, the form goes straight to edit mode without taking a
                ' lock.
                set_sabt_edit_mazaya()
            End If
        Else
            ' No row has this name, so the form enters new-entry state, with Delete and Edit off
            ' because nothing is stored yet.
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
            ComboBox4.Enabled = True
            If Ch1.Checked = False Then
                TextBoxX3.Enabled = True
                ButtonX8.Enabled = False
            Else
                ButtonX8.Enabled = True

            End If
            Ch1.Enabled = True
            TextBoxX3.Enabled = True
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Enter or Down moves forward only when the name is not blank. Focus skips ComboBox4 when it
    ''' is locked.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                If ComboBox4.Enabled = True Then
                    ComboBox4.Focus()
                Else
                    ButtonX4.Focus()
                End If

            Else
                Pmsgbox.ShowMessage(1, "لطفا نام مزایا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        ' In this field Left acts as forward and Right as back. Setting Handled stops the combo
        ' from also acting on the key.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If Trim(ComboBox4.Text) <> "" Then
                If TextBoxX3.Enabled = True Then
                    TextBoxX3.Focus()
                    If TextBoxX3.Text = "" Then
                        ' active_form tells the dialog which form called it. Disposing it after
                        ' the modal closes makes My.Forms build a fresh instance next time.
                        My.Forms.Form_entakhab_hasab_asli_vabaste12.active_form = "D_Frm_Av_Marefi_Mazaya"
                        My.Forms.Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                        My.Forms.Form_entakhab_hasab_asli_vabaste12.Dispose()
                    End If
                Else
                    ButtonX4.Focus()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع مزایا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' Chr of the KeyCode is a digit only for the top-row keys 0 to 9 (codes 48 to 57), and
        ' those set Tag to 1. Numpad keys map to other characters and leave Tag unchanged.
        If IsNumeric(Chr(e.KeyCode)) Then
            TextBoxX3.Tag = 1
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX3.Text) <> "" Then
                ButtonX4.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
            End If
        End If
        ' VB's And binds tighter than Or, so this reads F1 Or (blank And (Down Or Enter)). With a
        ' blank field, Enter first shows the error above and then opens the dialog.
        If e.KeyCode = Keys.F1 Or Trim(TextBoxX3.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            My.Forms.Form_entakhab_hasab_asli_vabaste12.active_form = "D_Frm_Av_Marefi_Mazaya"
            My.Forms.Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            My.Forms.Form_entakhab_hasab_asli_vabaste12.Dispose()

        End If
    End Sub

End Class
