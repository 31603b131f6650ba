' Edits the p_av_Eydi_khososiat row identified by three values: the code in TextboxX_fensaroAll1,
' the name in TextBoxX9 and the first cell of DataGridView3's current row. Changing the code loads
' that row into the input controls, or fills defaults when there is none. set_sabt_khososiat then
' reads the row's sabt flag and turns controls and toolbar buttons on or off to match. Edit resets
' sabt to 0 and reruns that step, and delete removes the row. Key handlers move focus field to
' field and check each value first. Most queries write their result into the shared dt field.
Imports calriro
Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Exits only when no row is selected and Save is also disabled. And evaluates both sides, so
    ''' either condition alone still calls sabt_jozi_2.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.SelectedRows.Count = 0 And Not SaveToolStripButton.Enabled Then
            Exit Sub
        End If
        sabt_jozi_2()
    End Sub
#Region "khososiat"
    Private Sub delete_khososiat()
        If Not deleteToolStripButton.Enabled Then
            Exit Sub
        End If
        ' Checks that the row still exists before asking for confirmation. It uses the same
        ' three-part key as every other query in this region.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        Try
            ' If the DELETE throws, the catch shows an error and skips reset_khososiat, so the
            ' form keeps its current values.
            objDbfunctions.FunQry("delete from p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            reset_khososiat()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, " اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub edit_khososiat()
        Dim tbl As String
        If Not editToolStripButton.Enabled Then
            Exit Sub
        End If
        ' Re-reads the row first. If it is gone, the user gets a message and the form is reset
        ' instead of being edited.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_khososiat()
            Exit Sub
        End If
        tbl = "p_av_eydi_khososiat"
        ' The key passed here is the name, the grid code and the code box text joined by "~". For
        ' example, name A, grid code 5 and code 12 give "A~5~12".
        If Not MyRecord.Edit_Enable(tbl, Trim(TextBoxX9.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_fensaroAll1.Text), True) Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        tbl = "p_av_eydi_khososiat"
        ' The same Edit_Enable check runs again after the confirmation prompt. If it now returns
        ' False, the update is skipped.
        If Not MyRecord.Edit_Enable(tbl, Trim(TextBoxX9.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_fensaroAll1.Text), True) Then Exit Sub

        ' Setting sabt to 0 makes the following set_sabt_khososiat call take its sabt-false
        ' branch. That branch unlocks the inputs and enables Save and Delete.
        objDbfunctions.FunQry("update p_av_Eydi_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        set_sabt_khososiat()

        TextBoxX10.Focus()
    End Sub
    ''' <summary>
    ''' Sets three control states. Sabt true locks every input and enables New. Sabt false unlocks
    ''' the inputs, enables Save and Delete and locks the code box. No row at all unlocks everything
    ''' and enables Save and New. This overwrites the shared dt field.
    ''' </summary>
    Private Sub set_sabt_khososiat()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Late-bound comparison of the stored flag against True. A non-boolean database value
            ' is converted here, not checked.
            If dt.Rows(0).Item(0) = True Then
                TextboxX_fensaroAll1.Enabled = True
                TextBoxX10.Enabled = False
                TextBoxX11.Enabled = False
                ComboBox6.Enabled = False
                ComboBox7.Enabled = False
                ComboBox8.Enabled = False
                CheckBoxX1.Enabled = False
                CheckBoxX3.Enabled = False
                CheckBoxX4.Enabled = False
                CheckBoxX10.Enabled = False
                CheckBoxX6.Enabled = False
                TextBoxX7.Enabled = False
                TextBoxX5.Enabled = False
                TextBoxX1.Enabled = False
                DoubleInput1.Enabled = False

                CheckBoxX11.Enabled = False
                CheckBoxX9.Enabled = False
                ButtonX1.Enabled = True
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ' Edit is allowed only when the loaded year and month equal the ones in
                ' p_max_sal_soderEydi for this name and grid code. If that query returns no row,
                ' the Edit button keeps its previous state.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_sal_soderEydi where name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' ComboBox6 indexes are zero-based months, so index 2 is compared against
                    ' month 3.
                    If Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX10.Text) And Val(dt.Rows(0).Item(1).ToString) = Val(ComboBox6.SelectedIndex + 1) Then
                        editToolStripButton.Enabled = True
                    Else
                        editToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
            Else
                TextboxX_fensaroAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBoxX10.Enabled = True
                TextBoxX11.Enabled = True
                ComboBox6.Enabled = True
                ComboBox7.Enabled = True
                TextBoxX7.Enabled = True
                TextBoxX5.Enabled = True
                TextBoxX1.Enabled = True
                DoubleInput1.Enabled = True
                ComboBox8.Enabled = True
                ButtonX1.Enabled = True
                CheckBoxX1.Enabled = True
                CheckBoxX3.Enabled = True
                CheckBoxX4.Enabled = True
                CheckBoxX10.Enabled = True
                CheckBoxX6.Enabled = True
                CheckBoxX11.Enabled = True
                CheckBoxX9.Enabled = True
            End If
        Else
            TextboxX_fensaroAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True

            TextBoxX10.Enabled = True
            TextBoxX11.Enabled = True
            ComboBox6.Enabled = True
            ComboBox7.Enabled = True
            ComboBox8.Enabled = True
            ButtonX1.Enabled = True
            CheckBoxX1.Enabled = True
            TextBoxX7.Enabled = True
            TextBoxX5.Enabled = True
            TextBoxX1.Enabled = True
            DoubleInput1.Enabled = True
            CheckBoxX3.Enabled = True
            CheckBoxX4.Enabled = True
            CheckBoxX10.Enabled = True
            CheckBoxX6.Enabled = True
            CheckBoxX11.Enabled = True
            CheckBoxX9.Enabled = True
        End If
    End Sub

    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()
    End Sub

    Private Sub DataGridView4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView4.Scroll
        ' Keeps DataGridView1 horizontally aligned with DataGridView4 whenever DataGridView4
        ' scrolls.
        Me.DataGridView1.HorizontalScrollingOffset = Me.DataGridView4.HorizontalScrollingOffset
    End Sub

    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        ' This local dt hides the shared field, so the load below does not disturb the dt that
        ' set_sabt_khososiat later uses.
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,mabnaye_mohasebe,min_eydi,maliat, max_eydi,anbashtgar,moavage_sale_jari,moavage_na_pazir, entegal, estegrar, geyre_faal, rooze_sal, ragame_rondi from p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX10.Text = Trim(dt.Rows(0).Item(0).ToString)
            ' Stored months are 1-based and combo indexes are 0-based, so month 3 selects index 2.
            ComboBox6.SelectedIndex = Val(dt.Rows(0).Item(1).ToString) - 1
            TextBoxX11.Text = Trim(dt.Rows(0).Item(2).ToString)
            ComboBox7.SelectedIndex = Val(dt.Rows(0).Item(3).ToString) - 1
            ComboBox8.Text = Trim(dt.Rows(0).Item(4).ToString)
            TextBoxX7.Text = Val(dt.Rows(0).Item(5).ToString)
            ' Flag columns are assigned to Checked directly. A DBNull value in any of them would
            ' fail the conversion.
            CheckBoxX9.Checked = dt.Rows(0).Item(6)
            TextBoxX5.Text = Val(dt.Rows(0).Item(7).ToString)
            CheckBoxX1.Checked = dt.Rows(0).Item(8)
            CheckBoxX11.Checked = dt.Rows(0).Item(9)
            CheckBoxX6.Checked = dt.Rows(0).Item(10)
            CheckBoxX10.Checked = dt.Rows(0).Item(11)
            CheckBoxX3.Checked = dt.Rows(0).Item(12)
            CheckBoxX4.Checked = dt.Rows(0).Item(13)
            TextBoxX1.Text = Val(dt.Rows(0).Item(14).ToString)
            DoubleInput1.Value = Val(dt.Rows(0).Item(15).ToString)

        Else
            ' With no stored row, the year and month default to the remote date after conversion.
            ' The code takes characters 1–4 of the converted string as the year and characters 6–7
            ' as the month.
            TextBoxX10.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            ComboBox6.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            ComboBox7.SelectedItem = Nothing
            ComboBox8.SelectedItem = Nothing
            TextBoxX11.Text = ""
            TextBoxX7.Clear()
            TextBoxX5.Clear()
            TextBoxX1.Clear()
            DoubleInput1.Value = 0
            CheckBoxX9.Checked = False
            CheckBoxX1.Checked = False
            CheckBoxX11.Checked = False
            CheckBoxX6.Checked = False
            CheckBoxX10.Checked = False
            CheckBoxX3.Checked = False
            CheckBoxX4.Checked = False

        End If
        ' Runs after the fields are filled, so the control states always match the row that was
        ' just loaded or defaulted.
        set_sabt_khososiat()
        ' A code below 1, such as "0" or a non-numeric entry, is wiped. Clearing changes the text,
        ' which can raise this handler again with an empty value, and that second pass stops
        ' because the text is then already empty.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then
            TextboxX_fensaroAll1.Clear()
        Else

        End If

    End Sub
    Private Sub TextBoxX10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX10.KeyDown
        ' Key codes 13 and 40 are Enter and Down. The year must be at least four characters long
        ' and at least 1000, so "0999" is rejected even though it has four characters.
        If e.KeyCode = 13 Or e.KeyCode = 40 Then
            If Len(Trim(TextBoxX10.Text)) >= 4 And Val(TextBoxX10.Text) >= 1000 Then
                e.Handled = True
                ComboBox6.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX10.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        ' Key code 39 is Right and moves back to the year box. Enter or Left (37) moves forward,
        ' but only if a month is chosen.
        If e.KeyCode = 39 Then
            e.Handled = True
            TextBoxX10.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 37 Then
            If Trim(ComboBox6.Text) <> "" Then
                e.Handled = True
                TextBoxX11.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox6.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        ' Key code 38 is Up and returns to ComboBox6. Enter or Down advance under the same
        ' four-digit rule used for TextBoxX10.
        If e.KeyCode = 38 Then
            e.Handled = True
            ComboBox6.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 40 Then
            If Len(Trim(TextBoxX11.Text)) >= 4 And Val(TextBoxX11.Text) >= 1000 Then
                e.Handled = True
                ComboBox7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        If e.KeyCode = 39 Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = 37 Then
            If Trim(ComboBox7.Text) <> "" Then

                e.Handled = True
                ' ComboBox8 is skipped when it is disabled, so focus never lands on a control that
                ' cannot take input.
                If ComboBox8.Enabled Then
                    ComboBox8.Focus()
                Else
                    TextBoxX7.Focus()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox7.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox8.KeyDown
        If e.KeyCode = 39 Then
            e.Handled = True
            ComboBox7.Focus()
        End If

        If e.KeyCode = 13 Or e.KeyCode = 37 Then
            If Trim(ComboBox8.Text) <> "" Then
                e.Handled = True
                TextBoxX7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox8.Focus()
            End If
        End If


    End Sub
    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        ' Here e.Handled is not set, so the checkbox still gets these keys after focus moves.
        If e.KeyCode = 40 Or e.KeyCode = 13 Then
            TextBoxX1.Focus()
        End If
        If e.KeyCode = 38 Then
            CheckBoxX10.Focus()
        End If


    End Sub
#End Region

    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        ' Key code 27 is Escape. It ends the handler before dg_select runs.
        If e.KeyCode = 27 Then
            Exit Sub
        End If
        ' Key code 112 is F1. It opens the selection dialog only while Save is both enabled and
        ' visible.
        If e.KeyCode = 112 And SaveToolStripButton.Enabled Then
            If SaveToolStripButton.Visible = True Then
                Form_entakhab_hasab_asli.active_form = "Eydi_Estekhdam"
                Form_entakhab_hasab_asli.ShowDialog()
                ' Disposing the default instance means the next access to Form_entakhab_hasab_asli
                ' creates a fresh form.
                Form_entakhab_hasab_asli.Dispose()
            End If
        End If

        ' Runs for every key other than Escape, so arrow navigation in the grid refreshes the
        ' selection too.
        dg_select()

        If e.KeyCode = 39 Then
            TextBoxX4.Focus()
        End If
    End Sub
End Class
