' Edits the Eydi records in p_av_moarefi_Eydi and keeps this form's buttons and fields in step
' with each record's sabt and flag columns. Picking a row in a grid or typing in the search box
' loads a record into TextBox2, with its key kept in TextBox2.Tag. set_sabt_Eydi then chooses
' among three states: read-only view, edit, or new entry. edit_Eydi moves a saved record into edit
' by writing flag=1, and other sessions that read that flag are refused. Both ButtonX4 and a
' double click on the loaded row call sabt_jozi_1. dg_show_estekhdam fills DataGridView3 for the
' name in TextBoxX6 and first adds any missing link rows.
Imports calriro.VariableDeclaration
Imports calriro.functions_ch
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Receives column 1 of the picked DataGridView3 row. dg_show_estekhdam clears it after
    ''' rebinding.
    ''' </summary>
    Friend WithEvents TextboxX_fensaroAll2 As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' Receives column 15 (code_makhfi) of the picked DataGridView4 row. While it is disabled, row
    ''' picks on TabItem4 are ignored.
    ''' </summary>
    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Runs its guards in order and stops at the first one that fails: the button is enabled, the
    ''' name is not blank, the row for TextBox2.Tag still exists, flag is not set, Edit_Enable
    ''' allows it, the user confirms, Edit_Enable allows it again, and flag is still clear. Only
    ''' then does it write sabt=0 and flag=1. All queries use Tag, not Text, so a name typed into
    ''' the box does not change which row is checked.
    ''' </summary>
    Private Sub edit_Eydi()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox2.Text) = "" Then
            ShowMessage(1, "لطفا نام عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT name_Eydi FROM p_av_moarefi_Eydi where name_Eydi =N'" + Replace(Trim(TextBox2.Tag), "'", "''") + "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_Eydi()
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_Eydi where name_Eydi =N'" + Replace(Trim(TextBox2.Tag), "'", "''") + "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        If MyRecord.Edit_Enable("p_av_moarefi_Eydi", Trim(TextBox2.Tag), True) = False Then Exit Sub

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        If MyRecord.Edit_Enable("p_av_moarefi_Eydi", Trim(TextBox2.Tag), True) = False Then Exit Sub

        ' flag is read again after the confirmation dialog, so a flag set by another session while
        ' the dialog was open still stops the edit.
        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_Eydi where name_Eydi =N'" + Replace(Trim(TextBox2.Tag), "'", "''") + "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If


        ' flag=1 marks the row as open. Another session that reaches the checks above then reads
        ' True and gets the error. sabt=0 makes set_sabt_Eydi treat the row as still in edit.
        objDbfunctions.FunQry("update p_av_moarefi_Eydi set sabt='0',flag='1' where name_Eydi=N'" + Replace(Trim(TextBox2.Tag), "'", "''") + "'", ClsFunction.DataType.DataTable)
        set_sabt_edit_Eydi()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Puts the form into edit mode, with Save and Delete on and Edit and New off.
    ''' </summary>
    Private Sub set_sabt_edit_Eydi()
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True

        ' Once the name has any row in p_av_Eydi_khososiat, ComboBox4 is locked, so the type
        ' cannot change under existing rows.
        dt = objDbfunctions.FunQry("select name_Eydi from p_av_Eydi_khososiat where name_Eydi = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ComboBox4.Enabled = True
        Else
            ComboBox4.Enabled = False
        End If

        ' This only ever enables TextBoxX3. When NoeMali is 0, the field keeps whatever state it
        ' had before.
        If set_narmafzar.NoeMali <> 0 Then TextBoxX3.Enabled = True
    End Sub

    ''' <summary>
    ''' Looks up the record by TextBox2.Text. If sabt or flag is True, the form becomes a read-only
    ''' view with Edit on. If the row exists with both False, edit mode is used. If no row exists,
    ''' the form is set up for a new entry.
    ''' </summary>
    Private Sub set_sabt_Eydi()

        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_av_moarefi_Eydi where name_Eydi =N'" + Replace(Trim(TextBox2.Text), "'", "''") + "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Either column being True gives the view state. For example, sabt=False with
            ' flag=True, meaning open in another session, is still shown read-only here.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox2.Enabled = False
                ComboBox4.Enabled = False
                TextBoxX3.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                ' A SysFensaro item can be viewed but never edited, so the edit button stays
                ' disabled. The user's own items hold NULL there.
                dt = objDbfunctions.FunQry("SELECT SysFensaro from p_av_moarefi_Eydi where name_Eydi =N'" + Replace(Trim(TextBox2.Text), "'", "''") + "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 AndAlso Not IsDBNull(dt.Rows(0).Item(0)) Then
                    If dt.Rows(0).Item(0) = True Then
                        editToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_Eydi()
            End If

        Else

            ' New-entry state: Delete and Edit are off because there is no stored row yet to act
            ' on.
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
            ComboBox4.Enabled = True
            If set_narmafzar.NoeMali <> 0 Then
                TextBoxX3.Enabled = True
            Else
                TextBoxX3.Enabled = False
            End If
        End If

    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter or Down moves on only when a name is present. It goes to ComboBox4 if that is
        ' enabled, otherwise straight to ButtonX4.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                If ComboBox4.Enabled = True Then
                    ComboBox4.Focus()
                Else
                    ButtonX4.Focus()
                End If
            Else
                ShowMessage(1, "لطفا نام عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        ' e.Handled stops the combo from acting on the key itself, so Enter or Left only moves
        ' focus.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox4.Text) <> "" Then
                e.Handled = True
                If TextBoxX3.Enabled = True Then
                    TextBoxX3.Focus()
                    ' If the account field is empty when the user arrives, the picker form opens
                    ' at once with active_form set to "D_Frm_Eydi". The picker is disposed after
                    ' it closes.
                    If TextBoxX3.Text = "" Then
                        Form_entakhab_hasab_asli.active_form = "D_Frm_Eydi"
                        Form_entakhab_hasab_asli.ShowDialog()
                        Form_entakhab_hasab_asli.Dispose()
                    End If

                Else
                    ButtonX4.Focus()
                End If
            Else
                ShowMessage(1, "لطفا نوع عیدی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown

        ' Chr of a key code gives a digit only for the top-row digit keys. For example, Keys.D5 is
        ' 53, which gives "5", so Tag becomes 1. Keypad digits are codes 96 to 105 and do not set
        ' it.
        If IsNumeric(Chr(e.KeyCode)) Then TextBoxX3.Tag = 1

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox4.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX3.Text) <> "" Then
                ButtonX4.Focus()
            Else
                ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
            End If
        End If

        ' And binds tighter than Or here. The test reads F1 Or (empty text And (Down Or Enter)),
        ' so F1 opens the picker even when the field already has text.
        If e.KeyCode = Keys.F1 Or Trim(TextBoxX3.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            Form_entakhab_hasab_asli.active_form = "D_Frm_Eydi"
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Handles a row pick for whichever tab is selected. It first checks that the row still exists
    ''' in the database, then copies its cells into the edit fields.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_Eydi where name_Eydi = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                ' While the loaded record has sabt False and TextBox2 is enabled, meaning it is
                ' unsaved in edit, picking another row is ignored so the edit is not overwritten.
                If dt.Rows.Count > 0 And TextBox2.Enabled = True Then
                    If dt.Rows(0).Item(0) = False Then Exit Sub
                End If
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_Eydi where name_Eydi = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_Eydi()
                    Exit Sub
                End If
                TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ' Tag keeps the original name as the lookup key for edit_Eydi and the other
                ' queries, even if Text is changed later.
                TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ComboBox4.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                TextBoxX3.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
                TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)

                set_sabt_Eydi()

            Case "TabItem3"
                If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
                ' The code is passed through Val, so a non-numeric cell becomes 0 and then fails
                ' the lookup as if the row had been deleted.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_estekhdam()
                    Exit Sub
                End If

                TextBoxX9.Text = Trim(TextBoxX6.Text)
                Try
                    TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Catch ex As Exception

                End Try
            Case "TabItem4"
                If TextboxX_fensaroAll1.Enabled = False Then Exit Sub
                Try
                    ' Column 15 of DataGridView4 holds code_makhfi. An empty grid or missing
                    ' CurrentRow throws, and the Try lets the pick end quietly.
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_Eydi_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells(15).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        ShowMessage(1, "ردیف فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_khososiat()
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try

                Try
                    TextboxX_fensaroAll1.Text = Trim(DataGridView4.CurrentRow.Cells(15).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True

                Catch ex As Exception

                End Try
        End Select

    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        dg_select()

    End Sub

    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

        If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
        Try
            ' A double click saves only when the clicked row is the record already loaded, matched
            ' by comparing the row against TextBox2.Tag.
            If Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) <> Trim(TextBox2.Tag) Then
                Exit Sub
            End If
        Catch ex As Exception

        End Try

        sabt_jozi_1()

    End Sub

    ''' <summary>
    ''' Adds any missing link rows, then rebinds DataGridView3. Every p_estekhdam code not yet
    ''' linked to the name in TextBoxX6 gets a row carrying the current code_t, code_m, code_k and
    ''' code_g.
    ''' </summary>
    Private Sub dg_show_estekhdam()
        Dim dts As New DataTable

        dts = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam not in (select code_estekhdam from p_Eydi_estekhdam_hesab where name_Eydi=N'" & Replace(Trim(TextBoxX6.Text), "'", "''") & "')", ClsFunction.DataType.DataTable)

        ' Inserts are skipped when the name is blank. When an insert fails, its error is shown and
        ' the loop carries on with the next code.
        If dts.Rows.Count > 0 AndAlso Trim(TextBoxX6.Text) <> "" Then

            For Each rws In dts.Rows
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()
                cmd.CommandText = "insert into p_Eydi_estekhdam_hesab (name_Eydi,code_estekhdam,code_t,code_m,code_k,code_g) values(@name_Eydi,@code_estekhdam,@code_t,@code_m,@code_k,@code_g)"
                cmd.Parameters.AddWithValue("@name_Eydi", Trim(TextBoxX6.Text))
                cmd.Parameters.AddWithValue("@code_estekhdam", Val(rws.Item(0).ToString))
                cmd.Parameters.AddWithValue("@code_t", code_t)
                cmd.Parameters.AddWithValue("@code_m", code_m)
                cmd.Parameters.AddWithValue("@code_k", code_k)
                cmd.Parameters.AddWithValue("@code_g", code_g)
                Try
                    cmd.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            Next

        End If

        Try
            DataGridView3.DataSource = Nothing
        Catch ex As Exception

            Exit Sub
        End Try

        If Trim(TextBoxX6.Text) = "" Then Exit Sub
        ' Rows whose salmali is null are kept along with the current year's rows. s2 is appended
        ' as an extra filter.
        dts = objDbfunctions.FunQry("SELECT code_estekhdam,noe_estekhdam,code_h,name_h from p_Eydi_estekhdam_show where (name_Eydi=N'" & Replace(Trim(TextBoxX6.Text), "'", "''") & "') and (salmali='" & set_data.id_salmali & "' or salmali is null) " & s2 & "  ", ClsFunction.DataType.DataTable)

        ' AutoGenerateColumns is turned off before binding so the designer columns are kept. The
        ' four DataPropertyName lines map them by position, so the designer column order must
        ' match code_estekhdam, noe_estekhdam, code_h, name_h.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dts
        DataGridView3.Columns(0).DataPropertyName = "code_estekhdam"
        DataGridView3.Columns(1).DataPropertyName = "noe_estekhdam"
        DataGridView3.Columns(2).DataPropertyName = "code_h"
        DataGridView3.Columns(3).DataPropertyName = "name_h"

        Try
            ' When the grid has no rows, CurrentRow is Nothing and this throws. The Try then skips
            ' clearing TextboxX_fensaroAll2.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_fensaroAll2.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""

    End Sub

    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Searching is blocked while a loaded record is open for editing, that is, when Tag is
        ' non-empty and TextBox2 is enabled.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub
        If Trim(TextBox3.Text) <> "" Then

            ' Typing ab gives s1 = " where " plus toPersianSQL(" name_Eydi like N'%ab%' "). s1 is
            ' set before dg_show_Eydi is called.
            s1 = " where  " + ClsFunction.toPersianSQL(" name_Eydi like N'%" + Replace(Trim(TextBox3.Text), "'", "''") + "%' ")
        Else
            s1 = ""
        End If
        dg_show_Eydi()
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX2.Clear()
        ' The account codes are zeroed along with the fields, so a later save or link insert does
        ' not carry values over from the previous record.
        code_t = 0 : code_m = 0 : code_k = 0 : code_g = 0

        set_sabt_Eydi()

    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ' The cell is cleared first and then set to row 0, so a grid that is already on
                ' row 0 still gets a fresh selection. An empty grid throws, and the Try leaves
                ' nothing selected.
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If

        If e.KeyCode = Keys.Left Then
            e.Handled = True
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' Shares sabt_jozi_1 with the double-click handler on DataGridView2.
        sabt_jozi_1()
    End Sub
End Class
