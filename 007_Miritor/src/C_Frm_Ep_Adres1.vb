''' <summary>
''' Windows form that lists, creates, edits and deletes the addresses stored in p_ep_adres for one
''' person, keyed by the code in C_Frm_Etlate_persnel12.TextBox1 plus five codes from set_data.
''' Every database call goes through ep_adres_qry, which attaches that same key through
''' add_ep_adres_filter, and the shared dt field holds whichever result was read last. Typing or
''' picking a code in TextBox3 loads that record, and set_sabt_ep_adres then switches the form
''' between new-entry, view and edit states by reading the row's sabt flag; edit clears the flag in
''' the database and save sets it back to 1. The save and delete paths guard the main-address flag
''' (adres_asli): an address saved while no main exists is forced to be main, accepting a new main
''' clears the flag on the others, and a main address cannot be deleted while other addresses exist.
''' </summary>
Public Class C_Frm_Ep_Adres1
    ''' <summary>
    ''' Location codes of the chosen city, written on save. They are filled from the loaded record
    ''' in TextBox3_TextChanged and reset to 0 for a new code; being Public, they can also be
    ''' assigned from outside this form.
    ''' </summary>
    Public code_keshvar As Integer
    Public code_ostan As Integer
    Public code_shahr As Integer
    ''' <summary>
    ''' Shared result table, overwritten by nearly every query in the form, so each method reads its
    ''' rows right after the query that filled it and before any call that could refill it.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Owner key used by every statement here. It starts and ends with a space so it can be
    ''' concatenated straight after "where" and before "order by" or "and" without further padding.
    ''' </summary>
    Private Const ep_adres_filter As String = " code_p=@code_p and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
    ''' <summary>
    ''' Adds the six owner-key parameters named in ep_adres_filter. The person code is taken trimmed
    ''' from the other form's TextBox1, and the set_data codes are sent as strings.
    ''' </summary>
    Private Sub add_ep_adres_filter(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", CStr(set_data.code_a))
        cmd.Parameters.AddWithValue("@code_sh", CStr(set_data.code_sh))
        cmd.Parameters.AddWithValue("@code_b", CStr(set_data.code_b))
        cmd.Parameters.AddWithValue("@code_da", CStr(set_data.code_da))
        cmd.Parameters.AddWithValue("@code_dy", CStr(set_data.code_dy))
    End Sub
    ''' <summary>
    ''' Runs any SQL text against the owner key and returns the rows it produced. DataAdapter.Fill
    ''' also executes UPDATE and DELETE statements, which is how the edit, delete and main-flag
    ''' updates run, and it then returns an empty table.
    ''' </summary>
    Private Function ep_adres_qry(ByVal sql As String, ByVal code_adres As Object) As DataTable
        Dim cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
        add_ep_adres_filter(cmd)
        ' Passing Nothing adds no @code_adres parameter, so any SQL that names @code_adres must be
        ' called with a value.
        If code_adres IsNot Nothing Then cmd.Parameters.AddWithValue("@code_adres", code_adres)
        Dim table As New DataTable
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function
    ''' <summary>
    ''' Returns the next free address code: the highest stored code for this owner plus one, or 0
    ''' when that would pass 99. Callers treat 0 as "no code left".
    ''' </summary>
    Private Function max_code_adres() As Integer
        dt = ep_adres_qry("SELECT max(code_adres) as [max] FROM p_ep_adres where" & ep_adres_filter, Nothing)
        If dt.Rows.Count > 0 Then
            ' The MAX aggregate yields a row even when nothing matches. For stored codes 1, 2 and
            ' 5 it returns 6; with no addresses MAX is NULL, ToString gives "", Val gives 0, and
            ' the result is 1.
            max_code_adres = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_adres = 1
        End If
        ' Codes are limited to 1..99. A highest code of 99 gives 100, which becomes 0 here and is
        ' refused by sabt_ep_adres.
        If max_code_adres > 99 Then
            max_code_adres = 0
        End If
    End Function
    ''' <summary>
    ''' Reloads the grid with this owner's addresses from the p_ep_adres_show view, ordered by code,
    ''' and maps the designer columns onto the query fields.
    ''' </summary>
    Public Sub dg_show_ep_adres()
        ' If even clearing the data source throws, the grid is left unchanged and no query is run.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = ep_adres_qry("SELECT code_adres,onvan,adres_asli,name_shahr, pish_shomare_shahr,adres, tel1, tel2, mob1, mob2, fax1, fax2, code_posti, email, site from p_ep_adres_show where" & ep_adres_filter & "order by code_adres", Nothing)
        ' Only the columns defined in the designer are shown, so the grid must have at least 15
        ' columns in the order mapped below.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_adres"
        DataGridView1.Columns(1).DataPropertyName = "onvan"
        DataGridView1.Columns(2).DataPropertyName = "adres_asli"
        DataGridView1.Columns(3).DataPropertyName = "name_shahr"
        DataGridView1.Columns(4).DataPropertyName = "pish_shomare_shahr"
        DataGridView1.Columns(5).DataPropertyName = "adres"
        DataGridView1.Columns(6).DataPropertyName = "tel1"
        DataGridView1.Columns(7).DataPropertyName = "tel2"
        DataGridView1.Columns(8).DataPropertyName = "mob1"
        DataGridView1.Columns(9).DataPropertyName = "mob2"
        DataGridView1.Columns(10).DataPropertyName = "fax1"
        DataGridView1.Columns(11).DataPropertyName = "fax2"
        DataGridView1.Columns(12).DataPropertyName = "code_posti"
        DataGridView1.Columns(13).DataPropertyName = "email"
        DataGridView1.Columns(14).DataPropertyName = "site"
        ' Binding selects the first row. It is deselected here so that no row looks chosen before
        ' the user clicks one; the Try covers an empty grid, where CurrentRow is Nothing.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to a blank new-entry state and refreshes the grid.
    ''' </summary>
    Private Sub reset_ep_adres()
        ' Setting a space before clearing ensures TextChanged fires even when TextBox3 is already
        ' empty, because assigning the same text raises no event. Both changes run
        ' TextBox3_TextChanged, which blanks the fields and calls set_sabt_ep_adres.
        TextBox3.Text = " "
        TextBox3.Clear()
        dg_show_ep_adres()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        TextBox4.Focus()
    End Sub
    ''' <summary>
    ''' Saves the form either as a new address or as an update to the code in TextBox3. It validates
    ''' the fields, settles the main-address flag, then inserts or updates, and clears the main flag
    ''' on other rows only after the write succeeds.
    ''' </summary>
    Private Sub sabt_ep_adres()
        Dim co As Integer
        Dim asli_update As Boolean = False
        ' The F4 key also reaches this method, so the button state decides whether saving is
        ' allowed in the current form state.
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا عنوان آدرس را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            Exit Sub
        End If
        If Trim(TextBox5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شهر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox5.Focus()
            Exit Sub
        End If
        If Trim(TextBox7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا آدرس را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox7.Focus()
            Exit Sub
        End If
        ' A postal code is optional, but a non-blank one shorter than 10 characters is refused;
        ' for example "12345" stops the save.
        If Len(TextBox14.Text) < 10 And Trim(TextBox14.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد پستی را ده رقمی  وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox14.Focus()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        ' Looks up the address currently marked as main for this owner.
        dt = ep_adres_qry("SELECT code_adres from p_ep_adres where" & ep_adres_filter & "and adres_asli='1' ", Nothing)
        ' With no main address, the one being saved is forced to be main, whatever the user chose.
        If dt.Rows.Count < 1 Then
            If CheckBox1.Checked = False Then
                CheckBox1.Checked = True
                Pmsgbox.ShowMessage(1, "اطلاعات فوق باید به عنوان آدرس اصلی ثبت شوند", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        Else
            Try
                ' The first row's code is compared with TextBox3. A blank TextBox3 (new address)
                ' gives 0, which never equals a stored code, so marking a new address as main
                ' always asks for confirmation.
                If CheckBox1.Checked = True And Val(dt.Rows(0)(0).ToString) <> Val(TextBox3.Text) Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق به عنوان آدرس اصلی درنظر گرفته شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                        CheckBox1.Checked = False
                    Else
                        ' The other addresses lose their main flag once the insert or
                        ' update below has succeeded.
                        asli_update = True
                    End If
                Else
                    ' Unchecking the address that is already main is undone, so the main flag can
                    ' only move by choosing another address as main.
                    If CheckBox1.Checked = False And Val(dt.Rows(0)(0).ToString) = Val(TextBox3.Text) Then
                        CheckBox1.Checked = True
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق باید به عنوان آدرس اصلی ثبت شوند", "توجه", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If

                End If
            Catch ex As Exception
            End Try
        End If
        ' co holds the code to write. For a code typed into TextBox3 that is not yet stored, this
        ' value is used for the insert as it stands.
        co = Val(TextBox3.Text)
        ' An existing row for this code means an update, and no row means an insert.
        dt = ep_adres_qry("SELECT code_adres FROM p_ep_adres where code_adres =@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))
        Dim cmd As New SqlClient.SqlCommand
        With cmd
            .Connection = ClsFunction.setcon()
            If dt.Rows.Count < 1 Then
                ' Only a blank code takes the next free number. A typed free code, which
                ' TextBox3_TextChanged allows up to the next free number, is kept.
                If Trim(TextBox3.Text) = "" Then co = max_code_adres()
                ' A 0 here comes from max_code_adres once code 99 is taken, or from a typed code
                ' whose value is 0.
                If co = 0 Then
                    Pmsgbox.ShowMessage(1, "کد جدیدی برای ثبت آدرس باقی نمانده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                .CommandText = "insert into p_ep_adres(code_p, code_adres, onvan, adres_asli, code_keshvar, code_ostan, code_shahr,adres, tel1, tel2, mob1, mob2, fax1, fax2, code_posti, email, site,sabt ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_p, @code_adres, @onvan, @adres_asli, @code_keshvar, @code_ostan, @code_shahr,@adres, @tel1, @tel2, @mob1, @mob2, @fax1, @fax2, @code_posti, @email, @site,@sabt ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                .Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
                .Parameters.AddWithValue("@code_adres", co)
                ' On insert the set_data codes are passed with their own types, while the WHERE
                ' filters elsewhere pass them as strings.
                .Parameters.AddWithValue("@code_a", set_data.code_a)
                .Parameters.AddWithValue("@code_sh", set_data.code_sh)
                .Parameters.AddWithValue("@code_b", set_data.code_b)
                .Parameters.AddWithValue("@code_da", set_data.code_da)
                .Parameters.AddWithValue("@code_dy", set_data.code_dy)
            Else
                ' On update the owner key comes from add_ep_adres_filter, so the row is matched by
                ' code and owner together.
                .CommandText = " update p_ep_adres set onvan=@onvan, adres_asli=@adres_asli, code_keshvar=@code_keshvar, code_ostan=@code_ostan, code_shahr=@code_shahr,adres=@adres, tel1=@tel1, tel2=@tel2, mob1=@mob1, mob2=@mob2, fax1=@fax1, fax2=@fax2, code_posti=@code_posti, email=@email, site=@site,sabt=@sabt where code_adres=@code_adres and" & ep_adres_filter
                .Parameters.AddWithValue("@code_adres", CStr(co))
                add_ep_adres_filter(cmd)
            End If
            .Parameters.AddWithValue("@onvan", Trim(TextBox4.Text))
            .Parameters.AddWithValue("@adres_asli", CheckBox1.Checked)
            .Parameters.AddWithValue("@code_keshvar", code_keshvar)
            .Parameters.AddWithValue("@code_ostan", code_ostan)
            .Parameters.AddWithValue("@code_shahr", code_shahr)
            .Parameters.AddWithValue("@adres", Trim(TextBox7.Text))
            .Parameters.AddWithValue("@tel1", Trim(TextBox8.Text))
            .Parameters.AddWithValue("@tel2", Trim(TextBox9.Text))
            .Parameters.AddWithValue("@mob1", Trim(TextBox10.Text))
            .Parameters.AddWithValue("@mob2", Trim(TextBox11.Text))
            .Parameters.AddWithValue("@fax1", Trim(TextBox12.Text))
            .Parameters.AddWithValue("@fax2", Trim(TextBox13.Text))
            ' A blank postal code is stored as NULL. Otherwise Val stores it as a number, so a
            ' leading zero does not survive, for example "0123456789" is stored as 123456789.
            If Trim(TextBox14.Text) = "" Then
                .Parameters.AddWithValue("@code_posti", DBNull.Value)
            Else
                .Parameters.AddWithValue("@code_posti", Val(TextBox14.Text))
            End If
            .Parameters.AddWithValue("@email", Trim(TextBox15.Text))
            .Parameters.AddWithValue("@site", Trim(TextBox16.Text))
            ' Setting sabt back to 1 ends the edit state begun by edit_ep_adres; after reset,
            ' set_sabt_ep_adres reads it as a finished record.
            .Parameters.AddWithValue("@sabt", 1)
            Try
                .ExecuteNonQuery()
                ' Runs only after the write succeeded and only when the user accepted a new main
                ' address. It clears adres_asli on every other address of this owner.
                If asli_update Then ep_adres_qry("update p_ep_adres set adres_asli='0' where code_adres <>@code_adres and" & ep_adres_filter, CStr(co))
                ' A blank TextBox3 means a new code was generated, so the assigned code is
                ' reported to the user.
                If Trim(TextBox3.Text) = "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & co & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Asterisk, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            Catch ex As SqlClient.SqlException
                ' A write that names a city no longer present in p_shahr fails on
                ' FK_p_ep_adres_p_shahr. That case is matched by its message text, and the city
                ' list opens again so a valid city can be chosen.
                If InStr(ex.Message, "statement conflicted with TABLE FOREIGN KEY constraint 'FK_p_ep_adres_p_shahr'. The conflict occurred in database 'Fensaro'") <> 0 Then
                    Pmsgbox.ShowMessage(1, "شهر فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBox5.Focus()
                    Frm_liste_shahrha.frm_name = "form_ep_adres"
                    Frm_liste_shahrha.ShowDialog()
                    Frm_liste_shahrha.Dispose()
                    Exit Sub
                End If
                ' Any other database error is shown as it stands, and the form keeps its entries
                ' so the user can retry.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End Try
            ' Reset blanks the form and refreshes the grid, which is ordered by code_adres, so the
            ' last row holds the highest code.
            reset_ep_adres()
            Try
                ' Moves the grid's current cell to the last row without leaving it highlighted.
                ' The Try covers an empty grid.
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
                DataGridView1.CurrentCell.Selected = False
            Catch ex As Exception

            End Try

        End With

    End Sub
    ''' <summary>
    ''' Deletes the address whose code is in TextBox3 after checking that it exists and that
    ''' removing it would not leave other addresses without a main.
    ''' </summary>
    Private Sub delete_ep_adres()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        ' The second column, adres_asli, decides whether the main-address rule applies.
        dt = ep_adres_qry("SELECT code_adres,adres_asli FROM p_ep_adres where code_adres =@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' A main address may be deleted only when it is the owner's sole address. If any other
        ' address exists, the user must first make another one main.
        If dt.Rows(0)(1) = True Then
            dt = ep_adres_qry("SELECT code_adres FROM p_ep_adres where code_adres <>@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))

            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "لطفا آدرس اصلی را تغییر دهید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Focus()
                Exit Sub

            End If
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        Try

            ' Any failure of the delete, for example a row still referenced elsewhere, is reported
            ' as "in use" and the form is left as it was.
            ep_adres_qry("delete from p_ep_adres where code_adres=@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))
            reset_ep_adres()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    ''' <summary>
    ''' Begins editing a stored address: after checking the row still exists and the user agrees, it
    ''' clears sabt in the database, and set_sabt_ep_adres then unlocks the fields and locks the
    ''' code box.
    ''' </summary>
    Private Sub edit_ep_adres()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If Trim(TextBox3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            Exit Sub
        End If
        ' The row may have been removed elsewhere since it was loaded; if so, the form is reset
        ' instead of editing.
        dt = ep_adres_qry("SELECT code_adres FROM p_ep_adres where code_adres =@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_ep_adres()
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub
        End If
        ' sabt = 0 marks the row as being edited. The flag stays in the database until a save sets
        ' it to 1.
        ep_adres_qry("update p_ep_adres set sabt='0' where code_adres=@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))
        set_sabt_ep_adres()
        TextBox4.Focus()
    End Sub
    ''' <summary>
    ''' Sets which controls are enabled from the state of the code in TextBox3: a stored row with
    ''' sabt true is view-only, a stored row with sabt false is being edited, and no row means a new
    ''' entry.
    ''' </summary>
    Private Sub set_sabt_ep_adres()
        dt = ep_adres_qry("SELECT sabt FROM p_ep_adres where code_adres =@code_adres and" & ep_adres_filter, CStr(Val(TextBox3.Text)))
        If dt.Rows.Count > 0 Then
            ' View state: only the code box, Edit and New are usable, so Save and Delete cannot
            ' run on an unedited row.
            If dt.Rows(0)(0) = True Then

                TextBox3.Enabled = True
                TextBox4.Enabled = False
                CheckBox1.Enabled = False
                TextBox5.Enabled = False
                TextBox7.Enabled = False
                TextBox8.Enabled = False
                TextBox9.Enabled = False
                TextBox10.Enabled = False
                TextBox11.Enabled = False
                TextBox12.Enabled = False
                TextBox13.Enabled = False
                TextBox14.Enabled = False
                TextBox15.Enabled = False
                TextBox16.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                ' Edit state: the code box is locked so the loaded record cannot change mid-edit,
                ' and FormClosing and dg_select both use this disabled box as the sign that an
                ' edit is in progress.
                TextBox3.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBox4.Enabled = True
                CheckBox1.Enabled = True
                TextBox5.Enabled = True
                TextBox7.Enabled = True
                TextBox8.Enabled = True
                TextBox9.Enabled = True
                TextBox10.Enabled = True
                TextBox11.Enabled = True
                TextBox12.Enabled = True
                TextBox13.Enabled = True
                TextBox14.Enabled = True
                TextBox15.Enabled = True
                TextBox16.Enabled = True
            End If

        Else
            ' New-entry state: everything except Edit and Delete is open, since there is no stored
            ' row to act on.
            TextBox3.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox4.Enabled = True
            CheckBox1.Enabled = True
            TextBox5.Enabled = True
            TextBox7.Enabled = True
            TextBox8.Enabled = True
            TextBox9.Enabled = True
            TextBox10.Enabled = True
            TextBox11.Enabled = True
            TextBox12.Enabled = True
            TextBox13.Enabled = True
            TextBox14.Enabled = True
            TextBox15.Enabled = True
            TextBox16.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Loads the record for the typed or picked code, or blanks the fields for a free code. Val
    ''' turns text such as "07" into 7 and "abc" into 0 before the lookup.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        dt = ep_adres_qry("SELECT onvan, adres_asli, code_keshvar, code_ostan, code_shahr,name_shahr, pish_shomare_shahr,adres, tel1, tel2, mob1, mob2, fax1, fax2, code_posti, email, site from p_ep_adres_show where" & ep_adres_filter & "and code_adres=@code_adres ", CStr(Val(TextBox3.Text)))
        If dt.Rows.Count > 0 Then
            TextBox4.Text = Trim(dt.Rows(0)(0).ToString)
            ' adres_asli is assigned straight to Checked, so a NULL there would throw, since
            ' nothing catches it here.
            CheckBox1.Checked = dt.Rows(0)(1)
            code_keshvar = Val(dt.Rows(0)(2).ToString)
            code_ostan = Val(dt.Rows(0)(3).ToString)
            code_shahr = Val(dt.Rows(0)(4).ToString)
            TextBox5.Text = Trim(dt.Rows(0)(5).ToString)
            TextBox6.Text = Trim(dt.Rows(0)(6).ToString)
            TextBox7.Text = Trim(dt.Rows(0)(7).ToString)
            TextBox8.Text = Trim(dt.Rows(0)(8).ToString)
            TextBox9.Text = Trim(dt.Rows(0)(9).ToString)
            TextBox10.Text = Trim(dt.Rows(0)(10).ToString)
            TextBox11.Text = Trim(dt.Rows(0)(11).ToString)
            TextBox12.Text = Trim(dt.Rows(0)(12).ToString)
            TextBox13.Text = Trim(dt.Rows(0)(13).ToString)
            TextBox14.Text = Trim(dt.Rows(0)(14).ToString)
            TextBox15.Text = Trim(dt.Rows(0)(15).ToString)
            TextBox16.Text = Trim(dt.Rows(0)(16).ToString)
        Else
            ' Codes beyond the next free number are refused. With codes 1 to 3 stored, 4 is
            ' accepted as a new entry and 7 is cleared with a message; a gap such as a deleted
            ' code 2 is accepted and can be reused. Once 99 is taken, max_code_adres returns 0 and
            ' every unmatched positive code is refused.
            If Val(TextBox3.Text) > max_code_adres() Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_adres() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                TextBox3.Focus()
                Exit Sub

            End If
            ' Blank fields for a new address; the site box gets a default prefix instead of
            ' staying empty.
            CheckBox1.Checked = False
            TextBox4.Text = ""
            code_keshvar = 0
            code_ostan = 0
            code_shahr = 0
            TextBox5.Text = ""
            TextBox6.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            TextBox11.Text = ""
            TextBox12.Text = ""
            TextBox13.Text = ""
            TextBox14.Text = ""
            TextBox15.Text = ""
            TextBox16.Text = "HTTP://"
        End If
        ' Runs for both found and free codes, so the enabled controls always follow the code just
        ' typed.
        set_sabt_ep_adres()
        ' Non-numeric or zero text leaves the box empty. The Clear raises this handler again with
        ' an empty string, which blanks the fields.
        If Val(TextBox3.Text) < 1 Then
            TextBox3.Clear()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Copies the selected grid row's code into TextBox3, and its TextChanged handler loads the
    ''' record. Nothing happens while an edit is in progress, which is when TextBox3 is disabled.
    ''' </summary>
    Private Sub dg_select()
        If TextBox3.Enabled = False Then
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        Try
            ' Checks that the row still exists in the database before loading it, since the grid
            ' may be out of date. The Try also covers a missing current row or an empty cell.
            dt = ep_adres_qry("select code_adres FROM p_ep_adres where code_adres= @code_adres and" & ep_adres_filter, CStr(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString())))
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_ep_adres()
                Exit Sub
            End If
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString())
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clicks and key releases both go through dg_select, so moving with the arrow keys also loads
    ''' the row under the cursor.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown

        ' Enter and Down move through the fields in form order, and Up moves back; the handlers
        ' below follow the same chain.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The title field is required, so Enter or Down on an empty title shows a message and keeps
    ''' focus there.
    ''' </summary>
    Private Sub Textbox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox4.Text) <> "" Then
                CheckBox1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا عنوان آدرس را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox4.Focus()
            End If
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_ep_adres()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_ep_adres()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_ep_adres()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_ep_adres()
    End Sub

    ''' <summary>
    ''' Closing is blocked while an address is in the edit state (code box disabled), so the row's
    ''' sabt flag is not left at 0 from this form.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If TextBox3.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox3.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else
            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts mirror the toolbar: F2 new, F4 save, F8 edit, F5 delete. Each target
    ''' method checks its own button's Enabled state, so shortcuts follow the same form state.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Marking F10 as handled stops its default handling from being applied.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F2 Then
            ' reset_ep_adres has no state check of its own, so F2 tests the New button here.
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_ep_adres()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_ep_adres()
        End If
        If e.KeyCode = Keys.F8 Then
            edit_ep_adres()
        End If
        If e.KeyCode = Keys.F5 Then
            delete_ep_adres()
        End If
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' Opens the city form as a dialog and disposes it after it closes; the city fields here
        ' are not refreshed afterwards.
        A_Frm_Shahr.ShowDialog()
        A_Frm_Shahr.Dispose()
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then
            CheckBox1.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox5.Text) <> "" Then
                TextBox7.Focus()
            End If
        End If
        ' Leaving an empty city box with Down or Enter reports the missing city and opens the city
        ' list. frm_name is set first to tell the list which form it serves.
        If Trim(TextBox5.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            Pmsgbox.ShowMessage(1, "لطفا شهر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Frm_liste_shahrha.frm_name = "form_ep_adres"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
        End If
        ' F1 opens the city list at any time from the city box.
        If e.KeyCode = Keys.F1 Then
            Frm_liste_shahrha.frm_name = "form_ep_adres"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()

        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox7.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا آدرس را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox7.Focus()
            Else
                TextBox8.Focus()
            End If
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox8.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox10.Focus()
        End If
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox11.Focus()
        End If
    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox10.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox12.Focus()
        End If
    End Sub

    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox11.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox13.Focus()
        End If
    End Sub

    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox12.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox14.Focus()
        End If
    End Sub

    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox13.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox15.Focus()
        End If
    End Sub

    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox14.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox16.Focus()
        End If
    End Sub

    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox15.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            ' Focus moves to the toolbar's Save button after the last field, so a further Enter
            ' can trigger the save.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If
    End Sub

    ''' <summary>
    ''' Sorting rebuilds the row order, so the selection is dropped and, unless an edit is in
    ''' progress, the code box is cleared, which blanks the form through TextChanged.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If TextBox3.Enabled = False Then Exit Sub
            TextBox3.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reset fills the grid and sets the new-entry state before the form is shown.
    ''' </summary>
    Private Sub Form_Ep_Adres_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset_ep_adres()
        ' Every other row is shaded to make the grid easier to read.
        Dim ZebraStyle As New DataGridViewCellStyle()
        ZebraStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = ZebraStyle


    End Sub

    ''' <summary>
    ''' Binding selects the first grid row, so it is deselected once the form is visible and focus
    ''' goes to the title field.
    ''' </summary>
    Private Sub C_Frm_Ep_Adres_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        TextBox4.Focus()
    End Sub

    ''' <summary>
    ''' PreviewKeyDown is used so that Down and Enter on the check box can open the city list when
    ''' no city is chosen yet.
    ''' </summary>
    Private Sub CheckBox1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles CheckBox1.PreviewKeyDown
        If e.KeyCode = Keys.Down Then
            If Trim(TextBox5.Text) = "" Then
                Frm_liste_shahrha.frm_name = "form_ep_adres"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()
            End If
        End If
        ' Enter moves to the city box first, and the list opens only if the city is still empty.
        If e.KeyCode = Keys.Enter Then
            TextBox5.Focus()
            If Trim(TextBox5.Text) = "" Then
                Frm_liste_shahrha.frm_name = "form_ep_adres"
                Frm_liste_shahrha.ShowDialog()
                Frm_liste_shahrha.Dispose()
            End If
        End If
    End Sub

End Class
