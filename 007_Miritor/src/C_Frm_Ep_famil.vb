''' <summary>
''' Edits the family-member rows of table p_ep_famil that belong to the person whose code sits in
''' C_Frm_Etlate_persnel12.TextBox1, one row per code_famil. The code box TextBox3 drives the form:
''' each change of its text reloads that row into the input boxes and calls set_sabt, which reads
''' the row's sabt flag from the database and switches between a locked view of a saved row, an open
''' edit of an existing row, and entry of a new row. edit writes sabt 0 to unlock a row, sabt writes
''' the fields back with sabt 1 (insert under a new code or update), and delete removes the row.
''' reset runs after each of these and on load, clearing the code box and rebinding the grid so grid
''' and inputs match the table.
''' </summary>
Public Class C_Frm_Ep_famil

    ''' <summary>
    ''' Code of the row picked for the TextBox9 field; empty means none, and sabt then stores
    ''' DBNull. Set by Textbox3_TextChanged when a row loads, cleared by the Delete or Back keys in
    ''' TextBox9. Being Public, code outside this class can assign it.
    ''' </summary>
    Public code_shogl As String
    ''' <summary>
    ''' Scratch table shared by most methods; each query overwrites it, so a value read from it must
    ''' be used before the next query or the next TextBox3 text change.
    ''' </summary>
    Private dt As New DataTable
    Private s1 As String

#Region "Functions"

    ''' <summary>
    ''' Opens B_Frm_Mashagel modally and disposes it once it closes, so the next click works on a
    ''' fresh instance.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        B_Frm_Mashagel.ShowDialog()
        B_Frm_Mashagel.Dispose()
    End Sub

    ''' <summary>
    ''' Doubles each single quote so the text can sit inside a quoted SQL literal; for example
    ''' O'Neil becomes O''Neil.
    ''' </summary>
    Private Function sql_str(ByVal text As String) As String
        Return Replace(text, "'", "''")
    End Function

#Region "dataGridView"

    ''' <summary>
    ''' Next free code_famil for the current person: MAX + 1, held to the range 1..999, with 0
    ''' meaning no code is left.
    ''' </summary>
    Private Function max_code() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_famil) as [max] FROM p_ep_famil where code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' With no family rows MAX returns NULL, ToString gives an empty string and Val gives
            ' 0, so the result is 1. With codes 1, 2 and 5 the result is 6, because gaps are not
            ' reused.
            max_code = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code = 1
        End If
        ' A person whose highest code is 999 gets 1000 here, which becomes 0; sabt reads 0 as "no
        ' new code can be assigned" and Textbox3_TextChanged skips its range check.
        If max_code > 999 Then max_code = 0
    End Function

    ''' <summary>
    ''' Rebinds the grid to the current person's rows, ordered by code_famil. Columns are mapped by
    ''' position, so the grid's designer columns must stay in the order code, name, family name,
    ''' relation, ID, certificate number.
    ''' </summary>
    Sub dg_show()
        ' If clearing the old binding throws, the method returns and the grid keeps its old data.
        Try : DataGridView1.DataSource = Nothing : Catch : Exit Sub : End Try
        dt = objDbfunctions.FunQry("SELECT code_famil,nam,famili,nesbat,code_meli,sh_sh from p_ep_famil where code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  order by code_famil", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_famil"
        DataGridView1.Columns(1).DataPropertyName = "nam"
        DataGridView1.Columns(2).DataPropertyName = "famili"
        DataGridView1.Columns(3).DataPropertyName = "nesbat"
        DataGridView1.Columns(4).DataPropertyName = "code_meli"
        DataGridView1.Columns(5).DataPropertyName = "sh_sh"

        ' Clears the highlight so that binding does not look like a row was picked; dg_select acts
        ' only on selected rows.
        Try : DataGridView1.CurrentRow.Selected = False : Catch : End Try

    End Sub

#End Region

    ''' <summary>
    ''' Returns the form to new-row state and refreshes the grid.
    ''' </summary>
    Sub reset()
        ' A space is written first so TextChanged fires even when the box is already empty; the
        ' handler then clears the inputs and calls set_sabt, which enables the form for a new row.
        TextBox3.Text = " "
        TextBox3.Clear()
        dg_show()
        Try : DataGridView1.CurrentRow.Selected = False : Catch : End Try
        TextBox4.Focus()
    End Sub


    ''' <summary>
    ''' Validates the inputs, then inserts a new row or updates the existing one with sabt 1, which
    ''' locks it again.
    ''' </summary>
    Private Sub sabt()

        ' F4 calls this method directly, so checking the button's state keeps the shortcut from
        ' saving while set_sabt has saving turned off.
        If SaveToolStripButton.Enabled = False Then Exit Sub

        If Trim(TextBox4.Text) = "" Then '-----------------------------------------'نام'
            Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus() : Exit Sub
        End If

        If Trim(TextBox5.Text) = "" Then '-------------------------------------'نام خانوادگی'

            Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox5.Focus() : Exit Sub
        End If

        If Trim(TextBox6.Text) = "" Then '-------------------------------- 'شماره شناسنامه '

            Pmsgbox.ShowMessage(1, "لطفا شماره شناسنامه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Focus() : Exit Sub
        End If
        '--------------------------------------------------------------------'نسبت'
        If ComboBox1.SelectedItem = Nothing Then

            Pmsgbox.ShowMessage(1, "لطفا نسبت را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Focus() : Exit Sub
        End If

        ' controle_tarikh_rooz shows its own message on failure; only focus is moved here.
        If Not controle_tarikh_rooz(Trim(TextBox7.Text), "تولد", "<=now") Then TextBox7.Focus() : Exit Sub

        If Val(TextBox8.Text) < 1 Then '-------------------------------- 'کد ملی'

            Pmsgbox.ShowMessage(1, "لطفا کد ملی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox8.Focus() : Exit Sub
        End If

        ' The ID must be exactly 10 digits; a leading zero counts, so 0123456789 passes.
        ' MaxLength 10 caps the upper end.
        If Len(Trim(TextBox8.Text)) <> 10 Or Trim(TextBox8.Text) Like "*[!0-9]*" Then '-------------------------- 'کد ملی نا معتبر '

            Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox8.Focus() : Exit Sub
        End If
        Dim dt As New DataTable
        ' Rejects an ID already stored for another family member of the same person; the row with
        ' the current code is left out so an unchanged ID on update does not count as a duplicate.
        dt = objDbfunctions.FunQry(" select code_meli from p_ep_famil where ( code_p ='" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' and code_famil<> '" & Val(TextBox3.Text) & " ' ) and code_meli ='" & sql_str(Trim(TextBox8.Text)) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "کد ملی فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox8.Focus() : Exit Sub
        End If
        ' A picked job code must still exist in p_shogl; an empty code skips this check and is
        ' stored as NULL.
        dt = objDbfunctions.FunQry("SELECT code_shogl FROM p_shogl where code_shogl =N'" & sql_str(code_shogl) & "'", ClsFunction.DataType.DataTable) ' '-----شغل '
        If dt.Rows.Count < 1 And code_shogl <> "" Then
            Pmsgbox.ShowMessage(1, " شغل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        Dim max_code_ As Integer : max_code_ = Val(TextBox3.Text)

        ' Whether a row with this code exists for the person decides insert or update.
        dt = objDbfunctions.FunQry("SELECT code_famil FROM p_ep_famil where code_famil ='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
        Dim sqlcmd As New SqlClient.SqlCommand
        sqlcmd.Connection = ClsFunction.setcon()

        If dt.Rows.Count < 1 Then
            ' A blank code box takes the next code from max_code. A typed code that has no row is
            ' inserted under that number; Textbox3_TextChanged already refused numbers above the
            ' next free code, so only gaps and the next code reach here.
            If Trim(TextBox3.Text) = "" Then max_code_ = max_code()
            ' Also catches a typed 0, since Val of the box is then 0.
            If max_code_ = 0 Then
                Pmsgbox.ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus() : Exit Sub
            End If
            ' Only the insert binds @code_p and @code_famil; the parameters added after this If
            ' are shared by both statements.
            sqlcmd.CommandText = "insert into p_ep_famil(code_p, code_famil, nam, famili, sh_sh, nesbat, tarikh_tavalod, code_meli, code_shogl, sabt)" _
                                & "values(@code_p,@code_famil,@nam,@famili,@sh_sh,@nesbat,@tarikh_tavalod,@code_meli,@code_shogl,@sabt)"
            sqlcmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            sqlcmd.Parameters.AddWithValue("@code_famil", max_code_)
        Else
            ' The update keys on the code from TextBox3 and the current person; the other values
            ' come from the shared parameters below.
            sqlcmd.CommandText = " update p_ep_famil set nam=@nam, famili=@famili, sh_sh=@sh_sh, nesbat=@nesbat, tarikh_tavalod=@tarikh_tavalod, code_meli=@code_meli, code_shogl=@code_shogl," _
                                & " sabt=@sabt where code_famil='" & max_code_ & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' "

        End If
        sqlcmd.Parameters.AddWithValue("@nam", Trim(TextBox4.Text))
        sqlcmd.Parameters.AddWithValue("@famili", Trim(TextBox5.Text))
        sqlcmd.Parameters.AddWithValue("@sh_sh", Trim(TextBox6.Text))
        sqlcmd.Parameters.AddWithValue("@nesbat", Trim(ComboBox1.Text))
        sqlcmd.Parameters.AddWithValue("@tarikh_tavalod", Trim(TextBox7.Text))
        sqlcmd.Parameters.AddWithValue("@code_meli", Trim(TextBox8.Text))
        ' An empty job code is stored as DBNull rather than an empty string, so the foreign key on
        ' code_shogl is not tested against it.
        If code_shogl = "" Then
            sqlcmd.Parameters.AddWithValue("@code_shogl", System.DBNull.Value)
        Else
            sqlcmd.Parameters.AddWithValue("@code_shogl", code_shogl)
        End If
        ' sabt 1 marks the row as saved; set_sabt then shows it locked until edit writes 0.
        sqlcmd.Parameters.AddWithValue("@sabt", 1)

        Try
            sqlcmd.ExecuteNonQuery()
            ' The code is reported only for rows numbered by max_code, since a typed code is
            ' already known to the user.
            If Trim(TextBox3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & max_code_ & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Catch ex As SqlClient.SqlException
            ' The job was deleted between the check above and the save. The stale code is dropped
            ' and the job picker reopened; the method returns without reset, so the inputs stay
            ' for a second save.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY ") Then
                Pmsgbox.ShowMessage(1, "شغل فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                code_shogl = "" : TextBox9.Clear()
                F1_Frm_List0.frm_name = "form_ep_famil_shogl" : TextBox9.Focus() : F1_Frm_List0.ShowDialog() : F1_Frm_List0.Dispose() : Exit Sub
            Else
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End Try

        ' reset leaves the new-row state; the grid's current cell is then moved to the last row,
        ' where a newly added code usually appears in code order, and unselected.
        reset()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the row for the code in TextBox3 after confirmation; F5 calls this too, hence the
    ''' button check.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox3.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus() : Exit Sub

        Else

            dt = objDbfunctions.FunQry("SELECT code_famil FROM p_ep_famil where code_famil ='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then

                Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                Try

                    ' The delete runs through FunQry, and any exception is reported as the row
                    ' being in use elsewhere, whatever its cause.
                    objDbfunctions.FunQry("delete from p_ep_famil where code_famil='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
                    reset()


                Catch ex As Exception

                    ' On failure reset is not called, so the form keeps its current state.
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlocks an existing row for editing by setting its sabt flag to 0 in the database. Because
    ''' the flag is stored, the row stays unlocked until sabt saves it with 1.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox3.Text) = "" Then

            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus() : Exit Sub
        Else
            dt = objDbfunctions.FunQry("SELECT code_famil FROM p_ep_famil where code_famil ='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then

                Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset() : Exit Sub
            End If
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        ' The update must run before set_sabt, which reads the flag back to decide which controls
        ' to enable.
        objDbfunctions.FunQry("update p_ep_famil set sabt='0' where code_famil='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
        set_sabt()
        TextBox4.Focus()

    End Sub

    ''' <summary>
    ''' Sets the form's mode from the stored sabt of the row in TextBox3. Saved row (True): only the
    ''' code box, Edit and New work. Unlocked row (False): the code box and New are off, inputs,
    ''' Save and Delete on. No row: inputs, Save and New on, Delete and Edit off.
    ''' </summary>
    Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_ep_famil where code_famil ='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' The column is compared with True, so a NULL sabt ends up in the unlocked branch.
            If dt.Rows(0).Item(0) = True Then
                TextBox3.Enabled = True
                TextBox4.Enabled = False
                TextBox5.Enabled = False
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                TextBox8.Enabled = False
                TextBox9.Enabled = False
                ComboBox1.Enabled = False

                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True

            Else
                ' Disabling TextBox3 here also stops grid picks and sorting from changing the row,
                ' and makes FormClosing refuse to close until the row is saved.
                TextBox3.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False

                TextBox4.Enabled = True
                TextBox5.Enabled = True
                TextBox6.Enabled = True
                TextBox7.Enabled = True
                TextBox8.Enabled = True
                TextBox9.Enabled = True
                ComboBox1.Enabled = True
            End If
        Else
            ' No row with this code: state for entering a new one.
            TextBox3.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True

            TextBox4.Enabled = True
            TextBox5.Enabled = True
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            TextBox8.Enabled = True
            TextBox9.Enabled = True
            ComboBox1.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Runs on each change of the code text, including every keystroke and each time code sets it,
    ''' so typing 12 loads code 1 first and then code 12.
    ''' </summary>
    Private Sub Textbox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        ' Val turns an empty or non-numeric box into 0, which matches no row and falls to the
        ' new-row branch.
        dt = objDbfunctions.FunQry("SELECT nam,famili,sh_sh,nesbat,tarikh_tavalod,code_meli,code_shogl from p_ep_famil where code_famil='" & Val(TextBox3.Text) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            TextBox4.Text = Trim(dt.Rows(0).Item(0).ToString)
            TextBox5.Text = Trim(dt.Rows(0).Item(1).ToString)
            TextBox6.Text = Trim(dt.Rows(0).Item(2).ToString)
            ComboBox1.Text = Trim(dt.Rows(0).Item(3).ToString)
            TextBox7.Text = Trim(dt.Rows(0).Item(4).ToString)
            TextBox8.Text = Trim(dt.Rows(0).Item(5).ToString)
            ' The job code comes from the row and its name is looked up in p_shogl; when that job
            ' no longer exists, TextBox9 is cleared but code_shogl keeps the code, which sabt then
            ' reports.
            code_shogl = Trim(dt.Rows(0).Item(6).ToString)
            dt = objDbfunctions.FunQry("SELECT name_shogl from p_shogl where code_shogl=N'" & sql_str(code_shogl) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBox9.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBox9.Clear()
            End If

        Else
            ' Example: with codes 1 to 4 the next code is 5; typing 7 shows 5 as not yet used and
            ' clears the box, while typing 5 gives an empty form for a new row with code 5.
            Dim max_code_ As Integer = max_code()
            If max_code_ > 0 And Val(TextBox3.Text) > max_code_ Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                TextBox3.Focus() : Exit Sub
            End If
            TextBox4.Clear()
            TextBox5.Clear()
            TextBox6.Clear()
            ComboBox1.SelectedItem = Nothing
            TextBox7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            code_shogl = ""
        End If
        ' Called on both branches, so the buttons and inputs follow the loaded row or switch to
        ' new-row mode.
        set_sabt()
        ' Clearing raises TextChanged again with an empty box, which repeats the new-row branch
        ' once and then stops because the text no longer changes.
        If Val(TextBox3.Text) < 1 Then TextBox3.Clear() : Exit Sub

    End Sub

    ''' <summary>
    ''' Loads the clicked or keyed-to grid row through TextBox3, whose TextChanged fills the inputs.
    ''' </summary>
    Sub dg_select()
        ' A disabled code box means a row is open for editing; switching rows then is blocked so
        ' the unsaved row is not replaced.
        If TextBox3.Enabled = False Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        Try
            ' Checks the row still exists before loading it; if it was deleted, reset refreshes
            ' the grid. Errors such as a missing current row end silently in the Catch.
            dt = objDbfunctions.FunQry("select code_famil FROM p_ep_famil where code_famil = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and code_p = '" & sql_str(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset() : Exit Sub
            End If
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString) : DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception : End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
    End Sub

    Private Sub Textbox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox4.Focus()
    End Sub

    Private Sub Textbox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox4.Text) <> "" Then : TextBox5.Focus()
            Else

                Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus()
            End If
            Exit Sub
        End If

    End Sub

#End Region

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()

    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>
    ''' Closing is refused while TextBox3 is disabled, which set_sabt does only for a row unlocked
    ''' by edit and not yet saved.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If TextBox3.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F2 new (only when New is enabled), F4 save, F8 edit, F5 delete. F10 is
    ''' marked handled so it is not processed further.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If Not NewToolStripButton.Enabled Then Exit Sub
            reset()
        End If
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F5 Then delete()

    End Sub

    ''' <summary>
    ''' Despite its name this handles Load. reset runs first so set_sabt fixes the button states
    ''' before the form appears.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = style
        TextBox3.Focus()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' Keeps the certificate-number box numeric from the start: Val reads the leading digits,
        ' so abc (0) or 0 is cleared while 12a (12) stays.
        If Val(TextBox6.Text) < 1 Then TextBox6.Clear()
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then : TextBox4.Focus() : End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox5.Text) <> "" Then : TextBox6.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox5.Focus()
            End If
            Exit Sub
        End If


    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown

        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox6.Text) <> "" Then
                e.Handled = True
                ComboBox1.Focus()
            Else

                Pmsgbox.ShowMessage(1, "لطفا شماره شناسنامه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox6.Focus() : Exit Sub
            End If
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown

        ' In this combo box Right moves back and Left or Enter moves forward, in place of Up and
        ' Down on the text boxes; Handled stops the combo from changing its selection.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then

            If Trim(ComboBox1.Text) <> "" Then
                e.Handled = True
                TextBox7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نسبت را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : ComboBox1.Focus() : Exit Sub
            End If
        End If
        Exit Sub
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox1.Focus()
            Exit Sub
        End If
        ' On a valid date focus moves on to the ID box; on an invalid one controle_tarikh_rooz
        ' reports it and focus stays here.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            Dim tarikh1 As String = Trim(TextBox7.Text)
            If controle_tarikh_rooz(tarikh1, "تولد", "<=now") Then
                TextBox8.Focus() : Exit Sub
            End If

        End If

    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus() : Exit Sub
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox8.Text) <> "" Then
                ' Same ten-digit test as in sabt, run early so the user can correct the ID before
                ' going on.
                If Len(Trim(TextBox8.Text)) <> 10 Or Trim(TextBox8.Text) Like "*[!0-9]*" Then '-------------------------- 'کد ملی نا معتبر '
                    Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox8.Focus() : Exit Sub
                Else
                    TextBox9.Focus()
                    ' An empty job field opens the job list at once; focus then goes to the Save
                    ' button so Enter saves.
                    If Trim(TextBox9.Text) = "" Then
                        F1_Frm_List0.frm_name = "form_ep_famil_shogl" : F1_Frm_List0.ShowDialog() : F1_Frm_List0.Dispose()
                        Me.ActiveControl = BindingNavigator1 : SaveToolStripButton.Select()
                    End If
                End If
            Else

                Pmsgbox.ShowMessage(1, "لطفا کد ملی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox8.Focus() : Exit Sub
            End If
        End If
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus() : Exit Sub
        ' F1 always opens the job list; Enter or Down open it only while the field is empty, then
        ' move focus to Save.
        If e.KeyCode = Keys.F1 Or (Trim(TextBox9.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) Then
            F1_Frm_List0.frm_name = "form_ep_famil_shogl" : F1_Frm_List0.ShowDialog() : F1_Frm_List0.Dispose()
        End If

        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1 : SaveToolStripButton.Select() : Exit Sub
        End If

        ' Delete or Back removes the job from the row; sabt will then store NULL for it.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            code_shogl = "" : TextBox9.Clear() : Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Swallows each typed character, so the relation can only be picked from the list.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Sorting changes the current row, so the code box is cleared to return to new-row state,
    ''' unless a row is open for editing.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        If TextBox3.Enabled = False Then Exit Sub
        Try : TextBox3.Text = "" : DataGridView1.CurrentRow.Selected = False : Catch : End Try
    End Sub


    ''' <summary>
    ''' Runs after Load and after the first grid binding has drawn, so the highlight that binding
    ''' placed on a row is removed here and focus starts on TextBox4.
    ''' </summary>
    Private Sub C_Frm_Ep_famil_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try : DataGridView1.CurrentRow.Selected = False : Catch : End Try
        TextBox4.Focus()
    End Sub
End Class
