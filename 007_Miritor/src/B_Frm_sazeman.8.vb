' Handles keyboard navigation, toolbar dispatch and edit guards for a two-tab data-entry form. Up
' moves to the previous text box, while Enter or Down moves to the next, ending on the Save
' button. F2, F4, F8 and F5, and the matching toolbar buttons, route to reset, sabt, edit or
' delete. Each of those runs the *_shobe variant when the tab named "TabItem2" is selected and the
' *_sazeman variant otherwise. While TextboxX_chekadAll1 or TextboxX_chekadAll7 is disabled,
' closing and tab switching are refused. Load copies the five code fields from set_data, and a
' permitted close writes them back.
Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

    Private Sub TextboxX_chekadAll11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TCodeSazman.KeyDown


        ' Up goes to TextboxX_chekadAll1, and Enter or Down continues to TextboxX_chekadAll9, so
        ' this box sits between the two in the key chain.
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextboxX_chekadAll9.Focus()
        End If


    End Sub

    Private Sub TextboxX_chekadAll9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll9.KeyDown
        If e.KeyCode = Keys.Up Then
            TCodeSazman.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextboxX_chekadAll2.Focus()
        End If

    End Sub

    Private Sub TextboxX_chekadAll2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll9.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' A blank or whitespace-only value keeps focus here after the error message, so the
            ' chain cannot pass this box while it is empty.
            If Trim(TextboxX_chekadAll2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام شعبه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll2.Focus()


            Else
                ' TextboxX3 is skipped when disabled; TextboxX_chekadAll4 mirrors this on Up. When
                ' the box is enabled but empty, the account picker opens right away. Its default
                ' instance is disposed after the modal call, so the next access to it builds a
                ' fresh form.
                If TextboxX3.Enabled = True Then
                    TextboxX3.Focus()

                    If Trim(TextboxX3.Text) = "" Then
                        Form_entakhab_hasab_asli_vabaste12.active_form = "B_Frm_sazeman"
                        Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                        Form_entakhab_hasab_asli_vabaste12.Dispose()
                    End If
                Else
                    TextboxX_chekadAll4.Focus()

                End If

            End If

        End If
    End Sub

    Private Sub TextboxX_chekadAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX3.KeyDown
        ' Chr of the key code is numeric only for the top-row digit keys: the 5 key has KeyCode 53
        ' and Chr(53) is "5". Numpad digits (codes 96 to 105) map to letters and do not set Tag.
        If IsNumeric(Chr(e.KeyCode)) Then
            TextboxX3.Tag = 1

        End If
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            ' An empty box shows the error and keeps focus. The F1 block below then also opens the
            ' picker, because its second condition holds for the same Enter or Down press, so the
            ' message comes first and the dialog second.
            If Trim(TextboxX3.Text) <> "" Then
                TextboxX_chekadAll4.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX3.Focus()

            End If


        End If
        ' F1 always opens the account picker, whether or not the box has text.
        If e.KeyCode = Keys.F1 Or (Trim(TextboxX3.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter)) Then
            Form_entakhab_hasab_asli_vabaste12.active_form = "B_Frm_sazeman"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()

        End If
    End Sub

    Private Sub TextboxX_chekadAll4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll4.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up skips a disabled TextboxX3 so focus never lands on a box that cannot take it.
            If TextboxX3.Enabled Then
                TextboxX3.Focus()
            Else
                TextboxX_chekadAll2.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            TextboxX_chekadAll5.Focus()


        End If

    End Sub

    Private Sub TextboxX_chekadAll5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll5.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then

            TextboxX_chekadAll6.Focus()

        End If

    End Sub

    Private Sub TextboxX_chekadAll6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll6.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Setting ActiveControl to the navigator first lets Select actually move keyboard
            ' focus to the Save button inside the tool strip.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If
    End Sub


    Private Sub Form_sazeman_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A disabled TextboxX_chekadAll1 or TextboxX_chekadAll7 cancels the close. Only when both
        ' are enabled are the code fields copied back into set_data and setSalmali called with
        ' DateSalentekhabi.
        If TextboxX_chekadAll1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        ElseIf TextboxX_chekadAll7.Enabled = False Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
        End If
    End Sub

    Private Sub Form_sazeman_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F10 Then
            e.Handled = True    'To skip the menu shortcut
        End If

        If e.KeyCode = Keys.F2 Then
            ' Only F2 checks its toolbar button here; F4, F8 and F5 make the same check inside
            ' sabt, edit and delete.
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()


        End If

        If e.KeyCode = Keys.F4 Then
            sabt()

        End If
        If e.KeyCode = Keys.F8 Then
            edit()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()

        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub reset()
        ' Tabs are told apart by name, so renaming "TabItem2" would send every action to the
        ' *_sazeman routines.
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            reset_shobe()
        Else
            reset_sazeman()
        End If
    End Sub
    Private Sub sabt()
        ' The empty Then branch makes F4 a no-op while the Save button is disabled, matching a
        ' click on a disabled button.
        If SaveToolStripButton.Enabled = False Then
        Else
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                sabt_shobe()
            Else
                sabt_sazeman()
            End If
        End If
    End Sub
    Private Sub edit()
        If editToolStripButton.Enabled = False Then
        Else
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                edit_shobe()
            Else
                edit_sazeman()
            End If
        End If
    End Sub
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then
        Else
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                delete_shobe()
            Else
                delete_sazeman()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on Load, before Frm_sazeman_Shown. LDeh and TDeh are shown only when
    ''' set_narmafzar.NoeMali is 3.
    ''' </summary>
    Private Sub Form_sazeman_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If set_narmafzar.NoeMali = 3 Then
            LDeh.Visible = True
            TDeh.Visible = True

        Else
            LDeh.Visible = False
            TDeh.Visible = False

        End If
        TabControl1.SelectedTabIndex = 0
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy
        ' Clearing TDeh and then assigning its text each raise TDeh_TextChanged, which calls
        ' reset. The form can therefore reset more than once during load, besides the explicit
        ' reset below.
        TDeh.Clear()
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        reset()
        ' One style object is assigned to both grids, so changing its properties later affects
        ' both alternating-row colours.
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle


        DataGridView2.AlternatingRowsDefaultCellStyle = altRowStyle

    End Sub

    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter jumps to the first field of whichever tab is open, and F1 opens
            ' Form_Tarif_Deh_a modally.
            If TabControl1.SelectedTabIndex = 0 Then
                TCodeSazman.Focus()
            Else
                ComboBox1.Focus()
            End If

        End If
        If e.KeyCode = Keys.F1 Then
            Form_Tarif_Deh_a.ShowDialog()
        End If

    End Sub


    Private Sub EditToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged

        ' Every completed tab switch clears the newly selected tab via reset.
        reset()

    End Sub

    Private Sub TabControl1_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        ' The check applies to the tab being left: TabItem1 blocks while TextboxX_chekadAll7 is
        ' disabled, and TabItem2 blocks while TextboxX_chekadAll1 is disabled. These are the same
        ' boxes FormClosing checks.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            If TextboxX_chekadAll7.Enabled = False Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If TextboxX_chekadAll1.Enabled = False Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True

            Else

            End If
        Else

        End If
    End Sub


    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' CurrentRow is Nothing on an empty grid; the Try swallows that case.
            ' TextboxX_chekadAll7 is cleared only when enabled.
            DataGridView1.CurrentRow.Selected = False
            If TextboxX_chekadAll7.Enabled = False Then Exit Sub
            TextboxX_chekadAll7.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            ' Same as DataGridView1_Sorted, paired with TextboxX_chekadAll1 for the second grid.
            DataGridView2.CurrentRow.Selected = False
            If TextboxX_chekadAll1.Enabled = False Then Exit Sub
            TextboxX_chekadAll1.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Combobox_chekad1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combobox_chekad1.Enter
        TextBox6.Clear()
    End Sub

    Private Sub Combobox_chekad1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combobox_chekad1.SelectedIndexChanged
        ' The filter is ignored while TextboxX_chekadAll7 is disabled, so the grid is not reloaded
        ' mid-edit.
        If TextboxX_chekadAll7.Enabled = False Then
            Exit Sub

        End If

        ' Index 0 selects geyre_faal=0, index 1 selects geyre_faal=1, and index 2 selects both.
        ' Any other index, such as -1 when nothing is selected, leaves s2 at its previous value
        ' before dg_show_sazeman runs.
        Select Case Combobox_chekad1.SelectedIndex
            Case 0
                s2 = " and geyre_faal=0 "
            Case 1
                s2 = " and  geyre_faal=1 "

            Case 2
                s2 = " and (geyre_faal=1 or geyre_faal=0) "

        End Select

        dg_show_sazeman()
        TextboxX_chekadAll7.Clear()


    End Sub

    Private Sub Combobox_chekad1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combobox_chekad1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The first Enter only closes an open drop-down; a second Enter moves into the grid.
            If Combobox_chekad1.DroppedDown Then
                Combobox_chekad1.DroppedDown = False
                Exit Sub
            Else
                Try
                    DataGridView1.CurrentRow.Selected = False
                Catch ex As Exception

                End Try
                ' Focus moves to the grid with row 0 as current and selected. On an empty grid,
                ' Rows(0) throws and the Try leaves the grid focused with no selection.
                Me.ActiveControl = DataGridView1
                Try
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Rows(0).Selected = True
                Catch ex As Exception

                End Try

            End If
        End If
        ' Handled stops the combo box from also acting on Right, and focus moves to TextBox6.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox6.Focus()
        End If
    End Sub

    Private Sub Frm_sazeman_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Shown fires after Load, so this focus move happens after the load-time resets.
        TextboxX_chekadAll9.Focus()

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub
    Private Sub TextboxX_chekadAll3_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        ' Enter or Down from TextboxX_chekadAll3 goes straight to the Save button, as
        ' TextboxX_chekadAll6 does.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()

        End If

    End Sub


    Private Sub TDeh_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TDeh.TextChanged
        ' Any edit of TDeh, including the assignments during load, resets the currently selected
        ' tab.
        reset()

    End Sub
End Class
