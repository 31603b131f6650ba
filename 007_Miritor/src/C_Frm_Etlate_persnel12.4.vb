' Loads, locks and unlocks a personnel record form keyed by the code in TextBox1, scoped to five
' `set_data` codes. Typing or picking a code runs `Textbox1_TextChanged`, which fills the controls
' from `p_etlate_persnel_show` and `p_etlate_persnel`. It then calls `set_sabt_p`, which decides
' from the `sabt` and `flag` columns which controls are editable. `Form_Shown` copies the five
' `set_data` codes into form fields. Grid selection may overwrite the `set_data` codes, and New,
' F2 and closing write the saved copies back.
Imports calriro.set_persian_date_time
Imports System.IO
Imports Bravara
Imports Microsoft.Office.Interop
Imports calriro.set_data
Imports calriro
Imports TextboxX_fensaroAll.TextboxX_fensaroAll
Imports System.Data.SqlClient
Partial Public Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles every single quote so the value can sit inside a quoted SQL literal, e.g. O'Brien
    ''' becomes O''Brien; Convert.ToString turns Nothing into an empty string.
    ''' </summary>
    Private Shared Function SqlLiteral(ByVal value As Object) As String
        Return Replace(Convert.ToString(value), "'", "''")
    End Function

    ''' <summary>
    ''' Sets which controls are usable for the current code and must run after the fields are
    ''' loaded, since it only toggles Enabled. It reads the row with the same code and the same five
    ''' `set_data` codes.
    ''' </summary>
    Private Sub set_sabt_p()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_etlate_persnel where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'  ", DataType.DataTable)
        ' A matching row means the code already exists; no row means a new entry.
        If dt.Rows.Count > 0 Then
            ' If either column is true, every data field is frozen and only Edit, New and the two
            ' tool buttons stay active. Or evaluates both columns, so both are read even when the
            ' first is true.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = False
                TextboxX_chekadAll1.Enabled = False
                TextboxX_chekadAll2.Enabled = False
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox5.Enabled = False
                TextBox6.Enabled = False
                TextBox7.Enabled = False
                TextBox8.Enabled = False
                TextBox9.Enabled = False
                TextBox10.Enabled = False
                TextBox11.Enabled = False
                TextBoxX2.Enabled = False
                TextBoxX1.Enabled = False
                ComboBox1.Enabled = False
                ComboBox2.Enabled = False
                CheckBox8.Enabled = False
                ButtonX3.Enabled = False
                ButtonX4.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
                ToolStripButton1.Enabled = True
                ToolStripButton4.Enabled = True
            Else
                ' An existing row with both columns false is handed to `set_sabt_edit_p` instead
                ' of being locked here.
                set_sabt_edit_p()
            End If
        Else
            ' No stored row: Save is enabled and Edit/Delete are disabled, because there is
            ' nothing yet to change or remove.
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            TextboxX_chekadAll1.Enabled = True
            TextboxX_chekadAll2.Enabled = True
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox5.Enabled = True
            TextBox6.Enabled = True
            TextBox7.Enabled = True
            TextBox8.Enabled = True
            TextBox9.Enabled = True
            TextBox10.Enabled = True
            TextBox11.Enabled = True
            TextBoxX2.Enabled = True
            TextBoxX1.Enabled = True
            ComboBox1.Enabled = True
            ComboBox2.Enabled = True
            CheckBox8.Enabled = True
            ButtonX3.Enabled = True
            ButtonX4.Enabled = True
            ToolStripButton1.Enabled = True
            ToolStripButton4.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Runs on every text change of the code box, so each keystroke triggers a lookup; the label is
    ''' hidden only once some non-blank text is present.
    ''' </summary>
    Private Sub Textbox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> "" Then
            Label1.Visible = False
        End If
        ' Column positions in this SELECT are read by ordinal below, so reordering or inserting
        ' columns here shifts every assignment.
        dt = objDbfunctions.FunQry("SELECT name_p,family_p,name_padar,code_keshvar_sodor,code_ostan_sodor,code_shahr_sodor,name_shahr_sodor,code_keshvar_tavalod,code_ostan_tavalod,code_shahr_tavalod,name_shahr_tavalod,jansiat,sh_shanasname,sh_seryal_a,sh_seryal_b,code_mali,tarikh_tavalod,tarikh_sodor,bakhsh_sodor,tahol,g_fal,pic from p_etlate_persnel_show where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Trim(dt.Rows(0)(0).ToString)
            TextBox3.Text = Trim(dt.Rows(0)(1).ToString)
            TextBox4.Text = Trim(dt.Rows(0)(2).ToString)
            ' The place codes go into fields, not controls, and Val turns blank or non-numeric
            ' text into 0.
            code_keshvar_sodor = Val(dt.Rows(0)(3).ToString)
            code_ostan_sodor = Val(dt.Rows(0)(4).ToString)
            code_shahr_sodor = Val(dt.Rows(0)(5).ToString)
            TextBox5.Text = Trim(dt.Rows(0)(6).ToString)
            code_keshvar_tavalod = Val(dt.Rows(0)(7).ToString)
            code_ostan_tavalod = Val(dt.Rows(0)(8).ToString)
            code_shahr_tavalod = Val(dt.Rows(0)(9).ToString)
            TextBox6.Text = Trim(dt.Rows(0)(10).ToString)
            ComboBox1.Text = Trim(dt.Rows(0)(11).ToString)
            TextBox7.Text = Trim(dt.Rows(0)(12).ToString)
            TextBox8.Text = Trim(dt.Rows(0)(13).ToString)
            TextBox9.Text = Trim(dt.Rows(0)(14).ToString)
            TextBox10.Text = Trim(dt.Rows(0)(15).ToString)
            TextBox11.Text = Trim(dt.Rows(0)(16).ToString)
            TextBoxX2.Text = Trim(dt.Rows(0)(17).ToString)
            TextBoxX1.Text = Trim(dt.Rows(0)(18).ToString)
            ComboBox2.Text = Trim(dt.Rows(0)(19).ToString)
            ' A null or non-boolean value in the last flag column throws on assignment and is
            ' ignored, leaving the checkbox as it was.
            Try
                CheckBox8.Checked = dt.Rows(0)(20)
            Catch ex As Exception

            End Try
            ' The previous image is kept and disposed only after the new one is set, so the
            ' PictureBox never holds a disposed image.
            Dim old_image As Image = PictureBox1.Image
            Try
                ' A null or unreadable image column throws here, and the catch clears the picture
                ' instead.
                Dim buffer() As Byte = dt.Rows(0)(21)
                Dim ms As New System.IO.MemoryStream(buffer)
                With PictureBox1
                    .Image = Image.FromStream(ms)
                End With
            Catch ex As Exception
                PictureBox1.Image = Nothing
            End Try
            If old_image IsNot Nothing Then old_image.Dispose()

        Else
            TextBox2.Clear()
            TextBox3.Clear()
            TextBox4.Clear()
            code_keshvar_sodor = 0
            code_ostan_sodor = 0
            code_shahr_sodor = 0
            TextBox5.Clear()
            code_keshvar_tavalod = 0
            code_ostan_tavalod = 0
            code_shahr_tavalod = 0
            ' Resets both combos to their first item, which needs each combo to hold at least one
            ' item.
            ComboBox1.SelectedItem = ComboBox1.Items(0)
            TextBox6.Clear()
            TextBox7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox11.Clear()
            TextBoxX2.Clear()
            TextBoxX1.Clear()
            Label1.Visible = False
            Label2.Visible = False
            Label3.Visible = False
            ComboBox2.SelectedItem = ComboBox2.Items(0)
            CheckBox8.Checked = False
            Dim old_image As Image = PictureBox1.Image
            PictureBox1.Image = Nothing
            If old_image IsNot Nothing Then old_image.Dispose()
            LabelX18.Visible = False
            TextboxX_chekadAll1.Visible = False
            TextboxX_chekadAll2.Enabled = False
        End If
        ' A second query on the base table supplies two values shown in the custom text boxes:
        ' columns 0 and 3 of this SELECT.
        dt = objDbfunctions.FunQry("SELECT DateG_fal,UserName,Pas,monbaile from p_etlate_persnel where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_chekadAll1.Text = Trim(dt.Rows(0)(0).ToString)
            TextboxX_chekadAll2.Text = Trim(dt.Rows(0)(3).ToString)
        Else
            TextboxX_chekadAll1.Clear()
            TextboxX_chekadAll2.Clear()
        End If
        ' Called last so the enable/disable state reflects the record just loaded or cleared.
        set_sabt_p()
    End Sub
    ''' <summary>
    ''' Loads the grid's current row into the form and does nothing while the code box is disabled,
    ''' i.e. while a record is locked.
    ''' </summary>
    Private Sub dg_select()
        If TextBox1.Enabled = False Then Exit Sub
        Try
            dt = objDbfunctions.FunQry("select code_p from p_etlate_persnel where code_p = N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString), "'", "''") & "'  and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'  ", DataType.DataTable)
            ' Cells 13–17 replace the five `set_data` codes, so later queries run against the
            ' selected row's scope. The form restores the saved codes on New, F2 and close.
            If DataGridView1.CurrentRow.Selected Then
                set_data.code_a = Trim(DataGridView1.CurrentRow.Cells(13).Value.ToString)
                set_data.code_sh = Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString)
                set_data.code_b = Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)
                set_data.code_da = Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)
                set_data.code_dy = Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString)
                set_data.setSalmali(DateSalentekhabi)
                ' Clearing first forces a second TextChanged, so reselecting the same code still
                ' reloads the form.
                TextBox1.Clear()
                TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        ' Right arrow after a grid move shifts focus from the grid to ComboBox3.
        If e.KeyCode = Keys.Right Then
            ComboBox3.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Returns True only when every listed text box and both combos are blank after trimming; one
    ''' non-blank field, e.g. a name in TextBox2, makes it False.
    ''' </summary>
    Private Function allow_exit() As Boolean
        allow_exit = True
        If Trim(TextBox1.Text) <> "" Or Trim(TextBox2.Text) <> "" Or Trim(TextBox3.Text) <> "" Or Trim(TextBox4.Text) <> "" Or Trim(TextBox5.Text) <> "" Or Trim(TextBox6.Text) <> "" Or Trim(TextBox7.Text) <> "" Or Trim(TextBox8.Text) <> "" Or Trim(TextBox9.Text) <> "" Or Trim(TextBox10.Text) <> "" Or Trim(TextBox11.Text) <> "" Or Trim(TextBoxX2.Text) <> "" Or Trim(TextBoxX1.Text) <> "" Or Trim(ComboBox1.Text) <> "" Or Trim(ComboBox2.Text) <> "" Then
            allow_exit = False
        End If
    End Function
    Private Sub Form_Mashagel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' While the code box is disabled, the close is refused outright with an error message.
        If TextBox1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub
        End If
        ' Asks for confirmation only when fields hold data, Save is still enabled and the first or
        ' last name box is non-empty. Answering No cancels the close.
        If allow_exit() = False And SaveToolStripButton.Enabled = True And (TextBox2.Text <> "" Or TextBox3.Text <> "") Then
            If Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است.در صورت تائید حذف خواهند شد ", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Puts back the five codes captured in `Form_Shown`, undoing any change made by picking
        ' grid rows.
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
    End Sub
    Private Sub Form_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Alt+F3 is tested first and exits, so it never also reaches the plain F3 branch below. It
        ' works only while ToolStripButton4 is enabled.
        If e.KeyCode = Keys.F3 And e.Modifiers = Keys.Alt Then
            If ToolStripButton4.Enabled = False Then Exit Sub
            reset_filter()
            Exit Sub
        End If
        ' Marking F10 handled stops the form from processing that key further.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        ' F2 mirrors the New button, including its Enabled check and the restoring of the saved
        ' codes.
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            TDeh.Clear()
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
            reset_p()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_p()
        End If
        If e.KeyCode = Keys.F8 Then
            edit_p()
        End If
        If e.KeyCode = Keys.F5 Then
            delete_p()
        End If
        ' Plain F3 opens the filter dialog modally and then disposes its default instance, so the
        ' next open starts fresh.
        If e.KeyCode = Keys.F3 Then
            If TextBox1.Enabled = False Then Exit Sub
            C_Frm_Ep_Filtera.ShowDialog()
            C_Frm_Ep_Filtera.Dispose()
        End If
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Snapshot of the five `set_data` codes at first display; later handlers restore these
        ' values.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        Dim HeaderStyle As New System.Windows.Forms.DataGridViewCellStyle
        HeaderStyle.BackColor = Color.WhiteSmoke
        ButtonX15.Visible = False
        ' ButtonX15 is shown whenever NoeMali is 3. ButtonX9 is shown only when NoeMali is 3 and
        ' `code_karbar` is not 110.
        If set_narmafzar.NoeMali = 3 And set_data.code_karbar <> 110 Then
            ButtonX9.Visible = True
            ButtonX15.Visible = True
        End If
        If set_narmafzar.NoeMali = 3 Then
            ButtonX15.Visible = True
        End If
        ' ButtonX5 is hidden for every NoeMali other than 1.
        If set_narmafzar.NoeMali <> 1 Then
            ButtonX5.Visible = False
        End If

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_p()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_p()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_p()
    End Sub

    ''' <summary>
    ''' Clears TDeh and restores the saved codes before `reset_p`, so the new entry uses the scope
    ''' the form opened with.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        TDeh.Clear()
        set_data.code_a = code_a
        set_data.code_sh = code_sh
        set_data.code_b = code_b
        set_data.code_da = code_da
        set_data.code_dy = code_dy
        set_data.setSalmali(DateSalentekhabi)
        reset_p()
    End Sub

    ''' <summary>
    ''' Opens the hesab dialog pre-filled from the first row of `dtab`, which `sabte_farii` is
    ''' expected to provide. If `dtab` has no rows, the handler stops before showing anything.
    ''' </summary>
    Private Sub ButtonX13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX13.Click
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_hesab.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_hesab.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)
        Catch ex As Exception
        End Try
        C_Frm_Ep_hesab.ShowDialog()
        C_Frm_Ep_hesab.Dispose()
        ' A disabled Save means the record exists. Its flag is set to '0', and `set_sabt_p` then
        ' decides the lock state from the `sabt` column alone.
        If SaveToolStripButton.Enabled = False Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'   ", DataType.DataTable)
            set_sabt_p()
        Else
            ' While Save is still enabled, the state is handed to `set_sabt_edit_p` instead.
            set_sabt_edit_p()
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ButtonX13 but for the address dialog: it fills the dialog, shows it, then
    ''' resets the flag or refreshes the edit state.
    ''' </summary>
    Private Sub ButtonX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX11.Click
        sabte_farii()
        If dtab.Rows.Count < 1 Then Exit Sub
        Try
            C_Frm_Ep_Adres1.TextBox1.Text = Trim(dtab.Rows(0)(0).ToString)
            C_Frm_Ep_Adres1.TextBox2.Text = Trim(dtab.Rows(0)(1).ToString)
        Catch ex As Exception
        End Try
        C_Frm_Ep_Adres1.ShowDialog()
        C_Frm_Ep_Adres1.Dispose()
        If SaveToolStripButton.Enabled = False Then
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & SqlLiteral(set_data.code_a) & "'  and code_sh='" & SqlLiteral(set_data.code_sh) & "' and code_b='" & SqlLiteral(set_data.code_b) & "' and code_da='" & SqlLiteral(set_data.code_da) & "' and code_dy='" & SqlLiteral(set_data.code_dy) & "'   ", DataType.DataTable)
            set_sabt_p()
        Else
            set_sabt_edit_p()
        End If
    End Sub

End Class
