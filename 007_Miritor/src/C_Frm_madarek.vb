''' <summary>
''' Maintains a scoped list of named records in the p_madrak table, each with a numeric code,
''' through a code box (TextBox1), a name box (TextBox2), a search box (TextBox3) and a grid. Every
''' query filters by the five scope values in set_data, so codes and names are unique only within
''' one scope. Typing or selecting a code fires Textbox1_TextChanged, which loads the name and calls
''' set_sabt_madrak to switch the toolbar between new, browse and edit states. Editing writes a lock
''' row to FrmFlag and sets the record's flag; saving clears both. TextBox1.Enabled = False serves
''' as the "edit in progress" marker for several handlers.
''' </summary>
Public Class C_Frm_madarek
    ''' <summary>
    ''' Shared scratch table that almost every method overwrites. dg_show_madrak binds the grid to
    ''' the table object it holds at that moment, so later reassignments replace only the field, not
    ''' the grid's data.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Returns the next free code in the current scope: the highest stored code plus one. It
    ''' returns 0 when that would exceed 999, and callers treat 0 as "no code can be allocated".
    ''' </summary>
    Private Function max_code_madrak() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_madrak) as [max] FROM p_madrak  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' With an empty scope, MAX returns NULL, ToString gives an empty string, Val gives 0,
            ' and the result is 1. For example, a stored maximum of 41 yields 42.
            max_code_madrak = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_madrak = 1
        End If
        ' A stored maximum of 999 gives 1000 here, which becomes 0. sabt_madrak rejects the save,
        ' and Textbox1_TextChanged skips its range check.
        If max_code_madrak > 999 Then
            max_code_madrak = 0
        End If
    End Function
    ''' <summary>
    ''' Reloads the grid for the current scope, narrowed by the search clause held in s1 and ordered
    ''' by code.
    ''' </summary>
    Sub dg_show_madrak()
        Try
            ' If detaching the old data source fails, the refresh is abandoned and the grid keeps
            ' its previous rows.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT code_madrak,name_madrak from p_madrak  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_madrak", ClsFunction.DataType.DataTable)
        ' Column generation is off, so only the two designer columns are shown, mapped by name to
        ' the query's fields.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_madrak"
        DataGridView1.Columns(1).DataPropertyName = "name_madrak"

        ' Throws when the grid has no current row (empty result), so the exception is ignored.
        Try
            DataGridView1.CurrentRow.Selected = False

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Returns the form to an empty new-record state and reloads the unfiltered grid.
    ''' </summary>
    Private Sub reset_madrak()


        ' Setting a space and then clearing raises TextChanged even if TextBox1 was already empty.
        ' The handler then clears the name and recomputes the toolbar state.
        TextBox1.Text = " "
        TextBox1.Clear()
        TextBox3.Clear()
        ' The filter is cleared directly so the refresh below shows all rows, whatever the
        ' TextBox3 handler did when the box was cleared.
        s1 = ""
        dg_show_madrak()


        Try
            DataGridView1.CurrentRow.Selected = False

        Catch ex As Exception

        End Try


        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Saves the name in TextBox2. It inserts when the code in TextBox1 is not stored (allocating
    ''' one if the box is blank) and updates otherwise, then releases this user's edit lock and
    ''' resets the form.
    ''' </summary>
    Private Sub sabt_madrak()
        Dim code_madrak As Integer
        Dim cmd As SqlClient.SqlCommand
        Dim ex As Exception
        ' Also reached from F4, so the button state is the gate, not just the click.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox2.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا نام مدرک را وارد نمائید", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If
        ' Rejects a name already used by another record in the scope. The current code is excluded
        ' so a record can be re-saved under its own name, and quotes are doubled because the name
        ' is placed inside the SQL text.
        dt = objDbfunctions.FunQry("SELECT code_madrak FROM p_madrak where code_madrak <>'" & Val(Me.TextBox1.Text) & "' and name_madrak = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub


        ' The same duplicate check runs again after the confirmation dialog, so it reflects the
        ' table at save time rather than before the user answered.
        dt = objDbfunctions.FunQry("SELECT code_madrak FROM p_madrak where code_madrak <>'" & Val(Me.TextBox1.Text) & "' and name_madrak = N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        ' A typed code that is not stored is kept as the new record's code. Textbox1_TextChanged
        ' only lets such a code be at most the next free code.
        code_madrak = Val(Me.TextBox1.Text)
        dt = objDbfunctions.FunQry("SELECT code_madrak FROM p_madrak where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        cmd = New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon
        ' No row for this code means insert. A blank code box also lands here, because Val("") is
        ' 0.
        If dt.Rows.Count < 1 Then
            If Trim(Me.TextBox1.Text) = "" Then
                code_madrak = max_code_madrak()
                ' 0 from max_code_madrak means the scope already holds code 999.
                If code_madrak = 0 Then
                    Pmsgbox.ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox2.Focus()
                    Exit Sub
                End If
            End If
            cmd.CommandText = "insert into p_madrak(code_madrak,name_madrak,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)" _
    & "values(@code_madrak,@name_madrak,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cmd.Parameters.AddWithValue("@code_madrak", code_madrak)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else

            ' The update targets the existing code within the scope and only changes the name and
            ' the two state columns. The scope parameters added for the insert are not needed
            ' here.
            cmd.CommandText = " update p_madrak set flag=@flag,name_madrak=@name_madrak,sabt=@sabt where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        End If
        ' These three parameters are shared by both commands. Setting sabt to 1 and flag to 0
        ' makes set_sabt_madrak show the record in browse mode afterwards.
        cmd.Parameters.AddWithValue("@name_madrak", Trim(TextBox2.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.ExecuteNonQuery()
        ' Removes the lock row that edit_madrak inserted for this form, user and code, so other
        ' users may edit the record again.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(Me.TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The allocated code is reported only when it was chosen automatically; a typed code is
        ' already visible to the user.
        If Trim(Me.TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code_madrak & " ثبت شد", "پیغام", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        reset_madrak()
        Try
            ' After the reset, the current cell is moved to the last grid row to scroll the list
            ' to its end, with the highlight removed. An empty grid throws, and the exception is
            ' ignored.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex
        End Try

    End Sub

    ''' <summary>
    ''' Returns False, after showing an error, when the code in TextBox1 is referenced by
    ''' p_ep_tahsilat rows in the same scope. Otherwise it returns True.
    ''' </summary>
    Private Function delet_chek() As Boolean
        delet_chek = False
        Dim dttmp1 As New DataTable
        Dim qry As String = ""
        qry = "SELECT code_madrak FROM p_ep_tahsilat where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        If qry <> "" Then
            dttmp1 = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)

            If dttmp1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delet_chek = True
    End Function

    ''' <summary>
    ''' Deletes the record whose code is in TextBox1, after checking that it exists and is
    ''' unreferenced, and releases any edit lock this user holds on it.
    ''' </summary>
    Private Sub delete_madrak()
        Dim ex As Exception
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(Me.TextBox1.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_madrak FROM p_madrak where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The reference check runs both before and after the confirmation, so rows added while the
        ' dialog was open still block the delete.
        If delet_chek() = False Then
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If delet_chek() = False Then
            Exit Sub
        End If
        Try
            ' Any exception from either statement is reported with the "in use" error message, and
            ' the form is not reset.
            objDbfunctions.FunQry("delete from p_madrak where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(Me.TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            reset_madrak()
        Catch ex
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub


    ''' <summary>
    ''' Opens an existing record for editing. It checks the record still exists, that no other user
    ''' holds it, and that Edit_Enable allows it. It then takes a lock in FrmFlag and marks the
    ''' record with sabt=0 and flag=1.
    ''' </summary>
    Private Sub edit_madrak()
        Dim v As String
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(Me.TextBox1.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If
        ' A missing row means the record was deleted since it was loaded, so the form is reset to
        ' drop the stale code and name.
        dt = objDbfunctions.FunQry("SELECT code_madrak FROM p_madrak where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_madrak()
            Exit Sub
        End If
        ' FrmFlagShow rows for this form and code owned by a different user mean the record is
        ' open elsewhere. The first such row's NameKarbar is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(Me.TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        v = "p_madrak"
        ' Edit_Enable and the lock check are both repeated after the confirmation dialog, so a
        ' lock taken meanwhile by another user is still seen.
        If Edit_Enable(v, Trim(Me.TextBox1.Text), True) = False Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        v = "p_madrak"
        If Edit_Enable(v, Trim(Me.TextBox1.Text), True) = False Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(Me.TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The lock row is written before the record is flagged. sabt_madrak and delete_madrak
        ' remove it by the same form name, user, code and scope.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(Me.TextBox1.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        ' flag=1 makes set_sabt_madrak put other sessions that load this code into browse mode.
        objDbfunctions.FunQry("update p_madrak set sabt='0',flag='1' where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        set_sabt_edit_madrak()
        TextBox2.Focus()

    End Sub

    ''' <summary>
    ''' Edit state: the code box is locked so the record being edited cannot change. Save and delete
    ''' are enabled, while new and edit are off.
    ''' </summary>
    Private Sub set_sabt_edit_madrak()

        TextBox1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets the toolbar from the stored state of the code in TextBox1. A saved or flagged record
    ''' gives browse mode, a row with both values false gives edit mode, and no row gives new-record
    ''' mode.
    ''' </summary>
    Private Sub set_sabt_madrak()


        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_madrak where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Both columns are compared with True, so their values must convert to Boolean. Either
            ' one being true is enough for browse mode.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True

            Else
                set_sabt_edit_madrak()
            End If
        Else
            ' New-record mode: the code box stays editable and save is enabled, but there is
            ' nothing yet to edit or delete.
            TextBox1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True

        End If


    End Sub

    ''' <summary>
    ''' Runs on every change to the code box, including those made by dg_select and reset_madrak. It
    ''' loads the name for an existing code and refuses codes beyond the next free one.
    ''' </summary>
    Private Sub Textbox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        dt = objDbfunctions.FunQry("SELECT name_madrak from p_madrak where code_madrak ='" & Val(Me.TextBox1.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            ' Example: with codes up to 41 stored, the next free code is 42. Typing 42 leaves a
            ' new record ready to save under 42, while typing 45 shows an error naming 42 and
            ' clears the box.
            Dim max_code_ As Integer = max_code_madrak()
            ' When the scope is full (0), any unknown code passes this check, and the save later
            ' fails on allocation instead.
            If max_code_ > 0 And Val(Me.TextBox1.Text) > max_code_ Then

                Pmsgbox.ShowMessage(1, "کد  " & max_code_madrak() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Clear()
                TextBox1.Focus()
                Exit Sub
            End If
            TextBox2.Clear()
        End If
        ' The button state is recomputed after the name is loaded, so the enabled controls always
        ' match the code now in the box.
        set_sabt_madrak()
        ' Zero, negative or non-numeric text is cleared, leaving the form as a blank new record.
        If Val(TextBox1.Text) < 1 Then
            TextBox1.Clear()
        Else
        End If


    End Sub
    ''' <summary>
    ''' Copies the code of the grid's current row into TextBox1, which loads the record through
    ''' Textbox1_TextChanged. It confirms first that the row still exists in the table.
    ''' </summary>
    Private Sub dg_select()
        Dim ex As Exception
        ' Grid selection is ignored during an edit, so the record being edited cannot be replaced.
        If Me.TextBox1.Enabled = False Then Exit Sub

        If Me.DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If

        Try
            ' The grid may be stale, so the code is looked up again. Errors, such as a row with no
            ' value, are swallowed by the Try.
            dt = objDbfunctions.FunQry("select code_madrak from p_madrak where code_madrak = '" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_madrak()
                Exit Sub
            End If
            Me.TextBox1.Text = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

        Catch ex
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' Runs after arrow keys have moved the current row, so keyboard navigation loads records the
    ''' same way clicks do.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        ' The Right key moves focus from the grid to the search box.
        If e.KeyCode = Keys.Right Then
            Me.TextBox3.Focus()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Extra WHERE clause for dg_show_madrak, either empty or beginning with " and ". It is set by
    ''' Textbox3_TextChanged and cleared by reset_madrak.
    ''' </summary>
    Dim s1 As String


    ''' <summary>
    ''' Filters the grid by a name substring as the user types in TextBox3.
    ''' </summary>
    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        ' Ignored during an edit, so the grid is not refreshed under the record being edited.
        If Me.TextBox1.Enabled = False Then Exit Sub
        If Trim(TextBox3.Text) <> "" Then
            ' The search text is trimmed, its quotes are doubled, and it is wrapped in a LIKE
            ' pattern matching the text anywhere in the name.
            s1 = " and  " & ClsFunction.toPersianSQL((" name_madrak like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' "))
        Else
            s1 = ""
        End If
        dg_show_madrak()
        ' Clearing the code box drops the previously loaded record, because it may no longer
        ' appear in the filtered list.
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Enter in the search box moves focus into the grid and selects the first match. With no
    ''' matches, the exceptions are ignored.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False

            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try

        End If
    End Sub

    Private Sub Textbox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Up returns to the code box. Enter or Down moves to the save button, but only when a name has
    ''' been typed.
    ''' </summary>
    Private Sub Textbox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If Trim(TextBox2.Text) <> "" Then
                Me.ActiveControl = Me.BindingNavigator1
                SaveToolStripButton.Select()
            Else


                Pmsgbox.ShowMessage(1, "لطفا نام مدرک را وارد نمائید", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()

            End If

        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_madrak()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_madrak()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click

        delete_madrak()
    End Sub

    ''' <summary>
    ''' Also releases nothing: a record in edit state keeps its lock, but New is disabled in that
    ''' state.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_madrak()
    End Sub

    ''' <summary>
    ''' TextBox1 is disabled only while editing, so closing is refused until the edit is saved or
    ''' the record deleted.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.TextBox1.Enabled = False Then

            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Shortcut keys map onto the toolbar actions. Each action method checks its own button's
    ''' Enabled state, except F2, which checks here.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is marked handled so the default handling does not act on it.
        If e.KeyCode = Windows.Forms.Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then
                Exit Sub
            End If
            reset_madrak()

        End If
        If e.KeyCode = Keys.F4 Then sabt_madrak()

        If e.KeyCode = Keys.F8 Then edit_madrak()
        If e.KeyCode = Keys.F5 Then delete_madrak()

    End Sub

    ''' <summary>
    ''' Despite its name, this handler runs on Load. It resets the form, which loads the grid and
    ''' sets the initial new-record state, before the alternating row colour is applied.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset_madrak()

        Dim altRowStyle As New DataGridViewCellStyle
        With altRowStyle
            .BackColor = Color.WhiteSmoke
        End With
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle

    End Sub

    Private Sub ToolStripButton2_Click(ByVal Sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Sorting changes the current row, so the highlight is removed and, outside an edit, the
    ''' loaded record is cleared so it cannot be confused with the new current row.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If Me.TextBox1.Enabled = False Then Exit Sub
            TextBox1.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' On first display, the grid's automatic first-row highlight is removed and the cursor starts
    ''' in the name box.
    ''' </summary>
    Private Sub Frm_madarek_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        TextBox2.Focus()
    End Sub
End Class
