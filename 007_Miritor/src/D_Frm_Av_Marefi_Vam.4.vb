' Drives a loan-definition form with three tabs. Each tab's grid reloads the edit fields only
' after re-querying the database to confirm the chosen row still exists. Enter and the arrow keys
' move focus between the entry fields, and an empty account or organisation field opens a picker
' dialog. TextBox2.Tag holds the name of the loaded loan and is used as its lookup key. TextBoxX5
' carries that name to the employment-type tab, where the shared filter s2 narrows the grid.
' Function keys and closing the form are routed by the selected tab to the matching reset, save,
' edit or delete routine.
Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                ' A toolbar button is not a control and cannot take focus by itself, so the
                ' navigator that hosts it is made the active control before the Save button is
                ' selected.
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام وام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If

    End Sub


    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        ' Left acts as "forward" here, and Right further down goes back to the name box; both keys
        ' are marked handled so the combo does not also change its item.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If Trim(ComboBox6.Text) <> "" Then
                ' Which field comes next depends on whether the account box is enabled. An empty
                ' target field opens its picker at once, and the picker is told which form is
                ' calling it.
                If TextBoxX3.Enabled = True Then
                    TextBoxX3.Focus()
                    If TextBoxX3.Text = "" Then
                        Form_entakhab_hasab_asli.active_form = "D_Frm_Av_marefi_vam"
                        Form_entakhab_hasab_asli.ShowDialog()
                        ' Disposing the form's default instance after ShowDialog means the next
                        ' access creates a new instance rather than reusing old state.
                        Form_entakhab_hasab_asli.Dispose()
                    End If
                Else
                    TextBoxX9.Focus()
                    If Trim(TextBoxX9.Text) = "" Then
                        F1_Frm_Sazeman.frm_name = "form_av_vam"
                        F1_Frm_Sazeman.ShowDialog()
                        F1_Frm_Sazeman.Dispose()
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع وام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox6.Focus()
            End If
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox2.Focus()
        End If

    End Sub



    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' Chr of a top-row digit key code gives that digit (Keys.D5 = 53 gives "5"), so Tag is set
        ' to 1 whenever a digit is typed; numpad codes such as 101 give letters and leave Tag
        ' alone.
        If IsNumeric(Chr(e.KeyCode)) = True Then
            TextBoxX3.Tag = 1
        End If

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            TextBox2.Focus()
            ComboBox6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBoxX9.Focus()
        End If

        ' And binds tighter than Or, so this reads as F1, or (empty text and Enter/Down). Enter on
        ' an empty box therefore moves focus on and then opens the account picker.
        If e.KeyCode = Keys.F1 Or Trim(TextBoxX3.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            Form_entakhab_hasab_asli.active_form = "D_Frm_Av_marefi_vam"
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If



    End Sub

    Private Sub TextBoxX9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX9.KeyDown
        ' Up goes back to the nearest enabled field in the order account box, loan type, loan
        ' name.
        If e.KeyCode = Keys.Up Then
            If TextBoxX3.Enabled Then
                TextBoxX3.Focus()
            ElseIf ComboBox6.Enabled Then
                e.Handled = True
                ComboBox6.Focus()
            Else
                TextBox2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ButtonX4.Focus()
        End If
        ' Same precedence as in TextBoxX3_KeyDown: F1 always opens the picker, while Enter/Down
        ' open it only when the box is blank.
        If e.KeyCode = Keys.F1 Or ((e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(TextBoxX9.Text) = "") Then
            F1_Frm_Sazeman.frm_name = "form_av_vam"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Called on every click and key release in the loan grid, and branches on the visible tab. The
    ''' shared field dt is overwritten by each query.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If DataGridView2.SelectedRows.Count = 0 Then Exit Sub

                ' If the loan currently being edited exists but its sabt value is False while the
                ' name box is enabled, the selection is ignored, so another row cannot replace it.
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_vam where name_vam = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 And TextBox2.Enabled = True Then
                    If dt.Rows(0).Item(0) = False Then Exit Sub
                End If

                ' The selected row is looked up again by name; if it is gone, the tab is reset
                ' instead of showing stale values.
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_vam where name_vam = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells.Item(0).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Call reset_vam()
                    Exit Sub
                End If

                ' Cell 0 (the loan name) is copied into the visible box, into Tag as the lookup
                ' key, into TextBoxX5 for the employment tab and into TextboxX_chekadAll3.
                TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells.Item(0).Value.ToString)
                TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells.Item(0).Value.ToString)
                ComboBox6.Text = Trim(DataGridView2.CurrentRow.Cells.Item(1).Value.ToString)
                TextBoxX3.Text = Trim(DataGridView2.CurrentRow.Cells.Item(2).Value.ToString)
                TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells.Item(3).Value.ToString)
                ' Val turns a non-numeric cell into 0 and "12ab" into 12, so this box always
                ' receives a number.
                TextBoxX9.Text = Val(DataGridView2.CurrentRow.Cells.Item(4).Value.ToString)

                TextBoxX5.Text = Trim(DataGridView2.CurrentRow.Cells.Item(0).Value.ToString)
                TextboxX_chekadAll3.Text = Trim(DataGridView2.CurrentRow.Cells.Item(0).Value.ToString)

                TextboxX_chekadAll2.Clear()
                Call set_sabt_vam()

            Case "TabItem2"
                If DataGridView3.SelectedRows.Count = 0 Then Exit Sub

                ' The code is compared after Val, so a blank cell is looked up as 0.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells.Item(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Call reset_estekhdam()
                    Exit Sub
                End If


                TextboxX_chekadAll3.Text = Trim(TextBoxX5.Text)
                ' A null type cell would make ToString throw; the try leaves TextboxX_chekadAll2
                ' unchanged in that case.
                Try
                    TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells.Item(1).Value.ToString)
                Catch ex As Exception

                End Try


            Case "TabItem3"
                ' Rows are loaded only while TextboxX_chekadAll1 is enabled. Cell 10 holds
                ' code_makhfi, and the try also absorbs an empty grid with no current row.
                If TextboxX_chekadAll1.Enabled = False Then Exit Sub
                Try
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_vam_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells.Item(10).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Call reset_khososiat()
                        Exit Sub
                    End If

                    TextboxX_chekadAll1.Text = Trim(DataGridView4.CurrentRow.Cells.Item(10).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True
                Catch ex As Exception

                End Try

        End Select

    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        Call dg_select()


    End Sub

    ''' <summary>
    ''' Runs on key release so that arrow navigation in the grid loads rows just as a click does;
    ''' Right then jumps to TextBox3.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        Call dg_select()

        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If



    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick


    End Sub

    Private Sub sabt_jozi_1()
        ' While Save is enabled the loan is saved first, and the detail inputs are cleared only if
        ' that save returns True.
        If SaveToolStripButton.Enabled = True Then
            If sabt_vam() = True Then
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
            End If
        Else
            If DataGridView2.SelectedRows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا وام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
                Me.ActiveControl = DataGridView2
                Exit Sub
            End If
            ' allow_tabChenge is True only for the duration of this programmatic switch to the
            ' employment tab.
            allow_tabChenge = True
            TabControl2.SelectedTab = TabItem2
            allow_tabChenge = False
        End If

    End Sub

    Private Sub dg_show_estekhdam()
        'show elmhaye estekhdam
        Dim dt As New DataTable
        ' Every employment type not yet linked to this loan gets a link row carrying the current
        ' code_t, code_m, code_k and code_g, so the grid below always lists all types; a failed
        ' insert shows its error and the loop goes on. With no loan name nothing is linked.
        dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam not in (select code_estekhdam from p_vam_estekhdam_hesab where name_vam=N'" & Replace(Trim(TextBoxX5.Text), "'", "''") & "')", ClsFunction.DataType.DataTable)
        ' The insert step below runs every time the grid is refreshed, including on each keystroke
        ' in the filter box.
        If dt.Rows.Count > 0 AndAlso Trim(TextBoxX5.Text) <> "" Then
            For Each m In dt.Rows
                Dim Pcomand As New SqlClient.SqlCommand
                Pcomand.Connection = ClsFunction.setcon()
                Pcomand.CommandText = "insert into p_vam_estekhdam_hesab (name_vam,code_estekhdam,code_t,code_m,code_k,code_g) values(@name_vam,@code_estekhdam,@code_t,@code_m,@code_k,@code_g)"
                Pcomand.Parameters.AddWithValue("@name_vam", Trim(TextBoxX5.Text))
                Pcomand.Parameters.AddWithValue("@code_estekhdam", Val(m(0).ToString))
                Pcomand.Parameters.AddWithValue("@code_t", code_t)
                Pcomand.Parameters.AddWithValue("@code_m", code_m)
                Pcomand.Parameters.AddWithValue("@code_k", code_k)
                Pcomand.Parameters.AddWithValue("@code_g", code_g)
                Try
                    Pcomand.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try

            Next
        End If
        Try
            ' Unbinding first leaves the grid empty when there is no loan name and the method
            ' exits early.
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try


        If Trim(TextBoxX5.Text) = "" Then Exit Sub
        ' Shows link rows for this loan in the current fiscal year (set_data.id_salmali) or with
        ' no year, plus the optional type filter held in s2.
        dt = objDbfunctions.FunQry("SELECT code_estekhdam,noe_estekhdam,code_h,name_h from p_vam_estekhdam_show where (name_vam=N'" & Replace(Trim(TextBoxX5.Text), "'", "''") & "') and (salmali='" & set_data.id_salmali & "' or salmali is null)  " & s2 & "  ", ClsFunction.DataType.DataTable)
        ' With automatic columns off, the designer's columns are bound by position, so their order
        ' must stay code, type, code_h, name_h.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt
        DataGridView3.Columns.Item(0).DataPropertyName = "code_estekhdam" 'ID
        DataGridView3.Columns.Item(1).DataPropertyName = "noe_estekhdam"
        DataGridView3.Columns.Item(2).DataPropertyName = "code_h"
        DataGridView3.Columns.Item(3).DataPropertyName = "name_h"
        Try
            ' The first row is deselected and the type box cleared; with no rows CurrentRow is
            ' Nothing and the exception is ignored.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' Enter in the filter box moves into the grid and selects its first row; an empty grid
        ' just throws and is ignored.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            Me.ActiveControl = DataGridView3


            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells.Item(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub reset_estekhdam()
        TextBoxX4.Clear()
        ' The employment tab always reflects whatever loan name is in TextBox2 at the moment of
        ' reset.
        TextBoxX5.Text = Trim(TextBox2.Text)
        Call dg_show_estekhdam()
        ' On this tab only Edit stays usable; New and Delete are hidden, and when NoeMali is 0
        ' Save and Edit are hidden as well.
        SaveToolStripButton.Enabled = False
        editToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = False
        NewToolStripButton.Visible = False
        deleteToolStripButton.Visible = False
        If set_narmafzar.NoeMali = 0 Then
            SaveToolStripButton.Visible = False
            editToolStripButton.Visible = False
        End If
        Try
            DataGridView3.Rows(0).Selected = True
            Me.ActiveControl = DataGridView3
            ' Preselects the first link row and shows its employment type, as dg_select does on a
            ' click.
            TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells.Item(1).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) <> "" Then
            ' Typing "ab" gives " and  " plus toPersianSQL of " noe_estekhdam like N'%ab%' ", with
            ' any single quote doubled; an empty box clears the filter.
            s2 = " and  " & ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s2 = ""
        End If
        Call dg_show_estekhdam()
    End Sub

    Private Sub Form_Av_Marefi_vam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With no loaded loan the form closes without any checks.
        If Trim(TextBox2.Tag) = "" Then Exit Sub
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                ' Closing is cancelled while unsaved edits are pending: on tabs 1 and 2 when Save
                ' is enabled, on tab 3 when TextboxX_chekadAll1 is disabled.
                If SaveToolStripButton.Enabled = True And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                dt = objDbfunctions.FunQry("select name_vam from p_av_moarefi_vam where name_vam = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                ' If the loan was removed meanwhile, closing goes ahead without further work.
                If dt.Rows.Count < 1 Then Exit Sub
            Case "TabItem2"
                If SaveToolStripButton.Enabled = True Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
            Case "TabItem3"
                If TextboxX_chekadAll1.Enabled = False Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
        End Select
        ' The flag update runs only when leaving from tab 2 or 3, and only affects a row whose
        ' sabt is '1'.
        If TabControl2.SelectedTab.Name <> "TabItem1" Then
            'azad kardane vam
            objDbfunctions.FunQry("update p_av_moarefi_vam set flag='0' where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and sabt = '1'", ClsFunction.DataType.DataTable)
        End If
    End Sub

    Private Sub Form_Av_Marefi_vam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            ' Escape closes through FormClosing, so the unsaved-data checks above still apply.
            e.Handled = True
            Me.Close()
        End If


        ' Delete or Backspace in ComboBox3 clears its selection rather than editing text.
        If ComboBox3.Focused = True And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            ComboBox3.SelectedItem = Nothing
        End If

        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        ' Each shortcut runs only while its toolbar button is visible, mirroring the toolbar. F2
        ' also requires New to be enabled; F4, F8 and F5 leave any enabled check to the routine
        ' they call.
        If e.KeyCode = Keys.F2 And NewToolStripButton.Visible = True Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            Call reset_kol()
        End If

        If e.KeyCode = Keys.F4 And SaveToolStripButton.Visible = True Then
            Call sabt_kol()
        End If

        If e.KeyCode = Keys.F8 And editToolStripButton.Visible = True Then
            Call edit_kol()
        End If

        If e.KeyCode = Keys.F5 And deleteToolStripButton.Visible = True Then
            Call delete_kol()
        End If


    End Sub
    Private Sub delete_kol()
        ' Only tabs 1 and 3 have a delete action; on tab 2 this does nothing.
        If TabControl2.SelectedTab Is TabItem1 Then
            Call delete_vam()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            Call delete_khososiat()
        End If
    End Sub

    Private Sub reset_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            Call reset_vam()
        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            Call reset_estekhdam()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            Call reset_khososiat()
        End If
    End Sub
    Private Sub sabt_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            Call sabt_vam()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            Call sabt_khososiat()

        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            ' Nothing is written to the database on tab 2 here. After a Yes answer, only the
            ' grid's selection mode and the Save/Edit button states change.
            If SaveToolStripButton.Enabled = False Then Exit Sub

            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
            Try
                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Catch ex As Exception

            End Try

            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False

        End If

    End Sub
End Class
