' Drives a form page with two kinds of work. Two share boxes get keyboard navigation that will not
' move on while a box is blank. The rows of p_tamin_ejtemai, each with an execution date and a
' minimum and maximum wage, can be listed, saved, edited and deleted. TextboxX3 holds the
' code_makhfi of the row being worked on, and a blank box means a new row. Edit writes a lock row
' into FrmFlag and sets sabt=0, flag=1 on the record; save and delete remove that lock, and save
' writes sabt=1, flag=0. Every query result goes into the form-level dt, so each query overwrites
' the previous one.
Imports System.Data.SqlClient

Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up always moves back to t2. Enter or Down moves on to TextBoxX8 only when this box holds
    ''' something other than spaces; otherwise an error is shown and focus stays here.
    ''' </summary>
    Private Sub TextboxX6_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX6.Text) <> "" Then
                TextBoxX8.Focus()
            Else
                Call ShowMessage(1, "لطفا سهم کارفرما را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX6.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Up returns to TextBoxX6. A non-blank value sends Enter or Down to BindingNavigator3 and
    ''' selects its save button, so the keyboard path ends on that navigator's save.
    ''' </summary>
    Private Sub TextboxX8_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX8.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX6.Focus()
        ElseIf e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX8.Text) <> "" Then
                Me.ActiveControl() = Me.BindingNavigator3
                saveToolStripButton3.Select()
            Else
                Call ShowMessage(1, "لطفا سهم کارکنان را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX8.Focus()
            End If
        End If
    End Sub

#Region "tamin_ejtemai"

    ''' <summary>
    ''' Returns one more than the largest stored code_makhfi; for example, a stored maximum of 41
    ''' gives 42.
    ''' </summary>
    Private Function max_code_makhfi_ejtemai() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_tamin_ejtemai ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' MAX with no GROUP BY yields one row even on an empty table. Its DBNull value turns
            ' into an empty string, Val gives 0, and the result is 1, so the Else branch is not
            ' reached through this query.
            max_code_makhfi_ejtemai = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_makhfi_ejtemai = 1
        End If
        ' A result above 999999 is returned as 0 instead.
        If max_code_makhfi_ejtemai > 999999 Then max_code_makhfi_ejtemai = 0
    End Function

    ''' <summary>
    ''' Reloads the grid with every row in execution-date order.
    ''' </summary>
    Private Sub dg_show_tamin_ejtemai()
        Try
            ' If detaching the old source throws, the grid is left as it was and nothing is
            ' reloaded.
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra,hadagal_hogug,hadaksar_hogug,code_makhfi from p_tamin_ejtemai  order by tarikh_ejra", ClsFunction.DataType.DataTable)
        ' With auto-generation off, the grid's existing columns are bound by position, so columns
        ' 0 to 3 must stay in this order to line up with these fields.
        DataGridView2.AutoGenerateColumns = False

        DataGridView2.DataSource = dt
        DataGridView2.Columns(0).DataPropertyName = "tarikh_ejra"
        DataGridView2.Columns(1).DataPropertyName = "hadagal_hogug"
        DataGridView2.Columns(2).DataPropertyName = "hadaksar_hogug"

        DataGridView2.Columns(3).DataPropertyName = "code_makhfi"
        ' An empty grid has no current row, and the resulting exception is ignored.
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Clearing TextboxX3 puts the form back into new-row mode, because save treats a blank code as
    ''' an insert.
    ''' </summary>
    Private Sub reset_tamin_ejtemai()
        TextboxX3.Text = " "
        TextboxX3.Clear()
        TextboxX_chekadAll2.Clear()
        dg_show_tamin_ejtemai()
        TextboxX_chekadAll2.Focus()
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sabt_tamin_ejtemai()
        Dim max_code_2 As Integer
        ' When the date is blank but a code is present, the date is filled from the stored row
        ' with that code.
        If TextboxX_chekadAll2.Text = "" And TextboxX3.Text <> "" Then TextboxX_chekadAll2.Text = Trim(objDbfunctions.FunQry("select tarikh_ejra FROM p_tamin_ejtemai where code_makhfi ='" & Replace(Trim(TextboxX3.Text), "'", "''") & "'", ClsFunction.DataType.String).ToString)
        If Not controle_tarikh_system(Trim(TextboxX_chekadAll2.Text), "اجرا") Then
            TextboxX_chekadAll2.Focus()
            Exit Sub
        End If
        If Trim(TextboxX3.Text) = "" Then
            ' A date may appear only once. A new row rejects any match, and an existing row
            ' ignores itself by excluding its own code.
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where tarikh_ejra ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where tarikh_ejra ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX3.Text) & "' ", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll2.Focus()
            Exit Sub
        End If
        ' The year is read from characters 1 to 4 of the date text and the month from characters 6
        ' and 7. A True result from in_Etelate_mahane stops the save.
        If in_Etelate_mahane(0, Val(Mid(TextboxX_chekadAll2.Text, 1, 4)), Val(Mid(TextboxX_chekadAll2.Text, 6, 2)), True, "") = True Then Exit Sub

        ' The two amount boxes (TypeAll Mablagh) hold plain digits, which the save reads from Text.
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            ShowMessage(1, "لطفا حداقل حقوق را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub
        End If
        If Trim(TextboxX_chekadAll4.Text) = "" Then
            ShowMessage(1, "لطفا حداکثر حقوق را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll4.Focus()
            Exit Sub
        End If

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The duplicate and monthly checks run again after the confirmation, so rows added while
        ' the dialog was open are also caught.
        If Trim(TextboxX3.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where tarikh_ejra ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where tarikh_ejra ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX3.Text) & "' ", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll2.Focus()
            Exit Sub
        End If
        If in_Etelate_mahane(0, Val(Mid(TextboxX_chekadAll2.Text, 1, 4)), Val(Mid(TextboxX_chekadAll2.Text, 6, 2)), True, "") = True Then Exit Sub

        ' A blank code box gives 0 here, so the lookup below matches only a row stored with code
        ' 0.
        max_code_2 = Val(TextboxX3.Text)
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where code_makhfi ='" & Val(TextboxX3.Text) & "'", ClsFunction.DataType.DataTable)

        Dim cmd_savegroup = New SqlClient.SqlCommand
        cmd_savegroup.Connection = ClsFunction.setcon()

        ' Whether to insert or update depends only on whether a row with this code exists now. A
        ' non-blank code whose row is gone is inserted again under the same code.
        If dt.Rows.Count < 1 Then
            If Trim(TextboxX3.Text) = "" Then max_code_2 = max_code_makhfi_ejtemai()
            cmd_savegroup.CommandText = "insert into p_tamin_ejtemai(tarikh_ejra,hadagal_hogug,hadaksar_hogug,sabt,code_makhfi,flag)values(@tarikh_ejra,@hadagal_hogug,@hadaksar_hogug,@sabt,@code_makhfi,@flag)"
            ' Only the insert binds @code_makhfi; the update places the code directly in its WHERE
            ' text.
            cmd_savegroup.Parameters.AddWithValue("@code_makhfi", max_code_2)
        Else
            cmd_savegroup.CommandText = " update p_tamin_ejtemai set tarikh_ejra=@tarikh_ejra,flag=@flag,hadagal_hogug=@hadagal_hogug,hadaksar_hogug=@hadaksar_hogug,sabt=@sabt where code_makhfi='" & Val(TextboxX3.Text) & "' "
        End If
        cmd_savegroup.Parameters.AddWithValue("@tarikh_ejra", Trim(TextboxX_chekadAll2.Text))
        cmd_savegroup.Parameters.AddWithValue("@hadagal_hogug", Val(TextboxX_chekadAll3.Text))
        cmd_savegroup.Parameters.AddWithValue("@hadaksar_hogug", Val(TextboxX_chekadAll4.Text))
        ' sabt=1 and flag=0 undo the sabt=0 and flag=1 that edit puts on the row.
        cmd_savegroup.Parameters.AddWithValue("@sabt", 1)
        cmd_savegroup.Parameters.AddWithValue("@flag", 0)
        cmd_savegroup.ExecuteNonQuery()

        ' Removes the lock row that edit inserted for this user and code. The form name plus "_2",
        ' salmali '0' and the set_data codes must match the insert in edit exactly, or the lock
        ' stays.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & code_karbar _
                           & " and code =" & Val(TextboxX3.Text) _
                           & " and salmali='0' and code_a='" & set_data.code_a _
                                               & "'  and code_sh='" & set_data.code_sh _
                                               & "' and code_b='" & set_data.code_b _
                                               & "' and code_da='" & set_data.code_da _
                                               & "' and code_dy='" & set_data.code_dy _
                           & "'  ", ClsFunction.DataType.DataTable)

        reset_tamin_ejtemai()
        Try
            ' Moves the current cell to the last grid row and then clears its highlight. On an
            ' empty grid the index fails and the exception is ignored.
            DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
            DataGridView2.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Checks that the row still exists by code, asks for confirmation, then removes this user's
    ''' lock and the row. Any exception from either delete is reported as the row being in use.
    ''' </summary>
    Private Sub delete_tamin_ejtemai()
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where code_makhfi ='" & Val(TextboxX3.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, " تاریخ اجرای " & Trim(TextboxX_chekadAll2.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & code_karbar _
                               & " and code =" & Val(TextboxX3.Text) _
                               & " and salmali='0' and code_a='" & set_data.code_a _
                                                   & "'  and code_sh='" & set_data.code_sh _
                                                   & "' and code_b='" & set_data.code_b _
                                                   & "' and code_da='" & set_data.code_da _
                                                   & "' and code_dy='" & set_data.code_dy _
                               & "'  ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("delete from p_tamin_ejtemai where code_makhfi='" & Val(TextboxX3.Text) & "'", ClsFunction.DataType.DataTable)
            reset_tamin_ejtemai()
        Catch ex As Exception
            ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub edit_tamin_ejtemai()
        ' The date is required because the existence check and the status update both find the row
        ' by its date, not its code.
        If Trim(TextboxX_chekadAll2.Text) = "" Then
            ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll2.Focus()
            Exit Sub
        End If
        ' Uses the same year and month slicing of the date text as save.
        If in_Etelate_mahane(0, Val(Mid(TextboxX_chekadAll2.Text, 1, 4)), Val(Mid(TextboxX_chekadAll2.Text, 6, 2)), True, "") = True Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_tamin_ejtemai where tarikh_ejra ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_tamin_ejtemai()
            Exit Sub
        End If
        ' A lock row for the same code from any other user blocks the edit, and the message names
        ' that user from NameKarbar.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & code_karbar _
                       & " and code =" & Val(TextboxX3.Text) _
                       & " and salmali='0' and code_a='" & set_data.code_a _
                                           & "'  and code_sh='" & set_data.code_sh _
                                           & "' and code_b='" & set_data.code_b _
                                           & "' and code_da='" & set_data.code_da _
                                           & "' and code_dy='" & set_data.code_dy _
                       & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The monthly check and the lock check are repeated after the confirmation, for anything
        ' that changed while the dialog was open.
        If in_Etelate_mahane(0, Val(Mid(TextboxX_chekadAll2.Text, 1, 4)), Val(Mid(TextboxX_chekadAll2.Text, 6, 2)), True, "") = True Then Exit Sub

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & code_karbar _
                      & " and code =" & Val(TextboxX3.Text) _
                      & " and salmali='0' and code_a='" & set_data.code_a _
                                          & "'  and code_sh='" & set_data.code_sh _
                                          & "' and code_b='" & set_data.code_b _
                                          & "' and code_da='" & set_data.code_da _
                                          & "' and code_dy='" & set_data.code_dy _
                      & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Records this user's lock on the code. A blank code box is stored as code 0.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_2','" & Val(TextboxX3.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        ' Marks the row as being edited; save later sets these two columns back.
        objDbfunctions.FunQry("update p_tamin_ejtemai set sabt='0',flag='1' where tarikh_ejra='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        set_sabt_edit_tamin_ejtemai()
        TextboxX_chekadAll3.Focus()
    End Sub

    ''' <summary>
    ''' Puts the controls into editing mode: the code box is locked and the amounts can be changed.
    ''' Save and delete are turned on, while new and edit are turned off, so a save or delete
    ''' follows.
    ''' </summary>
    Private Sub set_sabt_edit_tamin_ejtemai()
        TextboxX3.Enabled = False
        TextboxX_chekadAll2.Enabled = True
        saveToolStripButton1.Enabled = True
        deleteToolStripButton1.Enabled = True
        editToolStripButton1.Enabled = False
        newToolStripButton1.Enabled = False
        TextboxX_chekadAll3.Enabled = True
        TextboxX_chekadAll4.Enabled = True
    End Sub

#End Region

End Class
