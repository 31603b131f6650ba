' Maintains the p_mahal table of codes and names for one scope, made of the five set_data values
' code_a, code_sh, code_b, code_da and code_dy, through a form with a code box, a name box, two
' filter boxes and a grid. Typing or picking a code in TextBox1 fires its TextChanged handler,
' which loads the name and calls set_sabt_mahal to choose among three toolbar states: new entry,
' browse and edit. Editing first writes a FrmFlag row so other users see the record as taken, and
' saving or deleting removes that row. Query results all land in the shared dt field, and s1 holds
' the grid filter that dg_show_mahal appends. Toolbar buttons and the F2, F4, F5 and F8 keys reach
' the same routines.
Imports System.Data.SqlClient
Public Class B_Frm_Mahal
    ''' <summary>
    ''' Holds the result of the latest query. The grid keeps the table dg_show_mahal bound to it,
    ''' because later assignments replace this field, not that table.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra WHERE text appended by dg_show_mahal. The TextBox3 and TextBox4 filters set it and
    ''' reset_mahal empties it; it must begin with " and" to join the fixed conditions.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' Returns the next free code in the current scope as the largest code plus one. MAX over no
    ''' rows still yields one row holding NULL, whose ToString is empty, so Val gives 0 and the
    ''' result is 1; with codes up to 7 the result is 8.
    ''' </summary>
    Private Function max_code_mahal() As Integer
        Me.dt = objDbfunctions.FunQry("SELECT max(code_mahal) as [max] FROM p_mahal  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_mahal = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_mahal = 1
        End If
        ' Codes are capped at four digits: when the highest code is 9999 the function returns 0
        ' instead of 10000, and callers use that 0 as it is.
        If max_code_mahal > 9999 Then
            max_code_mahal = 0
        End If

    End Function

    ''' <summary>
    ''' Reloads the grid from p_mahal for the current scope, ordered by code, with s1 narrowing the
    ''' rows. The DataSource is cleared first; if that throws, the reload is skipped.
    ''' </summary>
    Public Sub dg_show_mahal()
        Try
            DataGridView1.DataSource = Nothing

        Catch ex As Exception
            Exit Sub
        End Try


        Me.dt = objDbfunctions.FunQry("SELECT code_mahal,name_mahal from p_mahal  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_mahal", ClsFunction.DataType.DataTable)
        ' The designer's columns are kept, and the first two are tied by position to code_mahal
        ' and name_mahal. dg_select reads Cells(0) as the code, so it relies on this order.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_mahal"
        DataGridView1.Columns(1).DataPropertyName = "name_mahal"
        ' Binding makes a row current and selected, and clearing the selection here leaves no row
        ' highlighted. The Try swallows the error raised when the grid is empty and CurrentRow is
        ' Nothing.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Returns the form to the new-entry state. Setting TextBox1 to a space before clearing it
    ''' makes TextChanged fire even when the box was already empty. Textbox1_TextChanged then runs
    ''' with code 0, finds no row, empties TextBox2 and lets set_sabt_mahal enable the new-entry
    ''' buttons.
    ''' </summary>
    Private Sub reset_mahal()
        Me.TextBox1.Text = " "
        Me.TextBox1.Clear()
        Me.TextBox3.Clear()
        Me.TextBox4.Clear()
        ' Dropping the filter before dg_show_mahal runs means the grid shows every code of the
        ' scope again.
        Me.s1 = ""
        dg_show_mahal()
        Me.TextBox2.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the name in TextBox2. It inserts a row when the code in TextBox1 is not in the table
    ''' and updates the row otherwise. When TextBox1 is empty, the code comes from max_code_mahal
    ''' and the user is told which code was given; with codes 1 to 7 present, the new row gets 8.
    ''' </summary>
    Private Sub sabt_mahal()
        ' F4 also calls this routine, so this Enabled check holds the shortcut to the same state
        ' as the toolbar button.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(Me.TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا محل خدمت را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        ' Rejects a name already used by another code in the same scope. The code_mahal <>
        ' condition leaves out the record being edited, so the record may keep its own name.
        ' Quotes in the input are doubled before they go into the text.
        Me.dt = objDbfunctions.FunQry("SELECT code_mahal FROM p_mahal where code_mahal <>'" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and name_mahal =" & " N" & "'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "'" & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'OK 
        Me.dt = objDbfunctions.FunQry("SELECT code_mahal FROM p_mahal where code_mahal <>'" & Replace(Trim(Me.TextBox1.Text), "'", "''") & "' and name_mahal =" & " N" & "'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "'" & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        ' Val reads the leading number of the text and gives 0 for an empty box, so the lookup
        ' below then searches for code 0.
        Dim code As Integer = Val(TextBox1.Text)
        Me.dt = objDbfunctions.FunQry("SELECT code_mahal FROM p_mahal where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim _Cmd As New SqlClient.SqlCommand
        With _Cmd
            .Connection = ClsFunction.setcon()
            ' No row for this code means an insert. Only an empty TextBox1 gets a generated code;
            ' a typed code that is not in the table is inserted with that typed number.
            If dt.Rows.Count < 1 Then
                If Trim(TextBox1.Text) = "" Then
                    code = max_code_mahal()
                End If
                _Cmd.CommandText = "insert into p_mahal(code_mahal,name_mahal,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_mahal,@name_mahal,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                _Cmd.Parameters.AddWithValue("@code_mahal", code)
            Else
                ' The update sets sabt back to 1 and flag to 0, which set_sabt_mahal later reads
                ' as the browse state.
                _Cmd.CommandText = " update p_mahal set flag=@flag,name_mahal=@name_mahal,sabt=@sabt where code_mahal='" & code & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            End If
            _Cmd.Parameters.AddWithValue("@name_mahal", Trim(TextBox2.Text))
            _Cmd.Parameters.AddWithValue("@sabt", 1)
            _Cmd.Parameters.AddWithValue("@flag", 0)
            _Cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            _Cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            _Cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            _Cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            _Cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            _Cmd.ExecuteNonQuery()
            ' Removes this user's FrmFlag row for the code. The key uses Val(TextBox1.Text), the
            ' same value edit_mahal used when it inserted the row, because TextBox1 stays disabled
            ' while the edit is open.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If Trim(TextBox1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End With
        ' After the reset the grid lists every row. Making the last row current moves to the end
        ' of the code order, where a generated code, being the largest, appears.
        reset_mahal()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when no row of p_Ev_Ahkam_Moshakhasat in the same scope refers to the code
    ''' in TextBox1 through code_mahal_khadmat. Otherwise it shows an error and returns False.
    ''' </summary>
    Private Function delet_chek() As Boolean
        Dim sql_input_numIn_ As String = ""
        Dim dtma As New DataTable
        delet_chek = False
        sql_input_numIn_ = "SELECT code_p FROM p_Ev_Ahkam_Moshakhasat where code_mahal_khadmat='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        If sql_input_numIn_ <> "" Then
            dtma = objDbfunctions.FunQry(sql_input_numIn_, ClsFunction.DataType.DataTable)
            If dtma.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If

        delet_chek = True
    End Function

    ''' <summary>
    ''' Deletes the record whose code is in TextBox1 after checking that a code is given, that its
    ''' row exists and that delet_chek finds no reference. The reference check runs both before and
    ''' after the confirmation dialog. After deleting, it removes this user's FrmFlag row for the
    ''' code and resets the form.
    ''' </summary>
    Private Sub delete_mahal()
        If deleteToolStripButton.Enabled = False Then Exit Sub

        If Trim(Me.TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If
        Me.dt = objDbfunctions.FunQry("SELECT code_mahal FROM p_mahal where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextBox1.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If delet_chek() = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        'OK
        If delet_chek() = False Then Exit Sub
        ' An error from either delete is shown with the same message as the reference check, and
        ' the form is then not reset.
        Try
            objDbfunctions.FunQry("delete from p_mahal where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            reset_mahal()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Opens the record in TextBox1 for editing. It stops if the row has gone, or if FrmFlagShow
    ''' lists another user on this form, code and scope. After the user confirms, it checks that
    ''' list again, writes its own FrmFlag row, stores sabt 0 and flag 1 on the record and switches
    ''' the form to the edit state.
    ''' </summary>
    Private Sub edit_mahal()
        If editToolStripButton.Enabled = False Then Exit Sub

        If Trim(Me.TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextBox1.Focus()
            Exit Sub
        End If
        Me.dt = objDbfunctions.FunQry("SELECT code_mahal FROM p_mahal where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ' The row no longer exists, so the form goes back to the new-entry state and the grid
            ' is reloaded.
            reset_mahal()
        Else
            ' Only rows of other users count, through CodeKarbar <> the current user, so this
            ' user's own FrmFlag row never blocks them. The NameKarbar of the first match is shown
            ' in the message.
            Me.dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

            Me.dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Other users' FrmFlagShow checks find this row. sabt_mahal and delete_mahal delete it
            ' using the same form name, user, code and scope.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBox1.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            ' set_sabt_mahal would read flag 1 as the browse state. The edit state therefore comes
            ' from the direct call to set_sabt_edit_mahal below, not from these stored values.
            objDbfunctions.FunQry("update p_mahal set sabt='0',flag='1' where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            set_sabt_edit_mahal()
            Me.TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Sets the edit state: the code is locked, the name is editable, Save and Delete are on, and
    ''' Edit and New are off. dg_select, the filter handlers, the Sorted handler and FormClosing all
    ''' test a disabled TextBox1 to detect an open edit.
    ''' </summary>
    Private Sub set_sabt_edit_mahal()
        TextBox1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True
    End Sub

    ''' <summary>
    ''' Chooses the toolbar state from the stored row for the code in TextBox1. A row with sabt or
    ''' flag true gives the browse state, and a row with both false gives the edit state. No row
    ''' gives the new-entry state, with Save on and Edit and Delete off.
    ''' </summary>
    Private Sub set_sabt_mahal()
        Me.dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_mahal where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Item(0) is sabt and Item(1) is flag, following the column order of the SELECT above.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_mahal()
            End If
        Else
            TextBox1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
        End If
    End Sub


    ''' <summary>
    ''' Runs on every change of the code box, including the changes made by reset_mahal, dg_select
    ''' and the filter handlers. A known code fills TextBox2 with its name. An unknown code is
    ''' accepted only up to the next free code: with codes up to 7, typing 8 clears the name for a
    ''' new entry, while typing 12 shows an error naming 8 and empties the box.
    ''' </summary>
    Private Sub Textbox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Me.dt = objDbfunctions.FunQry("SELECT name_mahal from p_mahal where code_mahal='" & Val(TextBox1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            If Val(Me.TextBox1.Text) > max_code_mahal() Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_mahal() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextBox1.Clear()
                Me.TextBox1.Focus()
                Exit Sub
            End If
            Me.TextBox2.Clear()
        End If
        ' The state is set before the range check below, so a code of 0 or text without a number
        ' still ends in the new-entry state.
        set_sabt_mahal()
        ' Text whose leading number is below 1, such as 0 or letters, is removed. The Clear fires
        ' this handler once more with an empty box.
        If Val(TextBox1.Text) < 1 Then
            Me.TextBox1.Clear()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Loads the clicked grid row into the form by writing its code to TextBox1, whose TextChanged
    ''' handler then fills the name and sets the buttons. Nothing happens while an edit is open. The
    ''' row is checked against the table first, so a code deleted by another user resets the form;
    ''' errors such as a missing current row are ignored.
    ''' </summary>
    Private Sub dg_select()
        If TextBox1.Enabled = False Then
            Exit Sub
        End If
        Try
            Me.dt = objDbfunctions.FunQry("select code_mahal from p_mahal where code_mahal = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_mahal()
                Exit Sub
            End If
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then Me.TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' Filters the grid to codes whose text contains the leading number typed, so "12a" becomes
    ''' LIKE '%12%', and Val turns text without a leading number into 0. Clearing TextBox1
    ''' afterwards returns the form to the new-entry state through its TextChanged handler.
    ''' </summary>
    Private Sub Textbox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox1.Enabled = False Then Exit Sub
        If Trim(Me.TextBox3.Text) <> "" Then
            s1 = " and code_mahal like N'%" & Val(Me.TextBox3.Text) & "%' "
        Else
            s1 = ""
        End If
        dg_show_mahal()
        Me.TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves focus to the grid and makes its first row current and selected; the Try blocks
    ''' cover an empty grid. Left arrow goes to the name filter.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1

            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Left Then Me.TextBox4.Focus()
    End Sub
    Private Sub Textbox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves to the Save button only when a name is given, so a further Enter there
    ''' can save. An empty name shows the same error that sabt_mahal gives.
    ''' </summary>
    Private Sub Textbox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then Me.TextBox1.Focus()
        If e.KeyCode = System.Windows.Forms.Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextBox2.Text) <> "" Then
                Me.ActiveControl = Me.BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا محل خدمت را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub


    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_mahal()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_mahal()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_mahal()
    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_mahal()
    End Sub

    ''' <summary>
    ''' Closing is refused while an edit is open, which shows as TextBox1 being disabled. The
    ''' FrmFlag row written by edit_mahal is removed only by sabt_mahal or delete_mahal.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBox1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else

        End If
    End Sub

    ''' <summary>
    ''' F10 is marked handled and does nothing else. F2, F4, F8 and F5 call the same routines as
    ''' New, Save, Edit and Delete. F2 checks New's Enabled state here, while the other three
    ''' routines check their own button.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_mahal()
        End If
        If e.KeyCode = Keys.F4 Then sabt_mahal()
        If e.KeyCode = Keys.F8 Then edit_mahal()
        If e.KeyCode = Keys.F5 Then delete_mahal()
    End Sub

    ''' <summary>
    ''' Named Shown but handles Load. It resets the form, which also fills the grid, before the form
    ''' first appears, and it shades alternate grid rows.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        reset_mahal()
        Dim dgvCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        dgvCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering either filter box clears the other, which fires that box's TextChanged and empties
    ''' s1. As a result, at most one filter applies at a time.
    ''' </summary>
    Private Sub TextBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Enter
        Me.TextBox3.Clear()

    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        Me.TextBox4.Clear()
    End Sub

    ''' <summary>
    ''' Filters the grid to names containing the typed text, with quotes doubled. The condition
    ''' passes through ClsFunction.toPersianSQL before being joined with " and".
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If TextBox1.Enabled = False Then Exit Sub
        If Trim(Me.TextBox4.Text) <> "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" name_mahal like N'%" & Replace(Trim(Me.TextBox4.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_mahal()
        Me.TextBox1.Clear()
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1

            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Right Then Me.TextBox3.Focus()
    End Sub

    ''' <summary>
    ''' After a sort the current row is deselected. Unless an edit is open, the code box is also
    ''' emptied, so the form returns to the new-entry state.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If TextBox1.Enabled = False Then Exit Sub
            TextBox1.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs after Load. It clears the row highlight left by binding and puts the cursor in the name
    ''' box.
    ''' </summary>
    Private Sub Form_Mahal_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Me.TextBox2.Focus()
    End Sub
End Class
