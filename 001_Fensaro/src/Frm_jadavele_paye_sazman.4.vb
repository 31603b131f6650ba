' Keyboard navigation, grid filtering and record editing for this form all run through event
' handlers that share a few fields. Up, Down, Enter and arrow keys move focus along a fixed chain
' of fields and skip te2 or te5 when they are disabled. The filter handlers build SQL fragments in
' s_fd, s_fb, s3 and s_onvan_d, then call dg_show1 or dg_show2 to refresh a grid. The d_chart tree
' loads the selected record read-only; edit() sets flag='1' on that row and turns on edit_mode,
' and edit_mode then blocks both tree reloads and leaving TabItem7. Option Compare Text makes
' every string equality test below case-insensitive.
Option Compare Text


Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class Frm_jadavele_paye_sazman
    Inherits System.Windows.Forms.Form

#Region "kharej"
    ''' <summary>
    ''' Down or Enter in te1 skips te2 and goes to te3 with its text selected. Setting Handled stops
    ''' the key from reaching the textbox, and any other key gets default processing.
    ''' </summary>
    Private Sub TextBox40_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te1.KeyDown
        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te3.Focus()
            te3.SelectAll()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Right goes back to te1. Left or Enter goes forward to te2, or to te3 when te2 is disabled,
    ''' which happens when ce1's first item is selected.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ce1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            te1.Focus()
            te1.SelectAll()
        End If
        If (e.KeyCode = Keys.Left) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            If te2.Enabled Then
                te2.Focus()
            Else
                te3.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Up returns to ce1, and Down or Enter continues to te3.
    ''' </summary>
    Private Sub TextBoxte2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te2.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ce1.Focus()
            te1.SelectAll()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te3.Focus()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Up mirrors ce1's forward step: it goes to te2 if that is enabled, otherwise to te1.
    ''' </summary>
    Private Sub TextBox41_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            If te2.Enabled Then
                te2.Focus()
            Else
                te1.Focus()
            End If

        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te4.Focus()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Moving forward from te4 goes to te5, or straight to te17 when te5 is disabled.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te4.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te3.Focus()
            te3.SelectAll()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            If te5.Enabled Then
                te5.Focus()
            Else
                te17.Focus()
            End If

        Else
            Exit Sub
        End If


    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te5.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te4.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te17.Focus()
            te17.SelectAll()
        ElseIf (e.KeyCode = Keys.F1) Then

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Up goes back to te5, or to te4 when te5 is disabled, so the skip also works in reverse.
    ''' </summary>
    Private Sub Te17_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te17.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            If te5.Enabled Then
                te5.Focus()
            Else
                te4.Focus()
            End If

        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te6.Focus()
            te6.SelectAll()

        ElseIf (e.KeyCode = Keys.F1) Then

        Else
            Exit Sub

        End If
    End Sub

    Private Sub TextBox42_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te6.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te17.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te7.Focus()
            te7.SelectAll()
        Else
            Exit Sub
        End If

    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te7.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te6.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te8.Focus()
            te8.SelectAll()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te8.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te7.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te9.Focus()
            te9.SelectAll()
        Else
            Exit Sub
        End If
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te9.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te8.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te10.Focus()

            te10.SelectAll()
        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' te10 is the last textbox before CheckBox3, so forward movement leaves the textboxes here.
    ''' </summary>
    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te10.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te9.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            Me.CheckBox3.Focus()

        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Two separate If blocks are used, but a key code cannot be both Up and Down/Enter, so at most
    ''' one branch runs.
    ''' </summary>
    Private Sub ch3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te10.Focus()
        End If
        If (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te11.Focus()
        Else
        End If
    End Sub

    ''' <summary>
    ''' te11 ends the chain. Down or Enter makes the BindingNavigator the active control and selects
    ''' its save button, so focus lands on saving.
    ''' </summary>
    Private Sub TextBox43KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te11.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            Me.CheckBox3.Focus()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True

            Me.ActiveControl = BindingNavigator1
            Me.SaveToolStripButton.Select()
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Replacing every typed character with ChrW(0) swallows it, so ce1, ce2 and ComboBox3 only
    ''' change through list selection, never through typed text.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ce1.KeyPress, ce2.KeyPress, ComboBox3.KeyPress
        e.KeyChar = ChrW(0)
    End Sub

    ''' <summary>
    ''' When the Up key is released in ce1, its text is forced back to the first item, trimmed.
    ''' </summary>
    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ce1.KeyUp
        If e.KeyCode = Keys.Up Then
            ce1.Text = Trim(ce1.Items(0))
        End If

    End Sub

#End Region
#Region " sanad_ha"

#End Region
#Region "new chart "
    ''' <summary>
    ''' Skipped while edit_mode is on, so a record being edited is not overwritten by a new
    ''' selection. The node's Name is read through Val, so a non-numeric name becomes id 0. Any
    ''' exception is swallowed and the fields keep their previous values.
    ''' </summary>
    Private Sub TreeView2_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView2.AfterSelect
        If edit_mode Then Exit Sub

        Try

            ' dt is a form-level field and is replaced on every selection.
            dt = objDbfunctions.FunQry("SELECT * fROM d_chart where  id = '" & Val(TreeView2.SelectedNode.Name) & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                ' shomare is read by name, but t2 and t3 come from columns 1 and 2 by position, so
                ' they depend on d_chart's column order.
                t1.Text = Trim(dt.Rows(0)("shomare").ToString)
                t2.Text = Trim(dt.Rows(0)(1).ToString)
                t3.Text = Trim(dt.Rows(0)(2).ToString)

                ' Browse state: fields and Save are off, while Edit, new child and New are on.
                t2.Enabled = False
                t3.Enabled = False
                t1.Enabled = False
                Me.SaveToolStripButton.Enabled = False
                Me.new_childToolStripButton.Enabled = True
                Me.EditToolStripButton.Enabled = True

                Me.ToolStripButton2.Enabled = False
                Me.NewToolStripButton.Enabled = True
            End If

        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "just sh. m"

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            TextBoxX13.Focus()
            TextBoxX13.SelectAll()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            TextBoxX2.Focus()
            TextBoxX2.SelectAll()
        Else
            Exit Sub
        End If

    End Sub
    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            TextBoxX1.Focus()
            TextBoxX1.SelectAll()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            TextBoxX11.Focus()
            TextBoxX11.SelectAll()
        Else
            Exit Sub
        End If

    End Sub

#End Region
#Region "Joz_button"
    ''' <summary>
    ''' The text is compared with items 0, 1 and 2, and case is ignored. Item 0 gives g_fal=0, item
    ''' 1 gives g_fal=1, and item 2 or any other text gives either value. dg_show1 is then called to
    ''' apply s_fd.
    ''' </summary>
    Private Sub ComboBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Dim vaziat As String
        vaziat = Trim(ComboBox3.Text)
        If vaziat = Trim(ComboBox3.Items(0)) Then
            s_fd = " g_fal=0 "


        ElseIf vaziat = Trim(ComboBox3.Items(1)) Then
            s_fd = " g_fal=1 "


        ElseIf vaziat = Trim(ComboBox3.Items(2)) Then
            s_fd = " (g_fal=0 or  g_fal=1) "
        Else
            s_fd = " (g_fal=0 or  g_fal=1) "

        End If
        dg_show1()


    End Sub

    ''' <summary>
    ''' Same mapping as ComboBox3, but it writes s_fb and refreshes through dg_show2.
    ''' </summary>
    Private Sub ComboBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ce2.SelectedIndexChanged
        Dim vaziat As String
        vaziat = Trim(ce2.Text)


        If vaziat = Trim(ce2.Items(0)) Then
            s_fb = " g_fal=0 "
        ElseIf vaziat = Trim(ce2.Items(1)) Then
            s_fb = " g_fal=1 "


        ElseIf vaziat = Trim(ce2.Items(2)) Then

            s_fb = " (g_fal=0 or  g_fal=1) "

        Else

            s_fb = " (g_fal=0 or  g_fal=1) "
        End If
        dg_show2()

    End Sub

#End Region

#Region "joz_search_text"

    ''' <summary>
    ''' Single quotes are doubled so the text stays inside the SQL literal; for example, O'B becomes
    ''' N'%O''B%'. Blank or whitespace-only text removes the filter. te16's handler also writes s3,
    ''' so whichever box changed last decides its value.
    ''' </summary>
    Private Sub TextBoxX12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX12.TextChanged
        If Trim(TextBoxX12.Text) <> "" Then
            s3 = " and ( famili like N'%" & Replace(Trim(TextBoxX12.Text), "'", "''") & "%' )"



        Else
            s3 = ""

        End If
        dg_show1()

    End Sub
    ''' <summary>
    ''' onvan is matched against both an N-prefixed Unicode literal and a plain literal of the same
    ''' text.
    ''' </summary>
    Private Sub TextBoxX18_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX18.TextChanged
        If Trim(TextBoxX18.Text) <> "" Then
            s_onvan_d = " and (onvan like N'%" & Replace(Trim(TextBoxX18.Text), "'", "''") & "%' or onvan like '%" & Replace(Trim(TextBoxX18.Text), "'", "''") & "%' )"
        Else
            s_onvan_d = ""
        End If
        dg_show1()
    End Sub

    ''' <summary>
    ''' Entering one search box empties the others, so only one text filter is active at a time.
    ''' Clearing TextBoxX18 also fires its TextChanged, which resets s_onvan_d.
    ''' </summary>
    Private Sub TextBoxX12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX12.Enter
        TextBoxX4.Clear()
        TextBoxX7.Clear()


        TextBoxX18.Clear()

    End Sub
    ''' <summary>
    ''' Mirror of TextBoxX12_Enter. Clearing TextBoxX12 fires its TextChanged, which resets s3 and
    ''' refreshes dg_show1.
    ''' </summary>
    Private Sub TextBoxX18_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX18.Enter
        TextBoxX4.Clear()
        TextBoxX7.Clear()

        TextBoxX12.Clear()


    End Sub
    ''' <summary>
    ''' Right and Left only move focus between the search boxes; Handled is not set, so the key is
    ''' still processed.
    ''' </summary>
    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Right Then


            TextBoxX7.Focus()

        End If
        If e.KeyCode = Keys.Left Then


            TextBoxX18.Focus()

        End If
    End Sub
    Private Sub TextBoxX18_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX18.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX12.Focus()
        End If
    End Sub
#End Region

#Region "sanadha_mafasil"
    ''' <summary>
    ''' This is a second handler on te8.KeyDown alongside TextBox8_KeyDown, so both run for each
    ''' key. They send focus to the same target, and this one also selects the text.
    ''' </summary>
    Private Sub TextBoxX21_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te8.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te7.Focus()
            te7.SelectAll()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te9.Focus()
            te9.SelectAll()

        Else
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Likewise a second handler on te9.KeyDown, with the same targets as TextBox9_KeyDown.
    ''' </summary>
    Private Sub TextBoxX22_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles te9.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            te8.Focus()
            te8.SelectAll()
        ElseIf (e.KeyCode = Keys.Down) Or (e.KeyCode = Keys.Enter) Then
            e.Handled = True
            te10.Focus()
            te10.SelectAll()

        Else
            Exit Sub
        End If

    End Sub
#End Region

    ''' <summary>
    ''' Filters shakhs into the same s3 that TextBoxX12 uses, then refreshes dg_show2 instead of
    ''' dg_show1.
    ''' </summary>
    Private Sub TextBoxX19_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles te16.TextChanged
        If Trim(te16.Text) <> "" Then


            s3 = " and (shakhs like N'%" & Replace(Trim(te16.Text), "'", "''") & "%' )"


        Else
            s3 = ""
        End If
        dg_show2()


    End Sub


#Region "barc"

    ''' <summary>
    ''' Enter on CheckBox1 goes on to TextBoxX14.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBoxX14.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up moves to TextBoxX15 with its text selected; ActiveControl is set before Focus is called.
    ''' </summary>
    Private Sub CheckBox1_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles CheckBox1.PreviewKeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBoxX15
            TextBoxX15.SelectAll()
            TextBoxX15.Focus()

        End If
    End Sub

    ''' <summary>
    ''' A character is swallowed unless it is a digit or backspace (code 8). For example, 'a' is
    ''' dropped while '7' and backspace pass.
    ''' </summary>
    Private Sub TextBoxX2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxX2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 And Not Trim(e.KeyChar) = "0" Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

    ''' <summary>
    ''' The same digit-or-backspace filter is shared by te6, te7, te8 and te9.
    ''' </summary>
    Private Sub TextBoxX17_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles te6.KeyPress, te7.KeyPress, te9.KeyPress, te8.KeyPress
        If Not IsNumeric(e.KeyChar) And Not Asc(e.KeyChar) = 8 And Not Trim(e.KeyChar) = "0" Then
            e.KeyChar = ChrW(0)
        End If
    End Sub

#End Region

#Region "   Dgv_sargarm"
    Private Sub TabItem4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem4.Click, TabItem5.Click

    End Sub

#End Region

    ''' <summary>
    ''' After a sort, TextBoxX15 is cleared and the current row is unselected so no row appears
    ''' chosen. With no current row the access throws, and the Catch ignores it.
    ''' </summary>
    Private Sub DataGridView_a_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_a.Sorted
        Try
            TextBoxX15.Text = ""
            DataGridView_a.CurrentRow.Selected = False

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Same as grid a, but this clears te1.
    ''' </summary>
    Private Sub DataGridView_b_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView_b.Sorted
        Try
            te1.Text = ""
            DataGridView_b.CurrentRow.Selected = False

        Catch ex As Exception

        End Try

    End Sub


    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click

        Try
        Catch ex As Exception
            Exit Sub
        End Try

    End Sub

    ''' <summary>
    ''' Returns silently when the Edit button is disabled, which also covers callers other than the
    ''' button. It requires a selected node. It refuses if the row already has flag='1', which the
    ''' message reports as opened by another user. After a Yes confirmation it sets the flag itself
    ''' and switches to edit mode.
    ''' </summary>
    Private Sub edit()
        If Me.EditToolStripButton.Enabled = False Then

            Exit Sub
        End If
        If TreeView2.SelectedNode Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا موضوع مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                      MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim dt_tmp As New DataTable
        dt_tmp = objDbfunctions.FunQry("select onvan from  d_chart  where  flag='1'  and  id ='" & Val(TreeView2.SelectedNode.Name) & "'   ", _
                                                ClsFunction.DataType.DataTable)


        If dt_tmp.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                       MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, " آیا می خواهید اطلاعات فوق اصلاح شود؟ ", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then

            Exit Sub

        End If

        ' The flag is checked again after the confirmation dialog, because another session could
        ' have set it while the prompt was open.
        dt_tmp = objDbfunctions.FunQry("select onvan from  d_chart  where  flag='1'  and  id ='" & Val(TreeView2.SelectedNode.Name) & "'   ", _
                                              ClsFunction.DataType.DataTable)
        If dt_tmp.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        ' The update goes through FunQry with the DataTable type, and its returned table is not
        ' used.
        dt_tmp = objDbfunctions.FunQry("update  d_chart set flag='1'  where   id ='" & Val(TreeView2.SelectedNode.Name) & "'   ", _
                                              ClsFunction.DataType.DataTable)
        ' edit_mode makes TreeView2_AfterSelect return early and makes TabControl1 refuse to leave
        ' TabItem7.
        edit_mode = True
        Me.EditToolStripButton.Enabled = False
        Me.new_childToolStripButton.Enabled = False
        Me.ToolStripButton2.Enabled = True
        Me.SaveToolStripButton.Enabled = True
        Me.NewToolStripButton.Enabled = False
        t2.Enabled = True
        t3.Enabled = True
        t1.Enabled = True
        t2.Focus()

        ' Disabling the tree also keeps the user from picking another node while this one is
        ' locked.
        TreeView2.Enabled = False

    End Sub



    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edit()

    End Sub

    ''' <summary>
    ''' Prepares the form for a new entry: t2 and t3 are emptied but t1 is left for the caller to
    ''' fill. The tree selection is kept, so max_shomare can use the selected node as the parent.
    ''' </summary>
    Private Sub reset_joz()
        edit_mode = False
        t2.Clear()
        t3.Clear()
        t1.Enabled = True
        t2.Enabled = True
        t3.Enabled = True
        Me.SaveToolStripButton.Enabled = True
        Me.EditToolStripButton.Enabled = False
        Me.ToolStripButton2.Enabled = False
        t2.Focus()

    End Sub

    ''' <summary>
    ''' The Enabled check returns early when the button is disabled. Otherwise the fields are reset,
    ''' and t1 is filled with the next free shomare under the selected node, or at the top level
    ''' when no node is selected.
    ''' </summary>
    Private Sub new_childToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_childToolStripButton.Click
        If Me.new_childToolStripButton.Enabled = False Then
            Exit Sub
        End If
        reset_joz()

        t1.Text = max_shomare()
    End Sub
    ''' <summary>
    ''' Leaving TabItem7 while edit_mode is on shows a not-saved message and cancels the tab change.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        If Me.TabControl1.SelectedTab.Name = "TabItem7" Then
            If edit_mode Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
            End If

        End If
    End Sub
    Private Sub TextBoxX15_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX15.Leave

    End Sub


#Region "find max"
    ''' <summary>
    ''' With no selected node it looks at top-level rows (parentid '-1'); otherwise it looks at the
    ''' children of the node's id. For example, children numbered 3 and 7 give 8. MAX returns one
    ''' row even when there are no children, and its NULL turns into an empty string; Val of that is
    ''' 0, so the result is 1.
    ''' </summary>
    Private Function max_shomare() As Integer
        Dim dt_tmp As New DataTable
        If TreeView2.SelectedNode Is Nothing Then
            dt_tmp = objDbfunctions.FunQry("select max(shomare) from d_chart where  parentid ='-1'", ClsFunction.DataType.DataTable)
        Else
            dt_tmp = objDbfunctions.FunQry("select max(shomare) from d_chart where parentid =" & Val(TreeView2.SelectedNode.Name) & " ", ClsFunction.DataType.DataTable)
        End If
        If dt_tmp.Rows.Count > 0 Then


            Return CInt(Val(dt_tmp.Rows(0).Item(0).ToString) + 1)
        Else
            Return 1
        End If

    End Function
#End Region

    ''' <summary>
    ''' Enter or Down in t1 moves to t2.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t1.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.Down) Then
            e.Handled = True
            t2.Focus()
        Else
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' "0" or any value above 999999 is cleared; for example, 1000000 is cleared. Val reads leading
    ''' digits, so "12ab" counts as 12 and stays. The clear fires TextChanged again with empty text,
    ''' which passes both tests, so it does not repeat.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Trim(t1.Text) = "0" Or Val(t1.Text) > 999999 Then
            t1.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Selecting the first item disables and empties te2; the navigation handlers check te2.Enabled
    ''' to skip it.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ce1.SelectedIndexChanged
        If ce1.SelectedIndex = 0 Then
            te2.Enabled = False
            te2.Text = ""
        Else
            te2.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' te4 is rebuilt on each key release in te2 or te3 from both parts trimmed and joined by a
    ''' space. For example, "ab" and "cd" give "ab cd", and an empty te2 gives " cd" because the
    ''' result itself is not trimmed.
    ''' </summary>
    Private Sub te2_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles te2.KeyUp, te3.KeyUp
        te4.Text = Trim(te2.Text) + " " + Trim(te3.Text)
    End Sub

End Class
