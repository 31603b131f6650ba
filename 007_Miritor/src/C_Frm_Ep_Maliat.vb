' Maintains the tax-status history of one employee. Each row holds an execution date, an exemption
' status, housing and car choices with optional percentages, a category code and three coded list
' choices. Rows are filtered by the person code in C_Frm_Etlate_persnel12.TextBox1 and by the five
' set_data codes. TextBoxX4.Tag carries the date of the row loaded from the grid, and sabt,
' insert, update, delete and set_sabt all find their row by that key. The stored sabt flag decides
' whether the fields are locked for viewing (1) or open for change (0). The toolbar buttons, the
' F-keys and grid clicks all lead into the same few methods, and each of those ends by calling
' reset or set_sabt.
Imports DevComponents.DotNetBar
Imports fensaro

Public Class C_Frm_Ep_Maliat
    ''' <summary>
    ''' Shared scratch table. Every query in the form overwrites it, so it never keeps a result from
    ''' one method call to the next.
    ''' </summary>
    Dim dt As New DataTable
    Public code_raste As Integer
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' The default form instance is disposed after its modal run, so the next open builds a
        ' fresh instance.
        A_Frm_Etelaate_Maliat.ShowDialog()
        A_Frm_Etelaate_Maliat.Dispose()
    End Sub
    ''' <summary>
    ''' Reloads the grid with this person's rows for the current set_data scope, ordered by
    ''' execution date. reset calls it after every save or delete.
    ''' </summary>
    Public Sub dg_show()
        Try

            ' Detaching the old source first lets the new table bind cleanly. If detaching throws,
            ' the grid is left as it was and nothing is reloaded.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        dt = objDbfunctions.FunQry("SELECT tarikh_ejra, vaziat_moafiat, maskan, otomobil, name_raste from p_ep_maliat_show where code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   order by tarikh_ejra", ClsFunction.DataType.DataTable)
        ' The grid keeps its own designer columns, mapped by position. It must have at least five
        ' columns in the order date, exemption, housing, car, category name.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns.Item(0).DataPropertyName = "tarikh_ejra"
        DataGridView1.Columns.Item(1).DataPropertyName = "vaziat_moafiat"
        DataGridView1.Columns.Item(2).DataPropertyName = "maskan"
        DataGridView1.Columns.Item(3).DataPropertyName = "otomobil"
        DataGridView1.Columns.Item(4).DataPropertyName = "name_raste"
        Try
            ' CurrentRow is Nothing when the result is empty, so the NullReferenceException is
            ' swallowed on purpose. This leaves no row highlighted after a load.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
            'Use the ex object if you wish to log the error message.
        End Try
    End Sub
    ''' <summary>
    ''' Returns the form to new-entry mode. The key, inputs and category code are cleared, the list
    ''' choices are reset, the lock state is recomputed and the grid is reloaded.
    ''' </summary>
    Private Sub reset()

        ' Clearing the Tag makes the later set_sabt lookup match no stored row in the normal case.
        ' That puts the form in new-entry mode, with save and new enabled and edit and delete
        ' disabled.
        TextBoxX4.Tag = ""
        TextBoxX4.Clear()
        ' ComboBox3 is first cleared and later set to index 0, so it ends on its first item. Each
        ' of these combos needs at least one item, or SelectedIndex = 0 throws.
        ComboBox3.SelectedItem = Nothing
        TextBoxX16.Text = ""
        ComboBox5.SelectedItem = Nothing
        TextBoxX17.Text = ""
        code_raste = 0
        TextBoxX19.Text = ""
        ComboBox4.SelectedItem = Nothing
        Combobox_chekad1.SelectedIndex = 0
        Combobox_chekad2.SelectedIndex = 0
        ComboBox3.SelectedIndex = 0
        c1.SelectedIndex = 0
        ' set_sabt must run before dg_show so the buttons reflect the cleared key before the grid
        ' is rebuilt.
        set_sabt()
        dg_show()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
            'Use the ex object if you wish to log the error message.
        End Try

        TextBoxX4.Focus()
    End Sub
    ''' <summary>
    ''' Validates the inputs, then inserts a new row or updates the row whose date is in the Tag.
    ''' Every check that fails shows a message, moves focus to the bad field and stops.
    ''' </summary>
    Private Sub sabt()
        ' F4 reaches this method directly through the form KeyDown handler, so the button state is
        ' checked here as well as on the toolbar.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        ' If the user blanked the date while editing a loaded row, the original date from the Tag
        ' is put back before validation.
        If Trim(TextBoxX4.Text) = "" And Trim(TextBoxX4.Tag) <> "" Then
            TextBoxX4.Text = TextBoxX4.Tag
        End If
        ' Checks the date against the system's date rules. The failing check is assumed to show
        ' its own message, because this code only moves focus.
        If controle_tarikh_system(Trim(TextBoxX4.Text), "اجرا") = False Then
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' The duplicate check runs only when the date differs from the loaded key. A row being
        ' re-saved under its own date must not collide with itself.
        If TextBoxX4.Tag <> Trim(Me.TextBoxX4.Text) Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_maliat where tarikh_ejra ='" & SqlText(Trim(TextBoxX4.Text)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                PMsgBox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX4.Focus()
                Exit Sub
            End If
        End If

        ' Year and month are taken by position, so the date must look like YYYY/MM/…. For example,
        ' "1399/05/10" passes year 1399 and month 5. When the call returns True, the save stops.
        If in_Etelate_mahane(0, Val(Mid(TextBoxX4.Text, 1, 4)), Val(Mid(TextBoxX4.Text, 6, 2)), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            TextBoxX4.Focus()
            Exit Sub
        End If
        If Trim(ComboBox3.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا وضعیت معافیت را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox3.Focus()
            Exit Sub
        End If

        If Trim(ComboBox4.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا مسکن را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox4.Focus()
            Exit Sub
        End If
        ' The housing percentage is required only while its box is enabled. The box is disabled
        ' when the "not used" housing option is chosen.
        If Trim(TextBoxX16.Text) = "" And TextBoxX16.Enabled = True Then
            PMsgBox.ShowMessage(1, "لطفا درصد مزایای مسکن را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX16.Focus()
            Exit Sub
        End If
        If Trim(ComboBox5.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا اتومبیل را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox5.Focus()
            Exit Sub
        End If
        If Trim(TextBoxX17.Text) = "" And TextBoxX17.Enabled = True Then
            PMsgBox.ShowMessage(1, "لطفا درصد مزایای اتومبیل را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX17.Focus()
            Exit Sub
        End If

        ' Only the shown category name is checked. code_raste itself is not validated here.
        If Trim(TextBoxX19.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا رسته را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX19.Focus()
            Exit Sub
        End If

        ' The confirmation defaults to Yes. Answering No leaves every input as typed.
        If PMsgBox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The duplicate and month checks repeat after the modal confirmation, so a conflicting row
        ' written while the dialog was open is still caught before writing.
        If TextBoxX4.Tag <> Trim(Me.TextBoxX4.Text) Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_maliat where tarikh_ejra ='" & SqlText(Trim(TextBoxX4.Text)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                PMsgBox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX4.Focus()
                Exit Sub
            End If
        End If

        If in_Etelate_mahane(0, Val(Mid(TextBoxX4.Text, 1, 4)), Val(Mid(TextBoxX4.Text, 6, 2)), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If

        ' Looks up the loaded key (the Tag), not the typed date. A hit means this is an edit, and
        ' the update below is then keyed on the old date so the date itself can change.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_maliat where tarikh_ejra ='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        Dim sqlCmd As New SqlClient.SqlCommand
        sqlCmd.Connection = ClsFunction.setcon
        ' Only an insert sets the person and scope columns. An update keeps the ones already
        ' stored on the row.
        If dt.Rows.Count < 1 Then
            sqlCmd.CommandText = "insert into p_ep_maliat( code_p, tarikh_ejra, vaziat_moafiat, maskan, darsad_maskan, otomobil, darsad_otomobil, code_raste, sabt ,  code_a, code_sh, code_b, code_da, code_dy,VaziatMahalKhamat,NoeGarardad,NoeMafiyatMaliyat)values( @code_p, @tarikh_ejra, @vaziat_moafiat, @maskan, @darsad_maskan, @otomobil, @darsad_otomobil, @code_raste, @sabt ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@VaziatMahalKhamat,@NoeGarardad,@NoeMafiyatMaliyat)"
            sqlCmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            sqlCmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            sqlCmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            sqlCmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            sqlCmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            sqlCmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

        Else
            ' The new values travel as parameters, while the WHERE clause is built from the Tag
            ' and scope codes escaped by SqlText.
            sqlCmd.CommandText = " update p_ep_maliat set tarikh_ejra=@tarikh_ejra,vaziat_moafiat=@vaziat_moafiat, maskan=@maskan, darsad_maskan=@darsad_maskan, otomobil=@otomobil, darsad_otomobil=@darsad_otomobil, code_raste=@code_raste,sabt=@sabt,VaziatMahalKhamat=@VaziatMahalKhamat,NoeGarardad=@NoeGarardad,NoeMafiyatMaliyat=@NoeMafiyatMaliyat where tarikh_ejra='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   "
        End If
        ' These parameters are shared by both branches, so the insert and update texts must use
        ' the same parameter names.
        sqlCmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBoxX4.Text))
        sqlCmd.Parameters.AddWithValue("@vaziat_moafiat", Trim(ComboBox3.Text))
        sqlCmd.Parameters.AddWithValue("@maskan", Trim(Me.ComboBox4.Text))
        ' An empty percentage, whether disabled or left blank, is stored as NULL. Otherwise the
        ' thousands separators are removed before Val, so "1,250" is stored as 1250.
        If Trim(TextBoxX16.Text) = "" Then
            sqlCmd.Parameters.AddWithValue("@darsad_maskan", DBNull.Value)
        Else
            sqlCmd.Parameters.AddWithValue("@darsad_maskan", Val(TextBoxX16.Text.Replace(",", "")))
        End If
        sqlCmd.Parameters.AddWithValue("@otomobil", Trim(Me.ComboBox5.Text))
        If Trim(Me.TextBoxX17.Text) = "" Then
            sqlCmd.Parameters.AddWithValue("@darsad_otomobil", DBNull.Value)
        Else
            sqlCmd.Parameters.AddWithValue("@darsad_otomobil", Val(TextBoxX17.Text.Replace(",", "")))
        End If
        sqlCmd.Parameters.AddWithValue("@code_raste", code_raste)
        ' A saved row is always marked 1. set_sabt reads this value as locked, and edit sets it
        ' back to 0.
        sqlCmd.Parameters.AddWithValue("@sabt", 1)
        ' The three list choices are stored as item positions, not texts. dg_select restores them
        ' by index, so the item order of these combos must not change.
        sqlCmd.Parameters.AddWithValue("@VaziatMahalKhamat", Combobox_chekad1.SelectedIndex)
        sqlCmd.Parameters.AddWithValue("@NoeGarardad", Combobox_chekad2.SelectedIndex)
        sqlCmd.Parameters.AddWithValue("@NoeMafiyatMaliyat", c1.SelectedIndex)
        Try

            sqlCmd.ExecuteNonQuery()
        Catch ex As SqlClient.SqlException
            ' Recognises the category foreign-key failure by the text of the server message. Any
            ' other SqlException is also caught here and its message is shown without resetting.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_ep_maliat_p_raste'. The conflict occurred in database 'Chekad'") <> 0 Then

                ' On this failure the category list is opened again so the user can pick another
                ' category. The method then returns without saving.
                PMsgBox.ShowMessage(1, "رسته فوق توسط کاربر دیگری حذف شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX19.Focus()

                F1_Frm_List0.frm_name = "form_ep_maliat_raste"
                F1_Frm_List0.ShowDialog()
                F1_Frm_List0.Dispose()
                Exit Sub
            End If
            PMsgBox.ShowMessage(1, ex.Message, "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Only a successful write resets the form. The error paths above keep the inputs for
        ' correction.
        reset()
        Try
            ' The grid is ordered by date, so the last row holds the latest date. With an empty
            ' grid, Rows(-1) throws and the exception is ignored.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
            'Use the ex object if you wish to log the error message.
        End Try
    End Sub
    ''' <summary>
    ''' Deletes the row whose date is in the Tag, after checking that it still exists and that its
    ''' category was not removed elsewhere.
    ''' </summary>
    Private Sub delete()
        ' F5 calls this method directly, so the button's enabled state is the gate here too.
        If deleteToolStripButton.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_maliat where tarikh_ejra ='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            PMsgBox.ShowMessage(1, " اطلاعات فوق موجود نمی باشد ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' code_raste is an Integer and goes into the text without SqlText. The missing-category
        ' message appears only when a real code (> 0) has no p_raste row.
        dt = objDbfunctions.FunQry("SELECT code_raste FROM p_raste where code_raste ='" & code_raste & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 And code_raste > 0 Then
            PMsgBox.ShowMessage(1, "رسته فوق توسط کاربر دیگری حذف شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If PMsgBox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' Any exception from the delete is reported as "in use, cannot delete". The form is
            ' reset only when the delete succeeds.
            objDbfunctions.FunQry("delete from p_ep_maliat where tarikh_ejra='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
            reset()
        Catch ex As Exception
            PMsgBox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Unlocks a saved row for change. It sets sabt to 0 in the database, and set_sabt then enables
    ''' the inputs and the save and delete buttons.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBoxX4.Text) = "" Then
            PMsgBox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' If another session removed the row since it was loaded, the form falls back to new-entry
        ' mode.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_maliat where tarikh_ejra ='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            PMsgBox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If

        ' The month check runs before and after the confirmation dialog, so a state change during
        ' the dialog still blocks the unlock.
        If in_Etelate_mahane(0, Val(Mid(TextBoxX4.Text, 1, 4)), Val(Mid(TextBoxX4.Text, 6, 2)), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If


        If PMsgBox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        If in_Etelate_mahane(0, Val(Mid(TextBoxX4.Text, 1, 4)), Val(Mid(TextBoxX4.Text, 6, 2)), True, Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) = True Then
            Exit Sub
        End If

        ' The row stays unlocked in the database until sabt saves it again. The FormClosing
        ' handler blocks closing in this state.
        objDbfunctions.FunQry("update p_ep_maliat set sabt='0' where tarikh_ejra='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        set_sabt()

        ComboBox3.Focus()
    End Sub
    ''' <summary>
    ''' Sets the field and button states from the stored sabt of the row keyed by the Tag. Stored 1
    ''' means locked view, with only edit and new enabled. Stored 0 means editable, with save and
    ''' delete enabled and new and edit disabled. No row means new entry, with save and new enabled.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_ep_maliat where tarikh_ejra ='" & SqlText(Trim(TextBoxX4.Tag)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Compares the stored flag with True, so the column must come back as a
            ' boolean-compatible non-null value.
            If dt.Rows(0).Item(0) = True Then

                TextBoxX4.Enabled = False
                ComboBox3.Enabled = False
                ComboBox4.Enabled = False
                ComboBox5.Enabled = False
                TextBoxX19.Enabled = False
                Combobox_chekad1.Enabled = False
                Combobox_chekad2.Enabled = False
                c1.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                TextBoxX4.Enabled = True
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                ComboBox3.Enabled = True
                ComboBox4.Enabled = True
                ComboBox5.Enabled = True
                TextBoxX19.Enabled = True
                Combobox_chekad1.Enabled = True
                Combobox_chekad2.Enabled = True
                c1.Enabled = True
            End If
        Else
            TextBoxX4.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            ComboBox3.Enabled = True
            ComboBox4.Enabled = True
            ComboBox5.Enabled = True
            TextBoxX19.Enabled = True
            Combobox_chekad1.Enabled = True
            Combobox_chekad2.Enabled = True
            c1.Enabled = True
        End If
        ' Trimming and then adding a space changes the text, so TextChanged fires on both combos
        ' even when the value itself did not change. The housing and car handlers then re-sync
        ' TextBoxX16 and TextBoxX17 with the new Enabled state. Every reader trims the text, so
        ' the trailing space is never saved.
        ComboBox4.Text = Trim(ComboBox4.Text)
        ComboBox5.Text = Trim(ComboBox5.Text)
        ComboBox4.Text = Trim(ComboBox4.Text) & " "
        ComboBox5.Text = Trim(ComboBox5.Text) & " "

    End Sub
    ''' <summary>
    ''' Loads the clicked grid row into the inputs. It reads the main fields from p_ep_maliat_show
    ''' and the three coded choices from p_ep_maliat, then sets the lock state.
    ''' </summary>
    Private Sub dg_select()
        ' An enabled date box with a non-empty Tag means a loaded row is unlocked for editing.
        ' Switching rows is refused so those changes are not overwritten.
        If TextBoxX4.Enabled = True And TextBoxX4.Tag <> "" Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
        Try
            dt = objDbfunctions.FunQry("SELECT vaziat_moafiat,maskan,darsad_maskan,otomobil,darsad_otomobil,code_raste,name_raste from p_ep_maliat_show where tarikh_ejra='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                PMsgBox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset()
                Exit Sub
            End If
            If dt.Rows.Count > 0 Then
                TextBoxX4.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ' The grid date becomes both the shown text and the Tag key that save, delete,
                ' edit and set_sabt use afterwards.
                TextBoxX4.Tag = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ComboBox3.Text = Trim(dt.Rows(0).Item(0).ToString)
                ComboBox4.Text = Trim(dt.Rows(0).Item(1).ToString)
                ' A NULL percentage reads as Val("") = 0. The TextChanged handler clears a "0"
                ' text, so a stored NULL shows as an empty box.
                TextBoxX16.Text = Val(dt.Rows(0).Item(2).ToString)
                ComboBox5.Text = Trim(dt.Rows(0).Item(3).ToString)
                TextBoxX17.Text = Val(dt.Rows(0).Item(4).ToString)
                code_raste = Val(dt.Rows(0).Item(5).ToString)
                TextBoxX19.Text = Trim(dt.Rows(0).Item(6).ToString)
                Try
                    DataGridView1.CurrentRow.Selected = True
                Catch ex As Exception
                    'Use the ex object if you wish to log the error message.
                End Try
            End If
            dt = objDbfunctions.FunQry("SELECT VaziatMahalKhamat,NoeGarardad,NoeMafiyatMaliyat from p_ep_maliat where tarikh_ejra='" & SqlText(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)) & "' and code_p ='" & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(set_data.code_a) & "'  and code_sh='" & SqlText(set_data.code_sh) & "' and code_b='" & SqlText(set_data.code_b) & "' and code_da='" & SqlText(set_data.code_da) & "' and code_dy='" & SqlText(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' The stored integers are applied as item positions. An index outside a combo's
                ' range throws, and the outer Catch ends the load before set_sabt runs.
                Combobox_chekad1.SelectedIndex = Val(dt.Rows(0).Item(0).ToString)
                Combobox_chekad2.SelectedIndex = Val(dt.Rows(0).Item(1).ToString)
                c1.SelectedIndex = Val(dt.Rows(0).Item(2).ToString)
            End If
            set_sabt()
        Catch ex As Exception
            'Use the ex object if you wish to log the error message.
        End Try
    End Sub
    ''' <summary>
    ''' Clicking a cell and moving with the keyboard both load the current row through dg_select.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub


    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
    End Sub
    ''' <summary>
    ''' In this layout the keys run a fixed field order: date, exemption, housing, housing %, car,
    ''' car %, category, then the save button. Enter and Down or Left move forward, while Right and
    ''' Up move back. The date must pass the date check before focus leaves the box.
    ''' </summary>
    Private Sub TextBoxx4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If controle_tarikh_system(Trim(TextBoxX4.Text), "اجرا") = False Then Exit Sub
            e.Handled = True
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub combobox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox3.Text) = "" Then
                PMsgBox.ShowMessage(1, "لطفا وضعیت معافیت را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox3.Focus()
                Exit Sub
            End If
            e.Handled = True
            ComboBox4.Focus()
        End If
    End Sub

    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            ComboBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox4.Text) = "" Then
                PMsgBox.ShowMessage(1, "لطفا مسکن را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox4.Focus()
                Exit Sub
            End If
            e.Handled = True
            ' The percentage box is skipped when "not used" has disabled it.
            If TextBoxX16.Enabled = True Then
                TextBoxX16.Focus()
            Else
                ComboBox5.Focus()
            End If

        End If
    End Sub
    Private Sub TextBoxX16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX16.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX16.Text) = "" Then
                PMsgBox.ShowMessage(1, "لطفا درصد مزایای مسکن را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX16.Focus()
                Exit Sub
            End If
            e.Handled = True
            ComboBox5.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Both directions skip the disabled percentage box. Moving forward into an empty category
    ''' field opens the category list straight away.
    ''' </summary>
    Private Sub ComboBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox5.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            If TextBoxX16.Enabled = True Then
                TextBoxX16.Focus()
            Else
                ComboBox4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox5.Text) = "" Then
                PMsgBox.ShowMessage(1, "لطفا اتومبیل را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox5.Focus()
                Exit Sub
            End If
            e.Handled = True
            If TextBoxX17.Enabled = True Then
                TextBoxX17.Focus()
            Else
                TextBoxX19.Focus()
                If Trim(TextBoxX19.Text) = "" Then
                    ' Opens the shared list form in the category mode named by frm_name. The
                    ' default instance is then disposed so it opens fresh next time.
                    F1_Frm_List0.frm_name = "form_ep_maliat_raste"
                    F1_Frm_List0.ShowDialog()
                    F1_Frm_List0.Dispose()
                End If


            End If

        End If
    End Sub
    Private Sub TextBoxX17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX17.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Unlike the other boxes, an empty car percentage blocks moving forward even though
            ' the check sits after the move branch.
            If Trim(TextBoxX17.Text) <> "" Then
                TextBoxX19.Focus()
                If Trim(TextBoxX19.Text) = "" Then
                    F1_Frm_List0.frm_name = "form_ep_maliat_raste"
                    F1_Frm_List0.ShowDialog()
                    F1_Frm_List0.Dispose()
                End If
            Else
                PMsgBox.ShowMessage(1, "لطفا درصد مزایای اتومبیل را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX17.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' F1 always opens the category list. Enter or Down with a filled category moves to the save
    ''' button on the navigator strip.
    ''' </summary>
    Private Sub TextBoxX19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX19.KeyDown
        If e.KeyCode = Keys.Up Then
            If TextBoxX17.Enabled = True Then
                TextBoxX17.Focus()
            Else
                e.Handled = True
                ComboBox5.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX19.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                PMsgBox.ShowMessage(1, "لطفا رسته را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If

        ' In VB, And binds tighter than Or, so this reads as F1 Or (empty And (Enter Or Down)).
        ' With an empty field, Enter shows the message above and then opens the list.
        If e.KeyCode = Keys.F1 Or Trim(TextBoxX19.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            F1_Frm_List0.frm_name = "form_ep_maliat_raste"
            F1_Frm_List0.ShowDialog()
            F1_Frm_List0.Dispose()
        End If

        ' Delete or Backspace clears both the shown name and the code, so a category is only ever
        ' set as a pair.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            code_raste = 0
            TextBoxX19.Clear()
        End If
    End Sub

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
    ''' Closing is refused while a loaded row is unlocked for editing (date box enabled with a Tag),
    ''' because its stored sabt is still 0.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBoxX4.Enabled = True And TextBoxX4.Tag <> "" Then
            PMsgBox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' F2 is new (only when its button is enabled), F4 is save, F8 is edit and F5 is delete. Each
    ''' target method checks its own button state. F10 is marked handled here.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()
        End If
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F5 Then delete()


    End Sub
    ''' <summary>
    ''' reset runs first, so the grid is filled and the buttons are set before the form is shown.
    ''' </summary>
    Private Sub Form_Ep_Maliat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        reset()
        Dim headerStyle As New System.Windows.Forms.DataGridViewCellStyle()
        headerStyle.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = headerStyle

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The housing and car percentage boxes share this filter. It lets through digits, ".", "," and
    ''' Backspace, and replaces any other key with Chr(0) so nothing is typed.
    ''' </summary>
    Private Sub TextBoxX17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX16.KeyPress, TextBoxX17.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> "." And e.KeyChar <> Chr(Keys.Back) And e.KeyChar <> "," Then e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' Adds thousands separators as the user types, so "12345" becomes "12,345". The caret then
    ''' goes to the end. A lone "0" is cleared, which leaves the box empty.
    ''' </summary>
    Private Sub TextBoxX16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX16.TextChanged
        If Trim(TextBoxX16.Text) = "0" Then TextBoxX16.Clear()
        If IsNumeric(Replace(TextBoxX16.Text, ",", "")) = False Then Exit Sub
        ' Setting Text here raises TextChanged again. The second pass formats to the same text, so
        ' no further event follows.
        TextBoxX16.Text = Format(CDec(Replace(TextBoxX16.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX16.SelectionStart = Len(TextBoxX16.Text)
    End Sub
    ''' <summary>
    ''' Same separator formatting as the housing box, applied to the car percentage.
    ''' </summary>
    Private Sub TextBoxX17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX17.TextChanged
        If Trim(TextBoxX17.Text) = "0" Then TextBoxX17.Clear()
        If IsNumeric(Replace(TextBoxX17.Text, ",", "")) = False Then Exit Sub

        TextBoxX17.Text = Format(CDec(Replace(TextBoxX17.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBoxX17.SelectionStart = Len(TextBoxX17.Text)
    End Sub


    ''' <summary>
    ''' Choosing the "not used" housing option disables and clears the percentage. Any other value
    ''' gives the percentage box the same Enabled state as the combo, so it stays disabled in a
    ''' locked view.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.TextChanged, ComboBox4.SelectedIndexChanged
        If Trim(ComboBox4.Text) = "عدم استفاده" Then
            TextBoxX16.Enabled = False
            TextBoxX16.Clear()
        Else
            TextBoxX16.Enabled = ComboBox4.Enabled
        End If
    End Sub

    ''' <summary>
    ''' The same rule for the car choice and its percentage box.
    ''' </summary>
    Private Sub ComboBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox5.TextChanged, ComboBox5.SelectedIndexChanged
        If Trim(ComboBox5.Text) = "عدم استفاده" Then
            TextBoxX17.Enabled = False
            TextBoxX17.Clear()
        Else
            TextBoxX17.Enabled = ComboBox5.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Sorting clears the highlight. When a saved row is shown in locked view (edit enabled), the
    ''' form is reset so the inputs no longer describe a row from the grid.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If editToolStripButton.Enabled = True Then
                reset()
            End If


        Catch ex As Exception

        End Try
    End Sub

    Private Sub C_Frm_Ep_Maliat_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' CurrentRow can be Nothing on an empty grid, so the exception is ignored before focus
            ' goes to the date box.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception


        End Try


        TextBoxX4.Focus()
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

    End Sub

    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Hara becomes O''Hara. Every text built into a WHERE clause in this form passes through it.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
