' Maintains the rows of table p_shogl, each a code_shogl and a name_shogl, through a grid, a code
' box (TextboxX_chekadAll3), a name box (TextboxX_chekadAll1) and two search boxes. Typing or
' picking a code loads its name and sets the toolbar buttons, and those enabled states act as the
' form's mode. sabt_shogl, edit_shogl and delete_shogl each stop at once when their button is
' disabled, so the F-keys obey the same mode as clicks. Opening a row for edit writes sabt=0,
' flag=1 and inserts a FrmFlag row keyed by form name, user and the set_data codes, which other
' users see through FrmFlagShow. Saving or deleting removes that FrmFlag row again.
Imports fensaro

Public Class B_Frm_Mashagel
    ''' <summary>
    ''' Shared result table that nearly every method overwrites with its latest query, so a result
    ''' must be read before the next query runs; delete_chek uses its own local dt instead.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Either empty or a clause starting with " where", which dg_show_shogl puts between the table
    ''' name and the order by; the search boxes set it and reset_shogl empties it.
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' Doubles every single quote so the value stays inside an N'...' literal in the concatenated
    ''' queries; for example O'Neil becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
    ''' <summary>
    ''' Reloads the grid from p_shogl with the current s1 filter; if detaching the old source
    ''' throws, the method returns without reloading.
    ''' </summary>
    Sub dg_show_shogl()
        Try
            DataGridView4.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT code_shogl,name_shogl from p_shogl       " & s1 & " order by code_shogl", ClsFunction.DataType.DataTable)
        ' Designer columns are kept and bound by position, so column 0 must show code_shogl and
        ' column 1 name_shogl; a grid with fewer than two columns fails here.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "code_shogl"
        DataGridView4.Columns(1).DataPropertyName = "name_shogl"
        ' Clears the highlight of the first row; on an empty grid CurrentRow is Nothing and the
        ' exception is ignored.
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to new-entry state; setting " " and then clearing guarantees at least one
    ''' text change, so the code box's TextChanged handler runs and resets the name box and buttons
    ''' even when the box was already empty.
    ''' </summary>
    Private Sub reset_shogl()
        TextboxX_chekadAll3.Text = " "
        TextboxX_chekadAll3.Clear()
        ' Clearing the search boxes fires their TextChanged handlers, which may reload the grid;
        ' s1 is then emptied and the grid reloaded unfiltered anyway.
        TextBox2.Clear()
        TextBox3.Clear()
        s1 = ""
        dg_show_shogl()
        TextboxX_chekadAll3.Focus()
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves the code and name, inserting when the code is new and updating when it exists;
    ''' reachable only while SaveToolStripButton is enabled.
    ''' </summary>
    Private Sub sabt_shogl()
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub
        End If
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub
        End If
        If Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام شغل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        ' A name may belong to one code only: saving code 5 with a name that code 7 already has
        ' finds code 7 and stops, while code 5 keeping its own name matches nothing and passes.
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl <> N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "' and name_shogl = N'" & SqlText(Trim(TextboxX_chekadAll1.Text)) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The duplicate check is repeated after the confirmation dialog, so a row written while
        ' the dialog was open is also caught.
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl <> N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "' and name_shogl = N'" & SqlText(Trim(TextboxX_chekadAll1.Text)) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        ' Whether the code exists picks the statement: insert sets code_a through code_dy to 0,
        ' while update leaves those columns as they are.
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl = N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'    ", ClsFunction.DataType.DataTable)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            cmd.CommandText = "insert into p_shogl(code_shogl,name_shogl,sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_shogl,@name_shogl,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cmd.Parameters.AddWithValue("@code_shogl", Trim(TextboxX_chekadAll3.Text))
            cmd.Parameters.AddWithValue("@code_a", 0)
            cmd.Parameters.AddWithValue("@code_sh", 0)
            cmd.Parameters.AddWithValue("@code_b", 0)
            cmd.Parameters.AddWithValue("@code_da", 0)
            cmd.Parameters.AddWithValue("@code_dy", 0)
        Else
            cmd.CommandText = " update p_shogl set name_shogl=@name_shogl,sabt=@sabt,flag=@flag where code_shogl=@code_shogl     "
            cmd.Parameters.AddWithValue("@code_shogl", Trim(TextboxX_chekadAll3.Text))
            ' The code box is enabled only outside edit mode, so finding an existing code here
            ' means the user typed a code that is already stored; answering No leaves the table
            ' untouched.
            If TextboxX_chekadAll3.Enabled = True Then
                If Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری ثبت شده است.آیا می خواهید تغییرات ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            End If
        End If
        ' Parameters shared by both statements; sabt 1 and flag 0 mark the row as saved and not
        ' open, and set_sabt_shogl reads them to show the row in view mode.
        cmd.Parameters.AddWithValue("@name_shogl", Trim(TextboxX_chekadAll1.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.ExecuteNonQuery()
        ' Removes this user's open marker for the code, matching the same columns that edit_shogl
        ' inserts.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "' and salmali=" & "'" & "0" & "'" & " and code_a=" & "'" & set_data.code_a & "'" & "  and code_sh=" & "'" & set_data.code_sh & "'" & " and code_b=" & "'" & set_data.code_b & "'" & " and code_da=" & "'" & set_data.code_da & "'" & " and code_dy=" & "'" & set_data.code_dy & "'" & "  ", ClsFunction.DataType.DataTable)

        ' After the reset, the current cell moves to the last grid row without a highlight; on an
        ' empty grid the error is ignored.
        reset_shogl()
        Try
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 1).Cells(0)
            DataGridView4.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True only when the code appears in neither p_ep_famil.code_shogl nor
    ''' p_Ev_Ahkam_Moshakhasat.code_shogle; otherwise it shows a message and returns False.
    ''' </summary>
    Private Function delete_chek() As Boolean
        Dim bl As Boolean = False
        Dim dt As New DataTable
        Dim qry As String = ""
        qry = " SELECT code_shogl FROM p_ep_famil where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'     "
        qry &= "union SELECT code_shogle FROM p_Ev_Ahkam_Moshakhasat where code_shogle=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'     "
        If qry <> "" Then
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return bl
            End If
        End If

        bl = True
        Return bl
    End Function
    ''' <summary>
    ''' Deletes the code after checking that it exists and is not referenced, with the reference
    ''' check repeated after confirmation; reachable only while deleteToolStripButton is enabled.
    ''' </summary>
    Private Sub delete_shogl()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If delete_chek() = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Run again after the dialog, so a reference added while the dialog was open still blocks
        ' the delete.
        If delete_chek() = False Then Exit Sub
        Try
            ' If either delete throws, the same message as a blocked reference is shown and
            ' reset_shogl is skipped, so the form stays in its current mode.
            objDbfunctions.FunQry("delete from p_shogl where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'     ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & set_data.code_karbar & " and code =N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "' and salmali=" & "'" & "0" & "'" & " and code_a=" & "'" & set_data.code_a & "'" & "  and code_sh=" & "'" & set_data.code_sh & "'" & " and code_b=" & "'" & set_data.code_b & "'" & " and code_da=" & "'" & set_data.code_da & "'" & " and code_dy=" & "'" & set_data.code_dy & "'" & "  ", ClsFunction.DataType.DataTable)

            reset_shogl()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Opens the typed code for editing: it checks that the row still exists and that no other user
    ''' holds it, asks for confirmation, checks again, then marks the row and switches the form to
    ''' edit mode.
    ''' </summary>
    Private Sub edit_shogl()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' The row is gone, so the form resets to new-entry state.
            reset_shogl()
            Exit Sub
        Else
            ' A FrmFlagShow row for this form and code under a different CodeKarbar means another
            ' user has it open; the message names the user from the first row's NameKarbar.
            dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "' and salmali=" & "'" & "0" & "'" & " and code_a=" & "'" & set_data.code_a & "'" & "  and code_sh=" & "'" & set_data.code_sh & "'" & " and code_b=" & "'" & set_data.code_b & "'" & " and code_da=" & "'" & set_data.code_da & "'" & " and code_dy=" & "'" & set_data.code_dy & "'" & "  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Repeated after the dialog so a user who opened the row meanwhile is still detected.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "' and salmali=" & "'" & "0" & "'" & " and code_a=" & "'" & set_data.code_a & "'" & "  and code_sh=" & "'" & set_data.code_sh & "'" & " and code_b=" & "'" & set_data.code_b & "'" & " and code_da=" & "'" & set_data.code_da & "'" & " and code_dy=" & "'" & set_data.code_dy & "'" & "  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Records this user as holding the code; sabt_shogl and delete_shogl later delete exactly
        ' this row.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "',N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "','" & "0" & "'" & ",'" & set_data.code_a & "'" & ",'" & set_data.code_sh & "'" & ",'" & set_data.code_b & "'" & ",'" & set_data.code_da & "'" & ",'" & set_data.code_dy & "'" & ")", ClsFunction.DataType.DataTable)


        ' With flag 1, set_sabt_shogl puts this row in view mode for anyone who types its code, so
        ' this form switches itself to edit mode directly on the next line.
        objDbfunctions.FunQry("update p_shogl set sabt='0',flag='1' where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'  ", ClsFunction.DataType.DataTable)
        set_sabt_edit_shogl()

        TextboxX_chekadAll1.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode: the code is locked and the name editable, Save and Delete are on, Edit and New
    ''' are off. A disabled code box is the flag that FormClosing, dg_select, the search boxes and
    ''' sorting test for an edit in progress.
    ''' </summary>
    Private Sub set_sabt_edit_shogl()
        TextboxX_chekadAll3.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextboxX_chekadAll1.Enabled = True
    End Sub
    ''' <summary>
    ''' Picks the mode from the stored row. An unknown code gives new entry: Save on, Delete and
    ''' Edit off. A row with sabt or flag true gives view mode: name locked, Edit and New on. A row
    ''' with both false goes straight to edit mode.
    ''' </summary>
    Private Sub set_sabt_shogl()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_shogl where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'     ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If (dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True) Then
                TextboxX_chekadAll3.Enabled = True
                TextboxX_chekadAll1.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_shogl()
            End If
        Else
            TextboxX_chekadAll3.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextboxX_chekadAll1.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Runs on every keystroke, so typing 12 looks up code 1 and then code 12, each time refilling
    ''' the name box and resetting the mode.
    ''' </summary>
    Private Sub TextboxX_chekadAll3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll3.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_shogl from p_shogl where code_shogl=N'" & SqlText(Trim(TextboxX_chekadAll3.Text)) & "'      ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_chekadAll1.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            TextboxX_chekadAll1.Clear()
        End If
        set_sabt_shogl()
    End Sub
    ''' <summary>
    ''' Loads the clicked grid row into the code box, ignored in edit mode so the locked code cannot
    ''' be replaced. Setting the text fires TextChanged, which loads the name and mode; errors such
    ''' as no current row are ignored.
    ''' </summary>
    Private Sub dg_select()
        If TextboxX_chekadAll3.Enabled = False Then Exit Sub
        Try
            dt = objDbfunctions.FunQry("select code_shogl from p_shogl where code_shogl = N'" & SqlText(Trim(DataGridView4.CurrentRow.Cells(0).Value.ToString)) & "'     ", ClsFunction.DataType.DataTable)
            ' The grid may be stale, so the code is looked up again and the form resets when the
            ' row is gone.
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_shogl()
                Exit Sub
            End If
            TextboxX_chekadAll3.Text = Trim(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            DataGridView4.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' KeyUp follows arrow moves, so the row the keyboard lands on is loaded; Right moves focus to
    ''' the code search box.
    ''' </summary>
    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()
        If e.KeyCode = Windows.Forms.Keys.Right Then
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Entering one search box clears the other, and that box's TextChanged empties s1, so only one
    ''' filter is active at a time.
    ''' </summary>
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox3.Clear()
    End Sub
    ''' <summary>
    ''' Filters the grid by a code substring, but only outside edit mode; typing 12 builds " where "
    ''' followed by toPersianSQL applied to " code_shogl like N'%12%' ".
    ''' </summary>
    Private Sub Textbox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If TextboxX_chekadAll3.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox2.Text) <> "" Then
            s1 = " where " + ClsFunction.toPersianSQL(" code_shogl like N'%" + SqlText(Trim(TextBox2.Text)) + "%' ")
        Else
            s1 = ""
        End If
        dg_show_shogl()
        ' Clearing the code box after the reload drops any loaded row and, through TextChanged,
        ' returns the buttons to new-entry state.
        TextboxX_chekadAll3.Clear()
    End Sub
    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        TextBox2.Clear()
    End Sub
    ''' <summary>
    ''' Same filtering as the code search, on name_shogl.
    ''' </summary>
    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextboxX_chekadAll3.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox3.Text) <> "" Then
            s1 = " where " + ClsFunction.toPersianSQL(" name_shogl like N'%" + SqlText(Trim(TextBox3.Text)) + "%' ")
        Else
            s1 = ""
        End If

        dg_show_shogl()
        TextboxX_chekadAll3.Clear()
    End Sub
    ''' <summary>
    ''' Enter moves focus into the grid with its first row current and highlighted, without an error
    ''' when the grid is empty; Left moves to the name search box.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                DataGridView4.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView4
            Try
                DataGridView4.CurrentCell = DataGridView4.Rows.Item(0).Cells(0)
                DataGridView4.Rows.Item(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Windows.Forms.Keys.Left Then
            TextBox3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the code search box's keys, with Right going back to the code search box.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                DataGridView4.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView4
            Try
                DataGridView4.CurrentCell = DataGridView4.Rows.Item(0).Cells(0)
                DataGridView4.Rows.Item(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Windows.Forms.Keys.Right Then
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves on to the name box only when a code is typed; otherwise an error is
    ''' shown and focus stays.
    ''' </summary>
    Private Sub TextboxX_chekadAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll3.Text) <> "" Then
                TextboxX_chekadAll1.Focus()
                Exit Sub
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll3.Focus()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down with a name moves focus to the Save button without saving; Up returns to the
    ''' code box.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll1.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
                Exit Sub
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام شغل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll1.Focus()
                Exit Sub
            End If
        End If
    End Sub
    ''' <summary>
    ''' Closing is refused while the code box is disabled, that is, from edit_shogl until a save,
    ''' delete or reset, so an edit is not left unfinished.
    ''' </summary>
    Private Sub Form_Mashagel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextboxX_chekadAll3.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' F2 gives a new entry (only when New is enabled), F4 saves, F8 edits and F5 deletes; F10 is
    ''' only marked handled.
    ''' </summary>
    Private Sub Form_Mashagel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_shogl()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_shogl()
        End If
        If e.KeyCode = Keys.F8 Then
            edit_shogl()
        End If
        If e.KeyCode = Keys.F5 Then
            delete_shogl()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this handles Load; the reset at the end fills the grid and sets the
    ''' initial mode.
    ''' </summary>
    Private Sub Form_Mashagel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim dgvCellStyle = New DataGridViewCellStyle()
        dgvCellStyle.BackColor = Color.WhiteSmoke
        DataGridView4.AlternatingRowsDefaultCellStyle = dgvCellStyle
        reset_shogl()
    End Sub
    ''' <summary>
    ''' Both buttons close the form, and FormClosing can still cancel the close.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button1.Click
        Me.Close()
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_shogl()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_shogl()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_shogl()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_shogl()
    End Sub
    ''' <summary>
    ''' Sorting moves the highlight, so it is cleared; outside edit mode the code box is emptied as
    ''' well, which returns the form to new-entry state.
    ''' </summary>
    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted
        Try
            DataGridView4.CurrentRow.Selected = False
            If TextboxX_chekadAll3.Enabled = False Then Exit Sub
            TextboxX_chekadAll3.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form is visible, when focusing the code box can take effect, and clears any
    ''' row highlight left from binding.
    ''' </summary>
    Private Sub Form_Mashagel_Shown1(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        TextboxX_chekadAll3.Focus()
    End Sub
End Class
