' Saves, deletes and edits rows of p_gorohe_maliati for the current set_data scope, and enables
' the form's controls to match a row's state. TextboxX_fensaroAll1 holds the code and
' TextboxX_fensaroAll2 the name, and every statement filters on or writes the five set_data codes.
' Most query results pass through the form-level dt field. Editing takes two steps:
' edit_gorohe_maliati adds a FrmFlag row for the current user and marks the row sabt=0, flag=1,
' then sabt_gorohe_maliati writes the row back with sabt=1, flag=0 and deletes that FrmFlag row.
' Other users see the lock through FrmFlagShow and are refused, while set_sabt_gorohe_maliati
' reads sabt and flag to choose which buttons and boxes are enabled.
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Requires a name and rejects a name already used by another code in the same scope. It then
    ''' inserts the row if the code does not exist yet, or updates it if it does. Afterward it
    ''' releases this user's edit lock and resets the form.
    ''' </summary>
    Private Sub sabt_gorohe_maliati()
        If Trim(TextboxX_fensaroAll2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام گروه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll2.Focus()
            Exit Sub
        End If

        ' Single quotes in the name are doubled so they stay inside the literal. The
        ' code_gorohe_maliati <> filter excludes the record's own row, so re-saving code 5 under
        ' its current name is not counted as a duplicate.
        dt = objDbfunctions.FunQry("SELECT name_gorohe_maliati FROM p_gorohe_maliati where name_gorohe_maliati =N'" & Replace(Trim(TextboxX_fensaroAll2.Text), "'", "''") & "' and code_gorohe_maliati <> '" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "گروه مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll2.Focus()
            Exit Sub
        End If

        ' The confirmation dialog is modal, so the duplicate query below is run again after the
        ' user answers. A matching name saved while the dialog was open is still rejected.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT name_gorohe_maliati FROM p_gorohe_maliati where name_gorohe_maliati =N'" & Replace(Trim(TextboxX_fensaroAll2.Text), "'", "''") & "' and code_gorohe_maliati <> '" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "گروه مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll2.Focus()
            Exit Sub
        End If

        ' Val reads only the leading numeric part, so "12abc" gives 12 and an empty box gives 0.
        ' CInt throws if the value is outside Integer range.
        Dim _code_gorohe_maliati As Integer = CInt(Val(TextboxX_fensaroAll1.Text))
        ' Whether this lookup finds a row decides between the insert branch and the update branch
        ' below.
        dt = objDbfunctions.FunQry("SELECT code_gorohe_maliati FROM p_gorohe_maliati where code_gorohe_maliati ='" & _code_gorohe_maliati & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim cmd As SqlClient.SqlCommand = New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' No row exists, so the code is inserted as typed. For example, a typed 7 with no row 7 is
        ' stored as 7. Only a blank code box takes a new code from max_code_gorohe_maliati.
        If dt.Rows.Count < 1 Then
            If Trim(TextboxX_fensaroAll1.Text) = "" Then
                _code_gorohe_maliati = max_code_gorohe_maliati()
            End If
            cmd.CommandText = "insert into p_gorohe_maliati(code_gorohe_maliati,name_gorohe_maliati,sabt,flag , " _
                & " code_a, code_sh, code_b, code_da, code_dy)values(@code_gorohe_maliati,@name_gorohe_maliati,@sabt,@flag , " _
                & " @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            ' Only the insert uses parameters for the code and the scope values. The update branch
            ' writes them into its WHERE text instead, so these are added in this branch only.
            cmd.Parameters.AddWithValue("@code_gorohe_maliati", _code_gorohe_maliati)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

        Else

            ' The update leaves the code and scope columns unchanged. It rewrites only the name,
            ' sabt and flag.
            cmd.CommandText = " update p_gorohe_maliati set flag=@flag,name_gorohe_maliati=@name_gorohe_maliati," & _
                              "sabt=@sabt where code_gorohe_maliati='" & Val(TextboxX_fensaroAll1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        End If
        ' These three parameters serve both branches. Setting sabt=1 and flag=0 marks the row as
        ' saved and not under edit, which set_sabt_gorohe_maliati later reads.
        cmd.Parameters.AddWithValue("@name_gorohe_maliati", Trim(TextboxX_fensaroAll2.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.ExecuteNonQuery()

        ' Removes the lock row that edit_gorohe_maliati inserted, keyed by this user, the form
        ' name plus "_2", the code and salmali '0'. When the code box was blank, Val gives 0, so
        ' this targets code 0.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The assigned code is reported only when it was generated, because a typed code is
        ' already visible to the user.
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & _code_gorohe_maliati & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


        ' After the reset, the current cell moves to the last grid row and is then deselected. On
        ' an empty grid the row index is -1, and the Try/Catch absorbs the resulting exception.
        reset_gorohe_maliati()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when neither p_jadvale_maliati nor p_Ev_Ahkam_Sayer has a row for this
    ''' code in this scope. Otherwise it shows an error and returns False.
    ''' </summary>
    Private Function delete_gorohe_maliati_chek() As Boolean
        ' Assigning to the function name sets the return value, so the early Exit Function below
        ' returns False.
        delete_gorohe_maliati_chek = False
        ' This local dt shadows the form-level field, so the check leaves the field's table
        ' untouched.
        Dim dt As New DataTable
        Dim strcom As String = ""
        strcom = "SELECT code_gorohe_maliati FROM p_jadvale_maliati where code_gorohe_maliati ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        ' UNION merges both reference tables into one query. A single row from either table blocks
        ' the delete.
        strcom += " union SELECT code_gorohe_maliati  FROM p_Ev_Ahkam_Sayer where code_gorohe_maliati ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        If strcom <> "" Then
            dt = objDbfunctions.FunQry(strcom, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If

        delete_gorohe_maliati_chek = True
    End Function
    ''' <summary>
    ''' Requires a code, confirms the row exists and checks that it is not referenced, both before
    ''' and after the confirmation dialog. It then removes this user's lock row and the record
    ''' itself.
    ''' </summary>
    Private Sub delete_gorohe_maliati()
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_gorohe_maliati FROM p_gorohe_maliati where code_gorohe_maliati ='" & Val(TextboxX_fensaroAll1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_fensaroAll1.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If delete_gorohe_maliati_chek() = False Then Exit Sub
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            ' The reference check runs again because rows may have been added while the dialog was
            ' open.
            If delete_gorohe_maliati_chek() = False Then Exit Sub
            Try
                ' The lock row is removed before the record, and the whole step runs inside the
                ' Try.
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("delete from p_gorohe_maliati where code_gorohe_maliati='" & Val(TextboxX_fensaroAll1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                ' The form is reset only when both deletes complete without an exception.
                reset_gorohe_maliati()
            Catch ex As Exception
                ' Any exception from the deletes, such as a database refusing to remove a
                ' referenced row, is reported with the same "in use" message.
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If
    End Sub
    ''' <summary>
    ''' Gates an edit in this order: the code is present, the row still exists, no other user holds
    ''' a lock, and MyRecord.Edit_Enable allows it. The lock and Edit_Enable checks repeat after
    ''' confirmation. It then claims the lock and switches the controls to edit mode.
    ''' </summary>
    Private Sub edit_gorohe_maliati()
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT code_gorohe_maliati FROM p_gorohe_maliati where code_gorohe_maliati ='" & Val(TextboxX_fensaroAll1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' A missing row means it was removed elsewhere since it was loaded, so the form is reset
        ' instead of editing.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_gorohe_maliati()
            Exit Sub
        End If

        ' CodeKarbar <> the current user ignores this user's own lock rows, so only another user's
        ' lock blocks the edit. The first row's NameKarbar is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' A False result from Edit_Enable ends the edit. The same call runs again after the
        ' confirmation dialog.
        If MyRecord.Edit_Enable("p_gorohe_maliati", Trim(TextboxX_fensaroAll1.Text), True) = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If MyRecord.Edit_Enable("p_gorohe_maliati", Trim(TextboxX_fensaroAll1.Text), True) = False Then Exit Sub

        ' The lock check is repeated because another user may have opened the record while the
        ' dialog was open.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Claims the lock with the same key that sabt_gorohe_maliati and delete_gorohe_maliati
        ' later delete. Those keys are the user, the form name plus "_2", the code, salmali '0'
        ' and the scope.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_2','" & Val(TextboxX_fensaroAll1.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        ' sabt=0 and flag=1 mark the row as under edit. A later save restores sabt=1 and flag=0.
        objDbfunctions.FunQry("update p_gorohe_maliati set sabt='0',flag='1' where code_gorohe_maliati='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        set_sabt_edit_gorohe_maliati()
        TextboxX_fensaroAll2.Focus()
    End Sub
    ''' <summary>
    ''' Sets edit-mode controls. The code box is disabled so the key cannot change mid-edit, the
    ''' name is editable, Save and Delete are on, and Edit and New are off.
    ''' </summary>
    Private Sub set_sabt_edit_gorohe_maliati()
        TextboxX_fensaroAll1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextboxX_fensaroAll2.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets control states from the sabt and flag values of the row whose code is in the box. There
    ''' are three cases: the row is saved or flagged, the row has both values false, or no row
    ''' exists.
    ''' </summary>
    Private Sub set_sabt_gorohe_maliati()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_gorohe_maliati where code_gorohe_maliati ='" & Val(TextboxX_fensaroAll1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A saved row (sabt 1, flag 0) and a row under edit (sabt 0, flag 1) both get view
            ' mode: name locked, Save and Delete off, Edit and New on. Only a row with both values
            ' false reaches the Else.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_fensaroAll1.Enabled = True
                TextboxX_fensaroAll2.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False

                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True

            Else
                ' Reuses the edit-mode layout, then re-enables the code box that this helper
                ' disables.
                set_sabt_edit_gorohe_maliati()
                TextboxX_fensaroAll1.Enabled = True
            End If
        Else
            ' No row exists for this code, so the form is set up for a new entry: both boxes and
            ' Save are on, while Delete and Edit stay off.
            TextboxX_fensaroAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_fensaroAll2.Enabled = True

        End If
    End Sub

End Class
