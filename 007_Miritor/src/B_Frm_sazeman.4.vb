' Deletes, opens for editing and loads p_sazeman records for the code typed in
' TextboxX_fensaroAll7. Every query is limited by the five set_data values code_a, code_sh,
' code_b, code_da and code_dy. Typing a code raises the TextChanged handler, which fills the
' fields from p_sazeman_show and then calls set_sabt_sazeman to choose read-only, edit or
' new-record control states. edit_sazeman coordinates users through FrmFlag rows, read back
' through FrmFlagShow and tagged with the form name plus "_1". It adds the current user's row
' before opening the record, and delete_sazeman removes that row after deleting. The shared field
' dt is overwritten by each query in turn.
Imports DevComponents.DotNetBar.Controls
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletion runs in this order: a non-empty code, a record in the current scope,
    ''' delete_sazeman_chek, the user's confirmation, delete_sazeman_chek again, then the delete.
    ''' Any failing step stops the method before anything is written.
    ''' </summary>
    Private Sub delete_sazeman()

        If Trim(TextboxX_fensaroAll7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll7.Focus()
            Exit Sub
        Else
            ' Val turns the typed text into a number before it goes into the query, so "007"
            ' matches code 7 and "12ab" matches 12.
            dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman ='" & Val(TextboxX_fensaroAll7.Text) & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                       " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then

                Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            ' delete_sazeman_chek must return True for the deletion to go on.
            If Not delete_sazeman_chek() Then Exit Sub

            ' ShowMessage returns 7 (DialogResult.No) when the user answers No, and the method
            ' then leaves without deleting.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = 7 Then Exit Sub
            ' The check runs a second time after the dialog closes, so the delete goes ahead only
            ' if the check still passes after the user answers.
            If Not delete_sazeman_chek() Then Exit Sub
            Try
                ' Any exception from this delete, or from the steps after it in the Try, ends in
                ' the catch's "in use, cannot delete" message, and reset_sazeman is skipped.
                objDbfunctions.FunQry("delete from p_sazeman where code_sazeman='" & Val(TextboxX_fensaroAll7.Text) & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                      " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)


                ' This removes only the current user's FrmFlag row for this code, which is the row
                ' edit_sazeman inserts. Rows from other users stay in place.
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & CStr(Me.Name.Trim) & "_1'  and  " & _
                                              " CodeKarbar =" & CStr(code_karbar) & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & CStr(set_data.code_a) & "' " & _
                                          " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
                ' reset_sazeman runs only after both deletes succeed.
                reset_sazeman()
            Catch ex As Exception

                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Opens an existing record for editing. The record must still exist, and no other user may
    ''' hold a FrmFlagShow row for the same form tag, code and scope. The check runs both before and
    ''' after the confirmation dialog.
    ''' </summary>
    Private Sub edit_sazeman()
        If Trim(TextboxX_fensaroAll7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll7.Focus()
            Exit Sub
        Else

            dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman ='" & Val(TextboxX_fensaroAll7.Text) & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                       " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

            ' No row means the record disappeared after it was loaded. The message reports it as
            ' deleted by another user, and the form is reset.
            If dt.Rows.Count < 1 Then

                Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Call reset_sazeman()

            ElseIf Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                ' CodeKarbar <> code_karbar looks only for other users' rows. The current user's
                ' own earlier row does not block the edit.
                dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & CStr(Me.Name.Trim) & "_1'  and  " & _
                                              " CodeKarbar <>" & CStr(code_karbar) & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & CStr(set_data.code_a) & "' " & _
                                              " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
                If (dt.Rows.Count > 0) Then
                    ' The blocking user's name comes from the NameKarbar column of the first
                    ' matching row.
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = 7 Then Exit Sub
                    dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & CStr(Me.Name.Trim) & "_1'  and  " & _
                                              " CodeKarbar <>" & CStr(code_karbar) & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & CStr(set_data.code_a) & "' " & _
                                              " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
                    If (dt.Rows.Count > 0) Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Else
                        ' The current user's row is written before p_sazeman is updated, so a
                        ' second user running edit_sazeman for this code is stopped at the
                        ' FrmFlagShow check. This assumes FrmFlagShow reflects FrmFlag.
                        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & CStr(code_karbar) & "','" & CStr(Me.Name.Trim) & "_1','" & Val(TextboxX_fensaroAll7.Text) & "','0','" & CStr(set_data.code_a) & "','" & CStr(set_data.code_sh) & "','" & CStr(set_data.code_b) & "','" & CStr(set_data.code_da) & "','" & CStr(set_data.code_dy) & "')", ClsFunction.DataType.DataTable)

                        ' This clears sabt and sets flag on the stored record. The controls are
                        ' then switched straight into edit state rather than through
                        ' set_sabt_sazeman.
                        objDbfunctions.FunQry("update p_sazeman set sabt='0',flag='1' where code_sazeman='" & Val(TextboxX_fensaroAll7.Text) & "' " & _
                                              " and code_a='" & CStr(set_data.code_a) & "' " & _
                                          " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
                        ' Enables the editing fields and Save/Delete, and disables Edit, New and
                        ' the code box.
                        set_sabt_edit_sazeman()
                        TextboxX_fensaroAll8.Focus()
                        ' This lookup uses Val like the p_sazeman lookups, so "007" is matched as 7.
                        Dim codee As String = CStr(Val(Me.TextboxX_fensaroAll7.Text))
                        ' Each branch of the UNION looks for the code in another table, within the
                        ' same five-value scope. In the last branch, AND binds tighter than OR, so
                        ' every OR group carries its own full scope filter. A row in any group
                        ' counts as a match.
                        Dim cmdstr = " select code_sazeman as code_sazeman from p_av_moarefi_kosorat where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_sazeman as code_sazeman from p_av_moarefi_taahodat where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_sazeman as code_sazeman from p_av_moarefi_vam where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_sazeman as code_sazeman from p_bank where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_sazeman as code_sazeman from p_ep_Bank where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_sazeman as code_sazeman from p_etelaate_maliat where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_sazeman as code_sazeman from p_kargah where code_sazeman='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "union  select code_bimedarmani as code_sazeman from p_Ev_Ahkam_Sayer where code_bimedarmani='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "or code_bimebazneshastagi='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "or code_bimedana='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   " & _
                                           "or code_bimealborz='" & codee & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                           " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  "

                        ' The query returns one row for each distinct matching value across all
                        ' tables, or no rows if the code is used nowhere.
                        dt = objDbfunctions.FunQry(cmdstr, ClsFunction.DataType.DataTable)


                        ' When the code is referenced elsewhere, the code box, ComboBox1 and
                        ' CheckBox1 stay locked even though set_sabt_edit_sazeman just enabled the
                        ' last two. Name, account number and TextBox3 stay editable.
                        If (dt.Rows.Count > 0) Then
                            TextboxX_fensaroAll7.Enabled = False
                            ComboBox1.Enabled = False
                            CheckBox1.Enabled = False
                        End If

                    End If
                End If
            End If

        End If
    End Sub
    ''' <summary>
    ''' This is the edit-mode control state, shared by edit_sazeman and by set_sabt_sazeman when
    ''' sabt and flag are both false. Save and Delete are on, Edit and New are off.
    ''' </summary>
    Private Sub set_sabt_edit_sazeman()
        TextboxX_fensaroAll7.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextboxX_fensaroAll8.Enabled = True
        TextboxX_fensaroAll3.Enabled = True

        CheckBox1.Enabled = True
        ComboBox1.Enabled = True

        TextBox3.Enabled = True


    End Sub
    ''' <summary>
    ''' Chooses one of three control states from the stored sabt and flag values of the typed code.
    ''' If either value is true, the form is read-only. If both are false, it is in edit mode. If
    ''' there is no row, it is in new-record mode.
    ''' </summary>
    Private Sub set_sabt_sazeman()

        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_sazeman where code_sazeman ='" & Val(TextboxX_fensaroAll7.Text) & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                   " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

        ' With no matching row, the code is treated as a new record, and the else branch enables
        ' entry and Save.
        If dt.Rows.Count > 0 Then

            ' The values are compared as Booleans, so a true value in either column, for example
            ' sabt = 1 and flag = 0, gives the read-only state, where only Edit and New are
            ' available.
            If (dt.Rows(0)(0) = True) Or (dt.Rows(0)(1) = True) Then
                TextboxX_fensaroAll7.Enabled = True
                TextboxX_fensaroAll8.Enabled = False
                TextboxX_fensaroAll3.Enabled = False
                ComboBox1.Enabled = False

                CheckBox1.Enabled = False
                TextBox3.Enabled = False


                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                ' Both flags are false, so the form goes into edit state.
                set_sabt_edit_sazeman()

            End If
        Else

            TextboxX_fensaroAll7.Enabled = True
            SaveToolStripButton.Enabled = True
            ' Delete and Edit stay off in new-record mode because there is no stored record to act
            ' on yet.
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True

            TextboxX_fensaroAll8.Enabled = True
            TextboxX_fensaroAll3.Enabled = True

            CheckBox1.Enabled = True
            ComboBox1.Enabled = True

            TextBox3.Enabled = True

        End If
    End Sub
    ''' <summary>
    ''' Runs on every change to the code text. It loads the fields for that code, or clears them,
    ''' then sets the control state. Text that Val reads as below 1 is cleared at the end.
    ''' </summary>
    Private Sub TextboxX_fensaroAll7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll7.TextChanged
        ' This reads from the view p_sazeman_show and not from p_sazeman, because it also needs
        ' the branch name and account number.
        dt = objDbfunctions.FunQry("SELECT name_sazeman,code_shobe,name_shobe,geyre_faal,noe,Shomarehesab from p_sazeman_show where code_sazeman='" & Val(TextboxX_fensaroAll7.Text) & "'  and code_a='" & CStr(set_data.code_a) & "' " & _
                                      " and code_sh='" & CStr(set_data.code_sh) & "' and code_b='" & CStr(set_data.code_b) & "' and code_da='" & CStr(set_data.code_da) & "' and code_dy='" & CStr(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_fensaroAll8.Text = Trim(dt.Rows(0)(0).ToString)
            ' code_shobe is a form-level value and not a control, so it keeps the branch code for
            ' use outside this handler. It is reset to 0 when no record is found.
            code_shobe = Val(dt.Rows(0)(1).ToString)
            TextBox3.Text = Trim(dt.Rows(0)(2).ToString)
            ' CBool turns the geyre_faal column into the checkbox state.
            CheckBox1.Checked = CBool(dt.Rows(0)(3))
            ComboBox1.Text = Trim(dt.Rows(0)(4).ToString)
            TextboxX_fensaroAll3.Text = Trim(dt.Rows(0)("Shomarehesab").ToString)
        Else
            ' A code above the current maximum is rejected. For example, if max_code_sazeman
            ' returns 12, typing 15 shows a message naming 12, and the box is cleared. Codes up to
            ' the maximum that have no record fall through to the clearing below.
            If Val(TextboxX_fensaroAll7.Text) > max_code_sazeman() Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_sazeman() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll7.Clear()
                TextboxX_fensaroAll7.Focus()
                Exit Sub
            End If
            ' When no record matches, the form is blanked for a new entry: the text fields are
            ' emptied, ComboBox1 goes back to its default entry, the checkbox is cleared, and
            ' code_shobe is set to 0.
            TextboxX_fensaroAll3.Clear()
            TextboxX_fensaroAll8.Clear()

            TextBox3.Clear()
            ComboBox1.Text = "هیچکدام"
            CheckBox1.Checked = False

            code_shobe = 0
        End If

        ' The control state is set after the fields are filled, so it matches the record just
        ' loaded, or the absence of one.
        set_sabt_sazeman()

        ' Val gives 0 for empty or non-numeric text such as "abc", so that text and "0" or
        ' negative codes are cleared here. set_sabt_sazeman has already run for that value.
        If Val(TextboxX_fensaroAll7.Text) < 1 Then
            TextboxX_fensaroAll7.Clear()
        Else

        End If

    End Sub

End Class
