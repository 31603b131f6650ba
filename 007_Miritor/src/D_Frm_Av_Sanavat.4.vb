' Handles keys, grid selection and closing for a three-tab form: TabItem1 edits Sanavat
' definitions, TabItem3 links employment types to a definition, and TabItem4 lists attribute rows.
' Grid clicks and key-ups go through dg_select, which first re-reads the chosen row from the
' database and calls the tab's reset routine if the row is gone. Text typed in TextBox3 and
' TextBoxX4 builds the filter fragments s1 and s2, which the grid-loading routines append to their
' queries. Function keys dispatch to per-tab reset, save, edit and delete routines. FormClosing
' blocks or confirms closing while work is unsaved or a definition has no attributes.
Partial Public Class D_Frm_Av_Sanavat
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' Main-row digit keys have key codes 48 to 57, so Chr gives "0" to "9" and Tag becomes 1.
        ' Numpad digits have codes 96 to 105, which Chr turns into letters, so they leave Tag
        ' unchanged.
        If IsNumeric(Chr(e.KeyCode)) Then
            TextBoxX3.Tag = 1
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox4.Focus()
        End If
        ' With empty text, Enter or Down shows the error and refocuses here. The F1 block below
        ' then also opens the picker dialog, because its condition matches the same keys on empty
        ' text.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX3.Text) <> "" Then
                ButtonX4.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Or (Trim(TextBoxX3.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter)) Then
            ' active_form is set before ShowDialog, and the dialog is disposed as soon as the
            ' modal call returns.
            Form_entakhab_hasab_asli.active_form = "D_Frm_Av_Sanavat"
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Copies the current row of the active tab's grid into the editors, but only after a fresh
    ''' query confirms the row still exists in the database.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
                ' While TextBox2 is enabled and the definition named in its Tag has a stored sabt
                ' of False, the new selection is ignored and the loaded definition stays in the
                ' editors.
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_Sanavat where name_Sanavat = N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 And TextBox2.Enabled Then
                    If dt.Rows(0).Item(0) = False Then Exit Sub
                End If
                ' Looks up the name in cell 0 again. Zero rows means the row was deleted
                ' elsewhere, so the tab is reset rather than loading stale values.
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_Sanavat where name_Sanavat = N'" & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_Sanavat()
                    Exit Sub
                End If
                TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ' Tag keeps the loaded name as the key. Later queries and the search guard in
                ' Textbox3_TextChanged read this Tag rather than the editable Text.
                TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ComboBox4.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                TextBoxX3.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
                TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                set_sabt_Sanavat()
            Case "TabItem3"
                If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
                ' Val turns cell 0 into a number, for example "12" into 12. A non-numeric cell
                ' gives 0, which matches no row and triggers the reset.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_estekhdam()
                    Exit Sub
                End If
                ' TextBoxX9 receives the definition name from TextBoxX6. FormClosing uses it on
                ' TabItem4 to check for attributes.
                TextBoxX9.Text = Trim(TextBoxX6.Text)
                Try
                    TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Catch ex As Exception
                End Try
            Case "TabItem4"
                ' A disabled TextboxX_chekadAll1 marks an unsaved attribute entry. Selection is
                ' ignored then, and FormClosing refuses to close.
                If TextboxX_chekadAll1.Enabled = False Then Exit Sub
                Try
                    ' Cell 6 holds code_makhfi. If there is no current row, the exception is
                    ' swallowed and control reaches the next Try, which also fails quietly.
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_Sanavat_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells(6).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "ردیف فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_khososiat()
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                Try
                    TextboxX_chekadAll1.Text = Trim(DataGridView4.CurrentRow.Cells(6).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True
                Catch ex As Exception
                End Try
        End Select
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Runs after arrow keys have moved the current row, so the editors follow keyboard navigation.
    ''' The Right arrow then returns focus to the search box.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
        Try
            ' A double-click acts only on the row already loaded into the editors. If reading the
            ' cell throws, the exception is swallowed and sabt_jozi_1 still runs.
            If Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) <> Trim(TextBox2.Tag) Then Exit Sub
        Catch ex As Exception
        End Try
        sabt_jozi_1()
    End Sub
    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ' Entering the search box clears the ComboBox3 selection, so the two search inputs are not
        ' left holding values together.
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""
    End Sub
    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' While a loaded definition is being edited (non-empty Tag, TextBox2 enabled), typing does
        ' not refilter the grid or wipe the editors.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub
        If Trim(TextBox3.Text) <> "" Then
            ' Typing "ab" gives s1 = " where name_Sanavat like N'%ab%' ", passed through
            ' toPersianSQL. dg_show_Sanavat uses it on the next line.
            s1 = " where  " & _
                ClsFunction.toPersianSQL(" name_Sanavat like N'%" & Trim(TextBox3.Text).Replace("'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_Sanavat()
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX2.Clear()
        ' The account codes return to 0. dg_show_estekhdam inserts these values into new link
        ' rows, so links created after a search carry zeros.
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        set_sabt_Sanavat()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ' Enter moves focus into the grid and selects the first row. With an empty grid,
                ' Rows(0) throws and the exception is ignored.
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
        ' The button follows the same path as a double-click on the loaded row.
        sabt_jozi_1()
    End Sub
    ''' <summary>
    ''' For each employment type not yet linked to the definition in TextBoxX6, this first inserts a
    ''' link row carrying the current code_t..code_g (all 0 after a search reset). It then reloads
    ''' the grid. A failed insert shows its error and the loop goes on to the next type. With no
    ''' definition name nothing is linked.
    ''' </summary>
    Private Sub dg_show_estekhdam()
        Dim dt As New DataTable
        ' Each code_estekhdam not yet linked to this name produces one insert below. With every
        ' type already linked, the loop is skipped.
        dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam not in (select code_estekhdam from p_sanavat_estekhdam_hesab where name_sanavat=N'" & Trim(TextBoxX6.Text).Replace("'", "''") & "')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 AndAlso Trim(TextBoxX6.Text) <> "" Then
            For Each ro As Object In dt.Rows
                Dim cm As New SqlClient.SqlCommand
                ' Each insert builds its own command and takes its connection from
                ' ClsFunction.setcon.
                cm.Connection = ClsFunction.setcon()
                cm.CommandText = "insert into p_sanavat_estekhdam_hesab (name_sanavat,code_estekhdam,code_t,code_m,code_k,code_g) values(@name_sanavat,@code_estekhdam,@code_t,@code_m,@code_k,@code_g)"
                cm.Parameters.AddWithValue("@name_sanavat", Trim(TextBoxX6.Text))
                cm.Parameters.AddWithValue("@code_estekhdam", Val(ro.Item(0).ToString))
                cm.Parameters.AddWithValue("@code_t", code_t)
                cm.Parameters.AddWithValue("@code_m", code_m)
                cm.Parameters.AddWithValue("@code_k", code_k)
                cm.Parameters.AddWithValue("@code_g", code_g)
                Try
                    cm.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            Next
        End If
        Try
            ' If clearing the old binding throws, the routine exits without rebinding the grid.
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Without a definition name the grid stays unbound, and the selection text is not cleared.
        If Trim(TextBoxX6.Text) = "" Then Exit Sub
        ' Rows for the current fiscal year, or with no year, of the council in session are shown.
        ' s2 adds the employment-type filter.
        dt = CouncilRows("SELECT code_estekhdam,noe_estekhdam,code_h,name_h from p_sanavat_estekhdam_show where (name_sanavat=N'" & Trim(TextBoxX6.Text).Replace("'", "''") & "') and (salmali='" & set_data.id_salmali & "' or salmali is null)  " & InCouncil & s2 & "  ")

        ' Automatic columns are off, so the designer's first four columns are bound by position.
        ' Column 1 (noe_estekhdam) is the value that dg_select and reset_estekhdam copy into
        ' TextboxX_chekadAll2.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt
        DataGridView3.Columns(0).DataPropertyName = "code_estekhdam"
        DataGridView3.Columns(1).DataPropertyName = "noe_estekhdam"
        DataGridView3.Columns(2).DataPropertyName = "code_h"
        DataGridView3.Columns(3).DataPropertyName = "name_h"
        Try
            ' After a reload no row is left selected, and the selection text is cleared. With no
            ' current row this throws and the text is kept.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception
        End Try
    End Sub
    Private Sub sabt_jozi_1()
        ' An enabled Save button means a definition entry is pending, so it is saved. On success
        ' the search inputs are cleared.
        If SaveToolStripButton.Enabled Then
            If sabt_Sanavat() Then
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
            End If
        Else
            If DataGridView2.SelectedRows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا سنوات را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
                Me.ActiveControl = DataGridView2
            Else
                ' allow_tabChenge is True only around the programmatic switch to TabItem3 and is
                ' reset immediately afterwards.
                allow_tabChenge = True
                TabControl2.SelectedTab = TabItem3
                allow_tabChenge = False
            End If
        End If
    End Sub

    Private Sub reset_estekhdam()
        ' Clearing TextBoxX4 raises its TextChanged only if it held text. In that case s2 is reset
        ' and the grid reloads before the explicit reload below.
        TextBoxX4.Clear()
        TextBoxX6.Text = Trim(TextBox2.Text)
        dg_show_estekhdam()
        ' On the link tab only Edit stays enabled, and New and Delete are hidden. When NoeMali is
        ' 0, Save and Edit are hidden as well.
        SaveToolStripButton.Enabled = False
        EditToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = False
        NewToolStripButton.Visible = False
        deleteToolStripButton.Visible = False
        If set_narmafzar.NoeMali = 0 Then
            SaveToolStripButton.Visible = False
            EditToolStripButton.Visible = False
        End If
        Try
            ' Selects and focuses the first linked row. An empty grid throws here and the
            ' exception is ignored.
            DataGridView3.Rows(0).Selected = True
            Me.ActiveControl = DataGridView3
            TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) <> "" Then
            ' Typing "کار" gives s2 = " and noe_estekhdam like N'%کار%' ", which dg_show_estekhdam
            ' appends after the fiscal-year condition.
            s2 = " and  " & _
                ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Trim(TextBoxX4.Text).Replace("'", "''") & "%' ")
        Else
            s2 = ""
        End If
        dg_show_estekhdam()
    End Sub

    Private Sub Form_Av_Marefi_Sanavat_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Nothing is loaded, so the form closes without any checks or flag update.
        If Trim(TextBox2.Tag) = "" Then Exit Sub
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                ' An unsaved definition entry on TabItem1 cancels the close.
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                dt = objDbfunctions.FunQry("select name_Sanavat from p_av_moarefi_Sanavat where name_Sanavat = N'" & Trim(TextBox2.Tag).Replace("'", "''") & "'  ", ClsFunction.DataType.DataTable)
                ' If the definition was already deleted, closing goes ahead at once, with no
                ' attribute prompt and no flag update.
                If dt.Rows.Count < 1 Then Exit Sub
                dt = objDbfunctions.FunQry("select name_Sanavat from p_av_Sanavat_khososiat where name_Sanavat = N'" & Trim(TextBox2.Tag).Replace("'", "''") & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    ' The definition exists but has no attribute rows. Answering No cancels the
                    ' close and switches to TabItem3.
                    If Pmsgbox.ShowMessage(1, "برای سنوات فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        e.Cancel = True
                        TabControl2.SelectedTab = TabItem3
                        Exit Sub
                    End If
                End If
            Case "TabItem3"
                ' On TabItem3 an enabled Save button cancels the close. The attribute lookup then
                ' uses the name in TextBoxX6 rather than the Tag.
                If SaveToolStripButton.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                dt = objDbfunctions.FunQry("select name_Sanavat from p_av_Sanavat_khososiat where name_Sanavat = N'" & Trim(TextBoxX6.Text).Replace("'", "''") & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    If Pmsgbox.ShowMessage(1, "برای سنوات فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If
            Case "TabItem4"
                ' A disabled TextboxX_chekadAll1 cancels the close. The attribute lookup here uses
                ' TextBoxX9, which dg_select filled.
                If TextboxX_chekadAll1.Enabled = False Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                dt = objDbfunctions.FunQry("select name_Sanavat from p_av_Sanavat_khososiat where name_Sanavat = N'" & Trim(TextBoxX9.Text).Replace("'", "''") & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    If Pmsgbox.ShowMessage(1, "برای سنوات فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

        End Select
        ' Runs only when no branch cancelled the close. Closing from TabItem3 or TabItem4 sets
        ' flag to '0' for the loaded definition, and only if its sabt is '1'.
        If TabControl2.SelectedTab.Name <> "TabItem1" Then
            objDbfunctions.FunQry("update p_av_moarefi_Sanavat set flag='0' where name_Sanavat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' and sabt = '1'", ClsFunction.DataType.DataTable)
        End If
    End Sub
    Private Sub Form_Av_Marefi_Sanavat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Escape calls Close, which raises FormClosing, so the unsaved-work checks above still
        ' apply.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
            Exit Sub
        End If
        If ComboBox3.Focused And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            ComboBox3.SelectedItem = Nothing
        End If
        ' F10 is marked handled and starts no action.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If

        ' Each function key acts only while its toolbar button is visible. F2 also requires the
        ' New button to be enabled.
        If e.KeyCode = Keys.F2 And NewToolStripButton.Visible Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_kol()
        End If
        If e.KeyCode = Keys.F4 And SaveToolStripButton.Visible Then
            sabt_kol()
        End If
        If e.KeyCode = Keys.F8 And EditToolStripButton.Visible Then
            edit_kol()
        End If
        If e.KeyCode = Keys.F5 And deleteToolStripButton.Visible Then
            delete_kol()
        End If
    End Sub
    ''' <summary>
    ''' Delete applies to TabItem1 and TabItem4 only. On TabItem3, F5 does nothing.
    ''' </summary>
    Private Sub delete_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            delete_Sanavat()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            delete_khososiat()
        End If
    End Sub
    ''' <summary>
    ''' Each tab has its own reset, and the one chosen depends on the selected tab.
    ''' </summary>
    Private Sub reset_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            reset_Sanavat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            reset_estekhdam()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            reset_khososiat()
        End If
    End Sub
End Class
