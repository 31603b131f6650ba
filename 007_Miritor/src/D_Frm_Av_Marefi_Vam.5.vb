' Maintains loans on three tabs: TabItem1 picks or edits a loan from DataGridView2, TabItem2 picks
' an employment type from DataGridView3, and TabItem3 holds per-employment properties saved to
' p_av_vam_khososiat. Toolbar buttons forward to routines that act on the current tab.
' SelectedTabChanging vetoes leaving a tab that has unsaved edits or whose row another user
' removed or holds. SelectedTabChanged then writes the loan's flag column ('1' away from TabItem1,
' '0' on return), and the Changing check reads that flag. The filter controls share the where
' clause in s1 with dg_show_vam.
Imports System.Data.SqlClient
Imports ClsFunction
Imports Accounting
Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dispatches on the selected tab; only TabItem2 is handled here, by confirming with the user
    ''' and then putting DataGridView3 into edit mode.
    ''' </summary>
    Private Sub edit_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            edit_vam()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            edit_khososiat()
        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            ' A disabled edit button means editing is already under way, so a second request is
            ' ignored.
            If Not editToolStripButton.Enabled Then Exit Sub
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, _
            System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0) = System.Windows.Forms.DialogResult.No Then Exit Sub
            Try
                Me.ActiveControl = DataGridView3
                DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect
                ' Rows(0) throws on an empty grid; the empty Catch lets the button toggling below
                ' still run.
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(2)
            Catch ex As Exception
            End Try
            ' Save enabled is the state SelectedTabChanging treats as unsaved work, so from here
            ' on leaving TabItem2 is refused until the save routine runs.
            editToolStripButton.Enabled = False
            SaveToolStripButton.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each toolbar button only forwards to a single routine, so every action has one entry point
    ''' regardless of which tab is active.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_kol()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_kol()
    End Sub

    Private Sub TabControl2_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        ' Tab changes made before the form is visible, such as the one in Load, do nothing here.
        If Not Me.Visible Then
        ElseIf Not allow_tabChenge And TabControl2.SelectedTab.Name <> "TabItem1" And TabControl2.SelectedTab.Name <> Nothing And Trim(TextBox2.Tag) = "" Then
            ' With no loan chosen (blank TextBox2.Tag), any tab other than TabItem1 is refused
            ' unless allow_tabChenge is set.
            TabControl2.SelectedTab = TabItem1
            Pmsgbox.ShowMessage(1, "لطفا وام را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
            System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
        ElseIf Not allow_tabChenge And TabControl2.SelectedTab.Name = "TabItem3" And (DataGridView3.SelectedRows.Count = 0 Or Trim(TextboxX_chekadAll2.Text) = "") Then
            ' TabItem3 needs a selected DataGridView3 row whose text was copied into
            ' TextboxX_chekadAll2 while leaving TabItem2; otherwise the user is sent back there.
            TabControl2.SelectedTab = TabItem2
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
            System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
        Else
            ' The flag works as a shared open marker for the loan: '1' while its later tabs are in
            ' use, '0' once back on TabItem1. SelectedTabChanging refuses to leave TabItem1 when
            ' it reads True.
            If TabControl2.SelectedTab Is TabItem1 Then
                objDbfunctions.FunQry("update p_av_moarefi_vam set flag='0' where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", DataType.DataTable)
            Else
                objDbfunctions.FunQry("update p_av_moarefi_vam set flag='1' where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", DataType.DataTable)
            End If
            Try

                ' Every accepted tab change resets the form; failures are swallowed so the button
                ' state below is still applied.
                reset_kol()

            Catch ex As Exception

            End Try
            If TabControl2.SelectedTab.Name = "TabItem2" Then _
            editToolStripButton.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Runs before the switch, keyed on the tab being left; setting e.Cancel keeps the user on it.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                ' The checks only apply while TextBox2 is disabled. No row means the loan was
                ' deleted elsewhere and the form is reset; a True flag means another user has it
                ' open.
                dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", DataType.DataTable)
                If dt.Rows.Count < 1 And TextBox2.Enabled = False Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                   System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    reset_vam()
                    e.Cancel = True
                    Exit Sub
                ElseIf dt.Rows.Count > 0 And TextBox2.Enabled = False Then
                    If dt.Rows(0)(0) = True Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
              System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                        e.Cancel = True
                        Exit Sub
                    End If

                End If
                ' Save enabled with a loan chosen counts as unsaved edits, so the switch is
                ' cancelled.
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
              System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    e.Cancel = True
                Else
                End If
            Case "TabItem2"
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
             System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    e.Cancel = True
                    Exit Sub
                End If
                Try
                    ' When DataGridView3 has no current row, the exception is swallowed and the
                    ' existence check is skipped.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
                       System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                        reset_estekhdam()
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try
                Try
                    ' The text is copied only when the current row is really selected, because
                    ' sorting deselects it. An OverflowException leaves the fields as they are.
                    ' Any other error clears TextboxX_chekadAll2, and SelectedTabChanged then
                    ' refuses TabItem3.
                    If DataGridView3.CurrentRow.Selected Then TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    TextboxX_chekadAll3.Text = Trim(TextBoxX5.Text)
                Catch exn As System.OverflowException
                Catch ex As Exception
                    TextboxX_chekadAll2.Clear()
                End Try

            Case "TabItem3"
                ' A disabled TextboxX_chekadAll1 is the state ButtonX1 leaves after inserting a
                ' property row, so leaving TabItem3 is refused.
                If Not TextboxX_chekadAll1.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, _
              System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    e.Cancel = True
                Else
                End If

        End Select
    End Sub

    ''' <summary>
    ''' One style object is shared by the three grids, giving each of them WhiteSmoke alternating
    ''' rows.
    ''' </summary>
    Private Sub Form_Av_Marefi_vam_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabControl2.SelectedTab = TabItem1
        reset_vam()

        Dim newStyle As New DataGridViewCellStyle

        newStyle.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = newStyle
        DataGridView3.AlternatingRowsDefaultCellStyle = newStyle
        DataGridView4.AlternatingRowsDefaultCellStyle = newStyle
    End Sub
    Private Sub Form_Av_Marefi_vam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try

            ' CurrentRow is Nothing on an empty grid, which is why this is wrapped; clearing the
            ' selection means no loan appears chosen at start.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBox2.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabt_jozi_2()
    End Sub

    ''' <summary>
    ''' Sorting loses the selected loan. Unless an edit is pending (save enabled), the loan fields
    ''' are reset so they don't show a row that is no longer selected.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try

            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If SaveToolStripButton.Enabled Then Exit Sub
            reset_vam()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Escape does nothing. F1 opens the picker only while saving is possible, and dg_select then
    ''' re-reads the row. Any other key also calls dg_select, so arrow navigation keeps the fields
    ''' in step.
    ''' </summary>
    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        If e.KeyCode = Keys.Escape Then
        ElseIf e.KeyCode = Keys.F1 And SaveToolStripButton.Enabled And SaveToolStripButton.Visible Then
            Form_entakhab_hasab_asli.active_form = "vam_Estekhdam"
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
            dg_select()
        Else
            dg_select()
        End If
        If e.KeyCode = Keys.Right Then TextBoxX4.Focus()
    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try

            ' Clearing TextboxX_chekadAll2 after a sort stops TabItem3 from opening with a stale
            ' employment row.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        ' Clearing TextBox3 raises its TextChanged, which empties s1 and reloads. The name filter
        ' and the type filter are never combined, and TextBox3_Enter clears the combo the same
        ' way.
        TextBox3.Clear()
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter first closes an open list; a second Enter moves focus to the first row of
            ' DataGridView2 and selects it.
            If ComboBox3.DroppedDown Then
                ComboBox3.DroppedDown = False
            Else
                Try

                    DataGridView2.CurrentRow.Selected = False
                Catch ex As Exception

                End Try
                Me.ActiveControl = DataGridView2
                Try
                    DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                    DataGridView2.Rows(0).Selected = True
                Catch ex As Exception
                End Try
            End If
        End If
        ' Right arrow jumps to TextBox3, pairing with the Left-arrow jump back in
        ' TextBox3_KeyDown.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        ' Replacing every typed character with ChrW(0) means the text can only change by choosing
        ' from the list.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' While TextBox2 is enabled and has a Tag, filtering is skipped so the loan being entered
        ' is not cleared.
        If TextBox2.Tag <> "" And TextBox2.Enabled Then Exit Sub
        ' Builds the shared clause used by dg_show_vam; for a type "X" s1 becomes " where noe_vam
        ' like N'%X%' ", with any single quote doubled.
        If Trim(ComboBox3.Text) <> "" Then s1 = " where noe_vam like N'%" & Replace(Trim(ComboBox3.Text), "'", "''") & "%' " _
        Else s1 = ""
        dg_show_vam()
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedIndex = 1
        TextBoxX3.Clear()
        TextBoxX9.Clear()
        ' The four codes are cleared along with the loan fields so nothing from the previous loan
        ' remains.
        code_t = 0 : code_m = 0 : code_k = 0 : code_g = 0
        set_sabt_vam()
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""
    End Sub

    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox2.Tag <> "" And TextBox2.Enabled Then Exit Sub
        ' Same reset as the combo handler, but s1 filters on name_vam, passed through
        ' toPersianSQL.
        If Trim(TextBox3.Text) <> "" Then s1 = " where  " & toPersianSQL(" name_vam like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ") _
        Else s1 = ""
        dg_show_vam()
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedIndex = 1
        TextBoxX3.Clear()
        TextBoxX9.Clear()
        code_t = 0 : code_m = 0 : code_k = 0 : code_g = 0
        set_sabt_vam()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView2.CurrentRow.Selected = False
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
        sabt_jozi_1()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Disposing after the modal call means the next access to the default instance creates a
        ' fresh form.
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    ''' <summary>
    ''' Inserts a property row only when TextboxX_chekadAll1 is enabled and holds zero or blank;
    ''' otherwise it returns True without touching the database. Returns False only after a failed
    ''' insert.
    ''' </summary>
    Private Function sabte_farii() As Boolean
        If Val(TextboxX_chekadAll1.Text) = 0 And TextboxX_chekadAll1.Enabled Then
            Dim sqlcom As New SqlCommand
            Dim code As Integer
            sqlcom.Connection = setcon()
            sqlcom.CommandText = "insert into p_av_vam_khososiat(name_vam, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, sagfe_vam, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal)values(@name_vam, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @sagfe_vam, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal)"
            ' The key is taken from max_code_makhfi_khososiat before the insert and sent
            ' explicitly as @code_makhfi.
            code = max_code_makhfi_khososiat()
            sqlcom.Parameters.AddWithValue("@code_makhfi", code)
            sqlcom.Parameters.AddWithValue("@name_vam", Trim(TextboxX_chekadAll3.Text))
            sqlcom.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
            sqlcom.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX1.Text))
            ' Months are stored 1-based: SelectedIndex 0 becomes 1, and no selection (-1) becomes
            ' 0.
            sqlcom.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox1.SelectedIndex + 1))
            sqlcom.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))

            sqlcom.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
            ' A blank ceiling is stored as NULL; otherwise commas are stripped, so "1,500,000"
            ' becomes 1500000.
            If Trim(TextBoxX7.Text) = "" Then
                sqlcom.Parameters.AddWithValue("@sagfe_vam", DBNull.Value)
            Else
                sqlcom.Parameters.AddWithValue("@sagfe_vam", Val(Replace(TextBoxX7.Text, ",", "")))
            End If
            sqlcom.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
            sqlcom.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
            sqlcom.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
            sqlcom.Parameters.AddWithValue("@anbashtgar", CheckBoxX2.Checked)
            sqlcom.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
            ' New rows always start with sabt = 0.
            sqlcom.Parameters.AddWithValue("@sabt", 0)
            Try
                sqlcom.ExecuteNonQuery()
                ' The new code makes Val nonzero, so a later call skips the insert and the dialog
                ' reuses this row.
                TextboxX_chekadAll1.Text = code
            Catch exsql As Data.SqlClient.SqlException
                ' The foreign-key failures are recognised by matching the server's message text.
                ' Any other SqlException shows its own message and returns False.
                If InStr(exsql.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_vam_khososiat_p_av_moarefi_vam'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_vam', column 'name_vam'.") Then
                    Pmsgbox.ShowMessage(1, "وام فوق توسط کاربر دیگری حذف شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    Return False
                End If

                If InStr(exsql.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_vam_khososiat_p_estekhdam'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") Then
                    Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, 0)
                    Return False
                End If
                Pmsgbox.ShowMessage(1, exsql.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End Try

        End If
        Return True
    End Function


    ''' <summary>
    ''' Runs only if sabte_farii succeeded. It fills the calculation dialog's fields, shows it
    ''' modally and then reacts to its result.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If sabte_farii() Then
            D_Frm_Av_mazaya_Mohasebat.frm_name = "vam"
            ' The dialog receives the employment code and the row code from TextboxX_chekadAll1,
            ' so the insert must come first.
            D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            D_Frm_Av_mazaya_Mohasebat.code_khososiat = Val(TextboxX_chekadAll1.Text)
            D_Frm_Av_mazaya_Mohasebat.TextboxX_chekadAll2.Text = Trim(TextboxX_chekadAll2.Text)
            D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "وام"
            D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                 روش محاسبه وام کارفرما"
            D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Trim(TextboxX_chekadAll3.Text)
            D_Frm_Av_mazaya_Mohasebat.ShowDialog()

            ' result is read before Dispose. "reset_shavad" resets the property tab and skips the
            ' focus and lock steps below.
            If D_Frm_Av_mazaya_Mohasebat.result = "reset_shavad" Then
                D_Frm_Av_mazaya_Mohasebat.Dispose()
                reset_khososiat()
                Exit Sub
            Else
                D_Frm_Av_mazaya_Mohasebat.Dispose()
            End If

            If SaveToolStripButton.Enabled Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            ' Disabling TextboxX_chekadAll1 is what SelectedTabChanging later reads as unsaved on
            ' TabItem3.
            If TextBoxX1.Enabled Then _
            TextboxX_chekadAll1.Enabled = False
        End If
    End Sub


End Class
