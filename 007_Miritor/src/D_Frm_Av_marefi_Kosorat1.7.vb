' Runs a three-tab form for the records in p_av_moarefi_kosorat, where the toolbar buttons and the
' F2, F4, F5 and F8 keys go through reset_kol, sabt_kol, delete_kol and edit_kol to the routine
' for whichever tab is selected. Save and edit first query shercat and refuse to go on if any row
' there has SabtAvamaeHogog = '0'. Tab moves pass two handlers: SelectedTabChanging checks the tab
' being left for unsaved or deleted data and can cancel, and SelectedTabChanged enforces the tab
' order, then writes flag '0' or '1' on the picked row and resets the new tab. Shared state is
' TextBox2.Tag as the picked name, code_a, code_sh, code_b, code_da and code_dy as the scope of
' every query, and SaveToolStripButton.Enabled as the sign of edit mode.
Imports Miritor.modPublic
Imports System.Drawing.Drawing2D
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Escape closes the form at once. Each function key acts only while its toolbar button is in
    ''' the matching state, so the shortcuts follow the same rules as the buttons. F10 is only
    ''' marked handled.
    ''' </summary>
    Private Sub Form_Av_Marefi_kosorat_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
            Exit Sub
        End If
        ' Delete or Backspace inside ComboBox3 clears its selection.
        If ComboBox3.Focused And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            ComboBox3.SelectedItem = Nothing
        End If
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        ElseIf e.KeyCode = Keys.F2 And NewToolStripButton.Visible Then
            ' F2 needs the New button to be both visible and enabled.
            If Not NewToolStripButton.Enabled Then Exit Sub
            reset_kol()
        ElseIf e.KeyCode = Keys.F4 And SaveToolStripButton.Enabled Then
            sabt_kol()
        ElseIf e.KeyCode = Keys.F8 And editToolStripButton.Enabled Then
            Me.edit_kol()
        ElseIf e.KeyCode = Keys.F5 And deleteToolStripButton.Enabled Then
            delete_kol()
        End If
    End Sub
    ''' <summary>
    ''' Only the first and third tabs have a delete routine; on the second tab nothing happens.
    ''' </summary>
    Private Sub delete_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            delete_kosorat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            delete_khososiat()
        End If
    End Sub
    Private Sub reset_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            reset_kosorat()
        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            reset_estekhdam()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            reset_khososiat()
        End If
    End Sub
    Private Sub sabt_kol()
        Dim Dt1 As New DataTable
        ' A single row in shercat with SabtAvamaeHogog = '0' blocks saving on every tab. An empty
        ' result lets the save go ahead.
        Dt1 = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", ClsFunction.DataType.DataTable)
        If Dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "ثبت امکان پذیر نمی باشد لطفا با شرکت آلفا سیستم تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If TabControl2.SelectedTab Is TabItem1 Then
                sabt_kosorat()
            ElseIf TabControl2.SelectedTab Is TabItem3 Then
                sabt_khososiat()
            ElseIf TabControl2.SelectedTab Is TabItem2 Then
                ' The second tab has no save routine of its own here: after the confirmation
                ' prompt it only returns the grid to full-row selection and swaps the buttons to
                ' leave edit mode. Nothing is written to the database in this branch.
                If Not SaveToolStripButton.Enabled Then Exit Sub
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                Try
                    DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Catch ex As Exception
                End Try
                editToolStripButton.Enabled = True
                SaveToolStripButton.Enabled = False
            End If
        End If
    End Sub
    Private Sub edit_kol()
        ' Uses the same shercat check as sabt_kol, with the result kept in dt.
        dt = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اصلاح امکان پذیر نمی باشد لطفا با شرکت آلفا سیستم تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If TabControl2.SelectedTab Is TabItem1 Then
                edit_kosorat()
            ElseIf TabControl2.SelectedTab Is TabItem3 Then
                edit_khososiat()
            ElseIf TabControl2.SelectedTab Is TabItem2 Then
                ' On the second tab, code_kosorat of 1, 2, 6 or 9, or a checked Ch1, refuses the
                ' edit. For example, code_kosorat = 6 shows the error and exits before either
                ' button changes.
                If code_kosorat = 1 Or code_kosorat = 2 Or code_kosorat = 6 Or code_kosorat = 9 Or Ch1.Checked Then
                    Pmsgbox.ShowMessage(1, " کسور فوق قابل اصلاح نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Not editToolStripButton.Enabled Then Exit Sub
                ' Val gives 0 for blank or non-numeric text, so only a positive number in
                ' TextBoxX9 blocks the edit.
                If Val(TextBoxX9.Text) > 0 Then
                    Pmsgbox.ShowMessage(1, "برای کسور فوق سازمان انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                ' Enters cell editing at row 0, column 2. On an empty grid Rows(0) throws and the
                ' Try swallows the error, but the buttons still switch to edit mode.
                Try
                    Me.ActiveControl = DataGridView3
                    DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect
                    DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(2)
                Catch ex As Exception
                End Try
                editToolStripButton.Enabled = False
                SaveToolStripButton.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each toolbar button calls the same dispatcher as its function key, so button and key behave
    ''' alike.
    ''' </summary>
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        Me.edit_kol()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_kol()
    End Sub


    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        ' Tab changes made before the form is visible, such as the one in Load, skip every check
        ' and every database update.
        If Not Me.Visible Then Exit Sub
        ' With nothing picked (blank TextBox2.Tag), only the first tab can be opened. The third
        ' tab also needs a selected employment row with a name in TextboxX_chekadAll2. Setting
        ' allow_tabChenge skips both checks.
        If allow_tabChenge = False And TabControl2.SelectedTab.Name <> "TabItem1" And TabControl2.SelectedTab.Name <> Nothing And Trim(TextBox2.Tag) = "" Then
            TabControl2.SelectedTab = TabItem1
            Pmsgbox.ShowMessage(1, "لطفا کسورات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf allow_tabChenge = False And TabControl2.SelectedTab.Name = "TabItem3" And (DataGridView3.SelectedRows.Count = 0 Or Trim(TextboxX_chekadAll2.Text) = "") Then
            TabControl2.SelectedTab = TabItem2
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Showing the first tab writes flag '0' and any other tab writes '1' on the row matched by
        ' name (TextBox2.Tag) and the five scope codes. SelectedTabChanging reads this flag back
        ' to warn that another user has the row open. Single quotes in the name are doubled so the
        ' N'...' literal stays intact.
        If TabControl2.SelectedTab Is TabItem1 Then
            objDbfunctions.FunQry("update p_av_moarefi_kosorat set flag='0' where name_kosorat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' " & _
                    "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry("update p_av_moarefi_kosorat set flag='1' where name_kosorat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' " & _
                        "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        ' Every accepted tab change resets the new tab, and any error from the reset is ignored.
        Try
            reset_kol()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' SelectedTab still holds the tab being left while this runs, so each case checks the tab the
    ''' user is leaving.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                ' If TextBox2 holds one of these six fixed names, leaving the first tab is
                ' cancelled and the tab is reset.
                If TextBox2.Text.Trim = "مقرری ماه اول" Or TextBox2.Text.Trim = "معوقه مالیات" Or TextBox2.Text.Trim = "مالیات" Or TextBox2.Text.Trim = "مشمول بازنشستگی" Or TextBox2.Text.Trim = "مشمول مالیات" Or TextBox2.Text.Trim = "مشمول بیمه" Then
                    e.Cancel = True
                    reset_kosorat()
                    Exit Sub
                End If
                dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_kosorat where name_kosorat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' " & _
                    "    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                ' With TextBox2 disabled, a missing row means the record was deleted elsewhere, so
                ' the tab is reset and the move is cancelled.
                If dt.Rows.Count < 1 And Not TextBox2.Enabled Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_kosorat()
                    e.Cancel = True
                    Exit Sub
                End If
                If dt.Rows.Count > 0 And Not TextBox2.Enabled Then
                    ' A set flag only shows a warning; the tab change is not cancelled.
                    If dt.Rows(0).Item(0) = True Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End If
                ' An enabled Save button together with a non-blank Tag counts as unsaved work, and
                ' the move is cancelled.
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                Else
                End If
            Case "TabItem2"
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                Try
                    ' Checks that the code_estekhdam in cell 0 of the current row still exists. If
                    ' the row or cell is missing, the error is swallowed and the change goes
                    ' ahead.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_estekhdam()
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                Try
                    ' Copies the name from cell 1, which SelectedTabChanged needs before it allows
                    ' the third tab. An OverflowException leaves the text as it is. Any other
                    ' error clears it, and that keeps the third tab blocked.
                    If DataGridView3.CurrentRow.Selected Then
                        TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    End If
                    TextBoxX7.Text = Trim(TextBoxX5.Text)
                Catch ex As OverflowException
                Catch ex As Exception
                    TextboxX_chekadAll2.Clear()
                End Try
            Case "TabItem3"
                ' A disabled TextboxX_chekadAll1 counts as unsaved work on the third tab.
                If Not TextboxX_chekadAll1.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                Else
                End If
            ' Leaving any other tab needs no checks.
            Case Else
        End Select
    End Sub

    Private Sub Form_Av_Marefi_kosorat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CheckBx3 stays visible only when code_karbar is 110.
        If code_karbar <> 110 Then
            CheckBx3.Visible = False
        End If
        ' The form is not visible yet, so this selection skips the checks in SelectedTabChanged.
        TabControl2.SelectedTab = TabItem1
        reset_kosorat()
        ' The three grids share one alternating-row style object.
        Dim DG_sc As DataGridViewCellStyle = New DataGridViewCellStyle()
        DG_sc.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = DG_sc
        DataGridView3.AlternatingRowsDefaultCellStyle = DG_sc
        DataGridView4.AlternatingRowsDefaultCellStyle = DG_sc
    End Sub

    Private Sub Form_Av_Marefi_kosorat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set in Shown because a control can take focus only once the form is visible.
        TextBox2.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' Calls sabt_jozi_2 directly, without the shercat check that sabt_kol performs.
        sabt_jozi_2()
    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            ' Sorting leaves the current row selected, so it is deselected here. Outside edit mode
            ' the first tab is then reset as well. Errors from either step are ignored.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Try
            If SaveToolStripButton.Enabled Then Exit Sub
            Me.reset_kosorat()
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub


    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        ' Escape is left to the form's KeyDown handler, which closes the form.
        If e.KeyCode = Keys.Escape Then
            Exit Sub
        End If
        ' F1 works only in edit mode with a current row. It rechecks that the code still exists
        ' and, if so, opens Form_entakhab_hasab_asli_vabaste12 modally with active_form set to
        ' "kosorat_Estekhdam", then disposes it. If the code is gone, the handler exits before
        ' dg_select.
        If e.KeyCode = Keys.F1 And SaveToolStripButton.Enabled And SaveToolStripButton.Visible And DataGridView3.CurrentRow IsNot Nothing Then
            dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                Form_entakhab_hasab_asli_vabaste12.active_form = "kosorat_Estekhdam"
                Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                Form_entakhab_hasab_asli_vabaste12.Dispose()
            End If
        End If
        ' Any other released key refreshes the selection, so arrow moves update the fields just as
        ' clicks do.
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBoxX4.Focus()
        End If
    End Sub
    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            ' After a sort no row is selected and the name is cleared, so the third tab stays
            ' blocked until a row is picked again.
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        ' Opening the list clears TextBox3, and entering TextBox3 clears this combo, so only one
        ' of the two holds a value at a time.
        TextBox3.Clear()
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter on an open list only closes it. Otherwise focus moves to row 0 of
            ' DataGridView2, and an empty grid's error is swallowed.
            If ComboBox3.DroppedDown Then ComboBox3.DroppedDown = False : Exit Sub
            Try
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
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Ignored when TextBox2 is enabled and a name is already picked in its Tag.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub
        ' For a combo text of X, s1 becomes " and noe_kosorat like N'%X%' ", which matches X
        ' anywhere. A blank text gives an empty s1.
        If Trim(ComboBox3.Text) <> "" Then
            s1 = " and noe_kosorat like N'%" & Trim(ComboBox3.Text).Replace("'", "''") & "%' "
        Else
            s1 = ""
        End If
        Me.dg_show_kosorat()
        ' After the list refreshes, the picked name, the linked fields and the five code_ counters
        ' are cleared. set_sabt_kosorat then runs on this empty selection.
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX9.Clear()
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        code_t2 = 0
        set_sabt_kosorat()
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ComboBox3.SelectedItem = Nothing
    End Sub

End Class
