''' <summary>
''' A Windows Forms editor for rows of p_ep_bank that belong to the person whose code is in
''' C_Frm_Etlate_persnel12.TextBox1, narrowed by code_a, code_sh, code_b, code_da and code_dy.
''' dg_show fills the grid from the view p_ep_bank_show. A grid click or key sets Idr from grid
''' column 8, and dg_Select copies that row into the inputs. set_sabt then reads the row's sabt flag
''' and switches the controls and toolbar between three states: new entry, locked saved row, and
''' unlocked row. edit clears sabt to unlock a row, sabt validates and inserts or updates with
''' sabt=1, delete removes the row, and reset returns to new entry. Idr, code_sazeman, dt and
''' TextBox14.Tag are shared across these steps, and the Tag holds the loaded row's date.
''' </summary>
Public Class C_Frm_Ep_Bank

    ''' <summary>
    ''' A scratch table that many methods reuse and overwrite. The grid keeps the table object that
    ''' dg_show bound, so a later reassignment of dt elsewhere does not change what the grid shows.
    ''' </summary>
    Dim dt As New DataTable
    Public code_sazeman As Integer
    ''' <summary>
    ''' Id of the selected p_ep_bank row, where 0 means none is selected. It decides insert versus
    ''' update in sabt, is the target of edit and delete, is the row whose flag set_sabt reads, and
    ''' is the Id that FindSameDate leaves out.
    ''' </summary>
    Dim Idr As Integer = 0
    ''' <summary>
    ''' Rebinds the grid to a fresh query result. If clearing DataSource throws, the method returns
    ''' without reloading.
    ''' </summary>
    Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

            Exit Sub

        End Try
        ' Sorted by tarikh_ejra, so grid row order follows that column's sort order. Id is
        ' selected so the handlers can read it from column 8.
        Dim showCmd As New SqlClient.SqlCommand("SELECT  tarikh_ejra, geyre_faal, code_sazeman, name_sazeman, name_shobe, shomare_shobe, shomare_hesab,Pasandaz,NoeHesab,Id,ShSheba  from p_ep_bank_show where code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   order by tarikh_ejra")
        showCmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        showCmd.Parameters.AddWithValue("@code_a", code_a)
        showCmd.Parameters.AddWithValue("@code_sh", code_sh)
        showCmd.Parameters.AddWithValue("@code_b", code_b)
        showCmd.Parameters.AddWithValue("@code_da", code_da)
        showCmd.Parameters.AddWithValue("@code_dy", code_dy)
        dt = FillTable(showCmd)
        ' Only the designer columns are shown, mapped by position. Other code depends on these
        ' indexes: 0 is the date, 7 is NoeHesab and 8 is Id.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "tarikh_ejra"
        DataGridView1.Columns(1).DataPropertyName = "name_sazeman"
        DataGridView1.Columns(2).DataPropertyName = "shomare_hesab"
        DataGridView1.Columns(3).DataPropertyName = "shomare_shobe"
        DataGridView1.Columns(4).DataPropertyName = "name_shobe"
        DataGridView1.Columns(5).DataPropertyName = "geyre_faal"
        DataGridView1.Columns(6).DataPropertyName = "Pasandaz"
        DataGridView1.Columns(7).DataPropertyName = "NoeHesab"
        DataGridView1.Columns(8).DataPropertyName = "Id"
        DataGridView1.Columns(9).DataPropertyName = "ShSheba"

        ' Leaves no row selected after loading, so dg_Select's selection check does not fire on
        ' its own. On an empty grid CurrentRow is Nothing, and the exception is swallowed.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Attaches a connection from ClsFunction.setcon and fills a new table through a data adapter.
    ''' The adapter's Fill opens the connection if it is closed.
    ''' </summary>
    Private Function FillTable(ByVal cmd As SqlClient.SqlCommand) As DataTable
        Dim table As New DataTable
        cmd.Connection = ClsFunction.setcon()
        Using da As New SqlClient.SqlDataAdapter(cmd)
            da.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>
    ''' Returns rows for the same person and codes that share both the date and the account type
    ''' with the form, excluding row Idr. Example: while editing Id 7 with date X and type T, a row
    ''' Id 9 with X and T is returned and blocks the save, but Id 9 with X and a different type does
    ''' not.
    ''' </summary>
    Private Function FindSameDate() As DataTable
        Dim cmd As New SqlClient.SqlCommand("SELECT tarikh_ejra FROM p_ep_bank where    Id <> @Id and  NoeHesab =@NoeHesab and  tarikh_ejra =@tarikh_ejra and code_p =@code_p  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   ")
        cmd.Parameters.AddWithValue("@Id", Idr)
        cmd.Parameters.AddWithValue("@NoeHesab", ComboBox2.Text.Trim)
        cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox14.Text))
        cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        Return FillTable(cmd)
    End Function

    ''' <summary>
    ''' Clears the inputs, sets Idr to 0 and selects the first ComboBox2 item. It then reloads the
    ''' grid and calls set_sabt, which with Idr 0 normally finds no row and so enables Save and New
    ''' only.
    ''' </summary>
    Private Sub reset()
        ' An empty Tag means no row is loaded. dg_Select, the Sorted handler and FormClosing treat
        ' an enabled TextBox14 with a non-empty Tag as an unlocked row with pending changes.
        TextBox14.Tag = ""
        TextBox14.Clear()
        CheckBox1.Checked = False
        CheckBx1.Checked = False
        code_sazeman = 0
        TextBox9.Text = ""
        TextBox11.Text = ""
        TextBox10.Text = ""
        Idr = 0
        TextBox12.Text = ""
        TextboxX_fensaroAll1.Clear()
        ComboBox2.SelectedIndex = 0

        dg_show()
        set_sabt()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox14.Focus()


    End Sub
    ''' <summary>
    ''' Checks run in this order: button state, date, bank, account number, Sheba length, duplicate
    ''' date, organization, confirmation, duplicate date again. Any failure shows a message, focuses
    ''' the field and returns with nothing written.
    ''' </summary>
    Private Sub sabt()
        ' The F4 key calls this directly, so this check makes it obey the toolbar state.
        If SaveToolStripButton.Enabled = False Then Exit Sub
        ' A blank date on a loaded row falls back to the loaded date instead of failing
        ' validation.
        If Trim(TextBox14.Text) = "" And Trim(CStr(TextBox14.Tag)) <> "" Then
            TextBox14.Text = TextBox14.Tag
        End If
        If DateFunction.controle_tarikh_system(Trim(TextBox14.Text), "اجرا") = False Then
            TextBox14.Focus()
            Exit Sub
        End If
        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا بانک را انتخاب نمائید", "خطا")
            TextBox9.Focus()
            Exit Sub
        End If

        If Trim(TextBox11.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره حساب را وارد نمائید", "خطا")
            TextBox11.Focus()
            Exit Sub
        End If
        ' Sheba is optional, but when filled it must be at least 24 characters after trimming. For
        ' example, an empty field passes and 23 digits are rejected.
        If Trim(TextboxX_fensaroAll1.Text) <> "" And TextboxX_fensaroAll1.Text.Trim.Length < 24 Then
            Pmsgbox.ShowMessage(1, "لطفا شماره شبا را صحیح وارد نمائید", "خطا")
            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If


        ' The check runs only when the date differs from the loaded one. For a new entry the Tag
        ' is empty, so any entered date is checked.
        If TextBox14.Tag <> Trim(TextBox14.Text) Then

            dt = FindSameDate()
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا")
                TextBox14.Focus()
                Exit Sub
            End If
        End If

        ' Blocks only when p_sazeman has no row for the five codes and code_sazeman is above 0, so
        ' code_sazeman 0 passes this step.
        dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where  code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 And code_sazeman > 0 Then
            Pmsgbox.ShowMessage(1, "سازمان فوق توسط کاربر دیگری حذف شده است ", "خطا")
            Exit Sub

        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim cmd As SqlClient.SqlCommand

        ' The duplicate check repeats after the confirmation dialog, so a matching row saved while
        ' the dialog was open still stops the save.
        If TextBox14.Tag <> TextBox14.Text Then
            dt = FindSameDate()
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا")
                TextBox14.Focus()
                Exit Sub
            End If
        End If


        ' Whether row Idr exists picks insert or update. Example: Idr 0, or a loaded Id 12 that
        ' has since been deleted, returns no rows and takes the insert path.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bank where   Id='" & Idr & "'   ", ClsFunction.DataType.DataTable)

        cmd = New SqlClient.SqlCommand

        cmd.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            ' Only the insert writes the person and the five codes. The update changes just the
            ' data columns of row Idr.
            cmd.CommandText = "insert into p_ep_bank(code_p, tarikh_ejra, geyre_faal, code_sazeman, shomare_hesab, sabt ,  code_a, code_sh, code_b, code_da, code_dy,Pasandaz,NoeHesab,ShSheba)values(@code_p, @tarikh_ejra, @geyre_faal, @code_sazeman, @shomare_hesab, @sabt ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@Pasandaz,@NoeHesab,@ShSheba )"
            cmd.Parameters.AddWithValue("@code_p", Trim(C_Frm_Etlate_persnel12.TextBox1.Text))
            cmd.Parameters.AddWithValue("@code_a", code_a)
            cmd.Parameters.AddWithValue("@code_sh", code_sh)
            cmd.Parameters.AddWithValue("@code_b", code_b)
            cmd.Parameters.AddWithValue("@code_da", code_da)
            cmd.Parameters.AddWithValue("@code_dy", code_dy)

        Else
            cmd.CommandText = " update p_ep_bank set tarikh_ejra=@tarikh_ejra,geyre_faal=@geyre_faal, code_sazeman=@code_sazeman, shomare_hesab=@shomare_hesab, sabt=@sabt,Pasandaz=@Pasandaz,NoeHesab=@NoeHesab,ShSheba=@ShSheba  where  Id='" & Idr & "'   "
        End If
        ' Parameters shared by both statements. sabt=1 marks the row locked, so after reset and
        ' reselection set_sabt disables its inputs.
        cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBox14.Text))
        cmd.Parameters.AddWithValue("@geyre_faal", CheckBox1.Checked)
        cmd.Parameters.AddWithValue("@code_sazeman", code_sazeman)
        cmd.Parameters.AddWithValue("@shomare_hesab", Trim(TextBox11.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@Pasandaz", CheckBx1.Checked)
        cmd.Parameters.AddWithValue("@ShSheba", Trim(TextboxX_fensaroAll1.Text))
        cmd.Parameters.AddWithValue("@NoeHesab", ComboBox2.Text.Trim)
        Try

            cmd.ExecuteNonQuery()
        Catch ex As SqlClient.SqlException
            ' A foreign-key violation gets its own message and opens F1_Frm_Sazeman with frm_name
            ' set. Any other SqlException shows its text. Neither case resets the form, so the
            ' entered values remain.
            If InStr(ex.Message, "FOREIGN KEY") Then
                Pmsgbox.ShowMessage(1, "بانک فوق توسط کاربر دیگری حذف شده است", "خطا")
                TextBox9.Focus()
                F1_Frm_Sazeman.frm_name = "Form_ep_bank"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                Exit Sub
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا")
            Exit Sub
        End Try
        ' Runs only after a successful write. It reloads the grid, moves the current cell to the
        ' last row and clears its selection.
        reset()
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Needs row Idr to still exist and the user to confirm. Any exception from the delete shows
    ''' one fixed message whatever its cause, and reset runs only when the delete succeeds.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bank where    Id='" & Idr & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا")
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            objDbfunctions.FunQry("delete from p_ep_bank where    Id='" & Idr & "'  ", ClsFunction.DataType.DataTable)
            reset()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا")
        End Try
    End Sub

    ''' <summary>
    ''' Unlocks a saved row by writing sabt=0 for Idr. set_sabt then enables the inputs, Save and
    ''' Delete, and disables Edit and New. If the row is gone, the form is reset.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub

        If Trim(TextBox14.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا")
            TextBox14.Focus()
            Exit Sub
        End If


        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_ep_bank where   Id='" & Idr & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا")
            reset()
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        objDbfunctions.FunQry("update p_ep_bank set sabt='0' where   Id='" & Idr & "'   ", ClsFunction.DataType.DataTable)
        set_sabt()

        TextBox14.Focus()

    End Sub

    ''' <summary>
    ''' Maps row Idr's sabt flag to the enabled state of each input and toolbar button.
    ''' </summary>
    Private Sub set_sabt()

        dt = objDbfunctions.FunQry("SELECT sabt FROM p_ep_bank where   Id='" & Idr & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Locked saved row: every input, Save and Delete are disabled, and only Edit and New
            ' stay enabled.
            If dt.Rows(0).Item(0) = True Then

                TextBox14.Enabled = False
                CheckBox1.Enabled = False
                TextBox9.Enabled = False
                TextBox11.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
                CheckBx1.Enabled = False
                ComboBox2.Enabled = False
                TextboxX_fensaroAll1.Enabled = False


            Else

                ' Unlocked row: New is disabled here, and F2 checks the same button, so the user
                ' must save or delete before starting a new entry.
                TextBox14.Enabled = True
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                CheckBox1.Enabled = True
                TextBox9.Enabled = True
                TextBox11.Enabled = True
                CheckBx1.Enabled = True
                ComboBox2.Enabled = True
                TextboxX_fensaroAll1.Enabled = True
            End If
        Else

            ' No row for Idr means new entry: Save and New are enabled, and Delete and Edit are
            ' disabled.
            TextBox14.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            CheckBox1.Enabled = True
            TextBox9.Enabled = True
            TextBox11.Enabled = True
            CheckBx1.Enabled = True
            ComboBox2.Enabled = True
            TextboxX_fensaroAll1.Enabled = True
        End If

    End Sub
    ''' <summary>
    ''' Idr is zeroed first, so a missing current row or an empty Id cell leaves it at 0. Val also
    ''' returns 0 for non-numeric text.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Idr = 0
        Try
            Idr = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
        Catch ex As Exception
        End Try
        dg_Select()
    End Sub


    ''' <summary>
    ''' Returns without loading while an unlocked row is on the form, so its unsaved edits are not
    ''' replaced.
    ''' </summary>
    Private Sub dg_Select()
        If TextBox14.Enabled = True And TextBox14.Tag <> "" Then
            Exit Sub
        End If
        Try

            ' No loading happens when the current row is not selected. If there is no current row,
            ' the exception is swallowed and execution goes on to the next block.
            If DataGridView1.CurrentRow.Selected = False Then
                Exit Sub
            End If

        Catch ex As Exception
        End Try
        Try
            ' The field values come from the view by Id, while the date and account type are taken
            ' from grid cells 0 and 7.
            dt = objDbfunctions.FunQry("SELECT geyre_faal, code_sazeman, name_sazeman, shomare_hesab, name_shobe, shomare_shobe,Pasandaz,NoeHesab,ShSheba from p_ep_bank_show where  Id ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا")
                reset()
                Exit Sub
            End If

            If dt.Rows.Count > 0 Then
                TextBox14.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                TextBox14.Tag = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                CheckBox1.Checked = dt.Rows(0).Item(0)
                code_sazeman = Val(dt.Rows(0).Item(1).ToString)
                TextBox9.Text = Trim(dt.Rows(0).Item(2).ToString)
                TextBox11.Text = Trim(dt.Rows(0).Item(3).ToString)
                TextBox10.Text = Trim(dt.Rows(0).Item(4).ToString)
                TextBox12.Text = Trim(dt.Rows(0).Item(5).ToString)
                CheckBx1.Checked = dt.Rows(0).Item(6)
                ComboBox2.Text = Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString)
                TextboxX_fensaroAll1.Text = Trim(dt.Rows(0)("ShSheba").ToString)


            End If
            ' Runs with the Idr that the calling handler set from the same cell 8.
            set_sabt()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keyboard navigation in the grid follows the same path as a click.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Idr = 0
        Try
            Idr = Val(DataGridView1.CurrentRow.Cells(8).Value.ToString)
        Catch ex As Exception

        End Try
        dg_Select()

    End Sub


    ''' <summary>
    ''' Enter or Down moves on only when the date passes controle_tarikh_system.
    ''' </summary>
    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            If DateFunction.controle_tarikh_system(Trim(TextBox14.Text), "اجرا") = True Then
                CheckBox1.Focus()
            End If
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
    ''' Closing is cancelled while a loaded row is unlocked, meaning TextBox14 is enabled and the
    ''' Tag is non-empty. A new entry has an empty Tag and closes freely.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If TextBox14.Enabled = True And TextBox14.Tag <> "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا")
            e.Cancel = True
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' F2 is new, F4 save, F8 edit and F5 delete. F2 checks New here, and sabt, edit and delete
    ''' each check their own button.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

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
    ''' Handles Load, so the form is reset and in the new-entry state before it is first shown.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.reset()
        ' alternative color for datagridview
        Dim dgvCellStyle As New DataGridViewCellStyle()
        dgvCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    ''' <summary>
    ''' Allows digits, '/' (47), '-' (45) and backspace (8). Any other character is replaced with
    ''' Nothing so it does not reach the box.
    ''' </summary>
    Private Sub TextBox11_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox11.KeyPress
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 47 And Not Asc(e.KeyChar) = 45 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down with an empty bank field shows a message and opens F1_Frm_Sazeman. F1 opens it
    ''' at any time.
    ''' </summary>
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown

        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox9.Text) <> "" Then
                TextBox11.Focus()
            End If

        End If
        If Trim(TextBox9.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then

            Pmsgbox.ShowMessage(1, "لطفا نام بانک را انتخاب نماید", "خطا")
            F1_Frm_Sazeman.frm_name = "Form_ep_bank"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "Form_ep_bank"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Enter or Down moves to the Sheba box only when an account number is present. Up moves back
    ''' to the bank field.
    ''' </summary>
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox11.Text) <> "" Then
                TextboxX_fensaroAll1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شماره حساب را وارد نمائید", "خطا")
                TextBox11.Focus()
            End If

        End If

    End Sub

    ''' <summary>
    ''' After a sort, unless a row is unlocked, this clears the inputs and Idr the same way reset
    ''' does but without reloading the grid. set_sabt then enables new entry.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If TextBox14.Enabled = True And TextBox14.Tag <> "" Then
                Exit Sub
            End If
            TextBox14.Tag = ""
            TextBox14.Clear()
            CheckBox1.Checked = False
            code_sazeman = 0
            TextBox9.Text = ""
            TextBox11.Text = ""
            TextBox10.Text = ""
            TextBox12.Text = ""
            TextboxX_fensaroAll1.Clear()
            ComboBox2.SelectedIndex = 0
            Idr = 0
            set_sabt()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Up goes to the date field, and Down or Enter goes to CheckBox1.
    ''' </summary>
    Private Sub CheckBx1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles CheckBx1.PreviewKeyDown
        If e.KeyCode = Keys.Up Then
            TextBox14.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            CheckBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter moves focus to the account type combo.
    ''' </summary>
    Private Sub CheckBox1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles CheckBox1.PreviewKeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The grid may select its first row when bound, so the selection is cleared again once the
    ''' form is visible.
    ''' </summary>
    Private Sub C_Frm_Ep_Bank_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox14.Focus()

    End Sub

    ''' <summary>
    ''' Enter and Down both move to the bank field, and open F1_Frm_Sazeman if it is still empty.
    ''' </summary>
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox9.Focus()
            If Trim(TextBox9.Text) = "" Then


                F1_Frm_Sazeman.frm_name = "Form_ep_bank"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
            End If
        End If
        If e.KeyCode = Keys.Down Then
            TextBox9.Focus()
            If Trim(TextBox9.Text) = "" Then

                F1_Frm_Sazeman.frm_name = "Form_ep_bank"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
            End If

        End If
    End Sub

    Private Sub TextBox14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox14.TextChanged

    End Sub

    ''' <summary>
    ''' Enter or Down moves focus to the Save button on BindingNavigator1.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox11.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Uses the same character filter as the account number box: digits, '/', '-' and backspace.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextboxX_fensaroAll1.KeyPress
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 47 And Not Asc(e.KeyChar) = 45 And Not Asc(e.KeyChar) = 8 Then
            e.KeyChar = Nothing
        End If

    End Sub

End Class
