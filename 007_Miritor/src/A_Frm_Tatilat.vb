' Maintains the p_tatili list, where each row has a numeric code, a name and a flag
' (ezafe_be_karkard), through one form with a grid, a code box (TextBox1), a name box (TextBox2),
' a search box (TextBox3) and a checkbox. Typing or picking a code fires Textbox1_TextChanged,
' which loads the row and calls set_sabt_tatili to choose new-entry, view or edit mode from the
' row's sabt and flag columns. Editing takes a lock row in FrmFlag and sets flag, and saving
' clears both. While a record is being edited, TextBox1 stays disabled, and other handlers check
' that to ignore grid clicks, filtering and sorting and to refuse closing.
Imports chekad.JcDbfunctions

Public Class A_Frm_Tatilat
    ''' <summary>
    ''' Shared result table: every query replaces it, so a method must read its rows before calling
    ''' another method that queries.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra SQL condition starting with " and " that dg_show_tatili appends to its WHERE clause;
    ''' empty means the grid is unfiltered.
    ''' </summary>
    Dim s1 As String

    Private Function max_code_tatili() As Integer
        ' max() returns one row even on an empty table, and its NULL becomes "" whose Val is 0, so
        ' the result is 1; with a highest code of 7 it is 8.
        dt = objDbfunctions.FunQry("SELECT max(code_tatili) as [max] FROM p_tatili ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_tatili = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_tatili = 1
        End If

        ' Zero means no new code can be given, for example a highest code of 999 gives 1000 and
        ' then 0; callers test for a value below 1.
        If max_code_tatili > 999 Then
            max_code_tatili = 0
        End If
    End Function

    Sub dg_show_tatili()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' One fixed name is always hidden from the grid; the search condition in s1 goes before
        ' the ORDER BY.
        dt = objDbfunctions.FunQry("SELECT code_tatili,name_tatili,ezafe_be_karkard from p_tatili where name_tatili<> N'هیچکدام' " & s1 & " order by code_tatili", ClsFunction.DataType.DataTable)
        ' Columns are bound by position, so the grid's designed columns must stay in the order
        ' code, name, flag.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_tatili"
        DataGridView1.Columns(1).DataPropertyName = "name_tatili"
        DataGridView1.Columns(2).DataPropertyName = "ezafe_be_karkard"
        Try
            ' CurrentRow is Nothing on an empty grid, so the exception is swallowed.
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    Private Sub reset_tatili()
        ' Setting a space before clearing guarantees at least one TextChanged even when the box is
        ' already empty, so Textbox1_TextChanged reruns set_sabt_tatili and restores new-entry
        ' buttons.
        Me.TextBox1.Text = " "
        Me.TextBox1.Clear()
        Me.TextBox3.Clear()
        ' The search filter is dropped before the reload, so the full list is shown.
        s1 = ""
        Call dg_show_tatili()
        Try
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Me.TextBox2.Focus()
        Me.CheckBoxX4.Checked = True
    End Sub

    Private Sub sabt_tatili()
        ' F4 reaches this method whatever the button state, so this check is the real gate for
        ' saving.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If Trim(Me.TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع تعطیلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.TextBox2.Focus()
            Exit Sub
        End If

        ' Looks for the same name under another code; with an empty code box Val gives 0, so every
        ' existing row is compared.
        dt = objDbfunctions.FunQry("SELECT code_tatili FROM p_tatili where code_tatili <>'" & Val(TextBox1.Text) & "' and name_tatili = N'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        '***************************************************
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Repeated after the confirmation dialog, so a matching name saved while the dialog was
        ' open is still caught.
        dt = objDbfunctions.FunQry("SELECT code_tatili FROM p_tatili where code_tatili <>'" & Val(TextBox1.Text) & "' and name_tatili = N'" & Replace(Trim(Me.TextBox2.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Me.TextBox2.Focus()
            Exit Sub
        End If
        Dim code_tat As Integer = Val(Me.TextBox1.Text)
        ' A blank code needs a new number, which is impossible once max_code_tatili returns 0.
        If Trim(Me.TextBox1.Text) = "" AndAlso max_code_tatili() < 1 Then
            Pmsgbox.ShowMessage(1, "کد جدید قابل ثبت نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' Chooses insert or update by whether the code exists; dt must be tested before
        ' max_code_tatili on the next line overwrites it.
        dt = objDbfunctions.FunQry("SELECT code_tatili FROM p_tatili where code_tatili ='" & Val(TextBox1.Text) & "'", ClsFunction.DataType.DataTable)

        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()

        If dt.Rows.Count < 1 Then
            ' A blank code takes the next free number; a typed code, already limited by
            ' Textbox1_TextChanged, is kept.
            If Trim(Me.TextBox1.Text) = "" Then code_tat = max_code_tatili()
            cmd.CommandText = "insert into p_tatili(code_tatili,name_tatili,ezafe_be_karkard,sabt,flag)values(@code_tatili,@name_tatili,@ezafe_be_karkard,@sabt,@flag)"
            cmd.Parameters.AddWithValue("@code_tatili", code_tat)
        Else
            cmd.CommandText = " update p_tatili set ezafe_be_karkard=@ezafe_be_karkard,flag=@flag,name_tatili=@name_tatili,sabt=@sabt where code_tatili='" & Val(TextBox1.Text) & "'"
        End If

        cmd.Parameters.AddWithValue("@name_tatili", Trim(Me.TextBox2.Text))
        cmd.Parameters.AddWithValue("@ezafe_be_karkard", Me.CheckBoxX4.Checked)
        ' sabt 1 with flag 0 marks the row as saved and not open, which set_sabt_tatili shows in
        ' view mode.
        cmd.Parameters.AddWithValue("@sabt", 1)

        cmd.Parameters.AddWithValue("@flag", 0)

        cmd.ExecuteNonQuery()

        ' Removes this user's lock row taken in edit_tatili; it must run before reset_tatili
        ' because the code is read from TextBox1, which reset empties.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Call reset_tatili()
        Try
            ' After the reload, makes a cell of the last row current so the grid scrolls to the
            ' end, then clears its selection.
            Me.DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)
            Me.DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try

    End Sub

    Private Sub delete_tatili()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        ' Code 1 can never be deleted from this form.
        If Val(TextBox1.Text) = 1 Then
            Pmsgbox.ShowMessage(1, "ردیف فوق قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Any exception in this block shows the in-use message and leaves the form and its mode as
        ' they were.
        Try

            objDbfunctions.FunQry("delete from p_tatili where code_tatili='" & Val(Me.TextBox1.Text) & "'", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            Call reset_tatili()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub edit_tatili()
        If editToolStripButton.Enabled = False Then Exit Sub
        ' Confirms the row still exists before locking it, and resets the form if it is gone.
        dt = objDbfunctions.FunQry("SELECT code_tatili FROM p_tatili where code_tatili ='" & Val(TextBox1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Call reset_tatili()
            Exit Sub
        End If
        ' A FrmFlagShow row for this form, code and scope under another user means that user has
        ' it open; their name is shown and editing stops.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If MyRecord.Edit_Enable("p_tatili", Trim(Me.TextBox2.Text), True) = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub
        If MyRecord.Edit_Enable("p_tatili", Trim(Me.TextBox2.Text), True) = False Then Exit Sub

        ' The lock check is repeated after the dialog for a user who opened the row meanwhile.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            ' Takes the lock for this user and sets sabt 0 and flag 1, so other sessions see the
            ' row in view mode and their own edit is stopped by the check above.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBox1.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("update p_tatili set sabt='0',flag='1' where code_tatili='" & Val(Me.TextBox1.Text) & "'", ClsFunction.DataType.DataTable)
            Call set_sabt_edit_tatili()
            Me.TextBox2.Focus()
        End If
    End Sub

    Private Sub set_sabt_edit_tatili()
        ' A disabled code box is the editing marker read by dg_select, the search box, sorting and
        ' FormClosing.
        Me.TextBox1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        ' Code 2 keeps its name fixed; only the checkbox can change.
        If Val(TextBox1.Text) = 2 Then
            Me.TextBox2.Enabled = False
        Else
            Me.TextBox2.Enabled = True
        End If
        Me.CheckBoxX4.Enabled = True
    End Sub

    Private Sub set_sabt_tatili()
        ' Three modes: a row with sabt or flag set shows read-only with Edit and New enabled; a
        ' row with both cleared goes straight to edit mode; a missing row allows new entry.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_tatili where code_tatili ='" & Val(TextBox1.Text) & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            ' For example sabt 0 with flag 1, the state edit_tatili leaves while another user
            ' edits, gives view mode.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                Me.TextBox1.Enabled = True
                Me.TextBox2.Enabled = False
                Me.CheckBoxX4.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                Call set_sabt_edit_tatili()
            End If
        Else
            Me.TextBox1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            Me.TextBox2.Enabled = True
            Me.CheckBoxX4.Enabled = True
        End If
    End Sub

    Private Sub Textbox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Loads the name and checkbox when the typed code exists; otherwise the entry is treated
        ' as a new record.
        dt = objDbfunctions.FunQry("SELECT name_tatili,ezafe_be_karkard from p_tatili where code_tatili='" & Val(TextBox1.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Me.TextBox2.Text = Trim(dt.Rows(0).Item(0).ToString)
            Me.CheckBoxX4.Checked = dt.Rows(0).Item(1)
        Else
            ' Only the next free code may be typed for a new record. With a maximum of 7, typing 8
            ' is allowed and 9 is rejected. Once codes pass 999 the limit is 0, and a typed code is
            ' then taken as it is.
            Dim max_c As Integer = max_code_tatili()
            If max_c > 0 And Val(Me.TextBox1.Text) > max_c Then
                ' The message names the highest allowed code, computed again here.
                Pmsgbox.ShowMessage(1, "کد  " & max_code_tatili() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.TextBox1.Clear()
                Me.TextBox1.Focus()
                Exit Sub
            End If
            Me.TextBox2.Clear()
            Me.CheckBoxX4.Checked = True
        End If
        Call set_sabt_tatili()
        ' Input such as "0" or letters gives Val below 1 and is cleared; the clear runs this
        ' handler once more with empty text.
        If Val(TextBox1.Text) < 1 Then
            Me.TextBox1.Clear()
        End If
    End Sub

    Private Sub dg_select()
        ' Grid picks are ignored while a record is in edit mode.
        If TextBox1.Enabled = False Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        Try
            ' Re-reads the code so a row deleted by another user resets the form instead of
            ' loading; errors such as no current row are swallowed.
            dt = objDbfunctions.FunQry("select code_tatili from p_tatili where code_tatili = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Call reset_tatili()
                Exit Sub
            End If
            ' Setting the code box fires Textbox1_TextChanged, which loads the row and sets the
            ' mode.
            Me.TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Call dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Call dg_select()
        ' The Right key jumps from the grid to the search box.
        If e.KeyCode = Keys.Right Then
            Me.TextBox3.Focus()
        End If
    End Sub

    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Filtering is blocked during editing because it would clear the code box.
        If TextBox1.Enabled = False Then Exit Sub

        If Trim(Me.TextBox3.Text) <> "" Then
            ' Quotes are doubled and the pattern is passed through toPersianSQL before being
            ' stored in s1.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_tatili like N'%" & Replace(Trim(Me.TextBox3.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        Call dg_show_tatili()
        ' Clearing the code puts the form in new-entry state after each filter change.
        Me.TextBox1.Clear()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        ' Enter moves focus into the grid and selects its first row.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub Textbox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.TextBox2.Focus()
        End If
    End Sub

    Private Sub Textbox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Focus moves on to the Save button only once a name is present.
            If Trim(Me.TextBox2.Text) <> "" Then
                Me.ActiveControl = Me.BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع تعطیلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Me.TextBox2.Focus()
            End If
        End If
    End Sub


    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_tatili()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        Call edit_tatili()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        Call delete_tatili()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Call reset_tatili()
    End Sub

    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing is refused while a record is in edit mode, so its lock and flag are only
        ' released through saving.
        If TextBox1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            e.Cancel = True
        End If
    End Sub

    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F10 is marked handled; F2 new, F4 save, F8 edit and F5 delete follow, with only F2
        ' checking its button here because the other methods check their own.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If

        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            Call reset_tatili()
        End If
        If e.KeyCode = Keys.F4 Then
            Call sabt_tatili()
        End If
        If e.KeyCode = Keys.F8 Then
            Call edit_tatili()
        End If
        If e.KeyCode = Keys.F5 Then
            Call delete_tatili()
        End If

    End Sub

    ''' <summary>
    ''' Runs on Load despite its name; reset fills the grid before the alternating row colour is
    ''' set.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Call reset_tatili()
        Dim style As New System.Windows.Forms.DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' Sorting reorders rows, so the selection is dropped and the code box cleared unless a
            ' record is in edit mode.
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If TextBox1.Enabled = False Then Exit Sub
            Me.TextBox1.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    Private Sub Frm_tatili_tahsili_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            Me.DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        ' Runs once the form is visible, so focus and deselection set during Load are applied
        ' again here.
        Me.TextBox2.Focus()

    End Sub

    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        If e.KeyCode = Keys.Up Then Me.TextBox2.Focus()
        ' Down or Enter on the checkbox moves to the Save button, Up goes back to the name.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
End Class
