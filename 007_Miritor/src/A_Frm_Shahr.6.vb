' Maintains three levels of codes in one tabbed form: TabItem1 works on p_keshvar, TabItem2 on
' p_ostan scoped by the code in TextboxX_chekadAll10, and TabItem3 on p_shahr scoped by that code
' plus TextboxX_chekadAll11. Toolbar buttons dispatch to save, edit, delete and reset routines,
' and edit picks its per-tab routine from the selected tab. Clicking or moving in a grid re-reads
' the row's code from the database before copying it into that tab's code box, so a row removed
' elsewhere is reported and the tab reset. Double-click or Enter on DataGridView2 or DataGridView3
' drills down: the chosen code is stored as the parent code and the next tab is opened. Every
' query result lands in dt, which is not local to these methods and is overwritten by each call.
Imports System.Windows.Forms
Partial Public Class A_Frm_Shahr
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to it; TextboxX_chekadAll9 is
    ''' paired with TextBoxX4, and Enter in either jumps to the first row of DataGridView2.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll9 As fensaro.TextboxX_fensaroAll
    ''' <summary>
    ''' Receives focus on Right arrow in DataGridView1 and clears TextBoxX13 when entered.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll12 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Does nothing while the Edit button is disabled, so a call made while editing is unavailable
    ''' has no effect.
    ''' </summary>
    Private Sub edit()
        If EditToolStripButton.Enabled = False Then Exit Sub
        If TabControl1.SelectedTab.Name = TabItem1.Name Then
            edit_keshvar()
        ElseIf TabControl1.SelectedTab.Name = TabItem2.Name Then
            edit_ostan()
        Else
            edit_shahr()
        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edit()
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click
        delete()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>
    ''' ToolStripButton2 and Button1 both just close the form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the code of the grid's current row into the active tab's code box, but only while
    ''' that box is enabled and only after confirming the row still exists in the database. The
    ''' cases match the tab's Name against literal strings, so renaming a tab stops its case from
    ''' ever matching, unlike edit, which compares against TabItemN.Name.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                If TextboxX_chekadAll1.Enabled = False Then Exit Sub
                If DataGridView2.SelectedRows.Count < 1 Then Exit Sub
                ' Any exception, such as a missing current row or a null cell whose ToString
                ' throws, is swallowed and leaves the code box unchanged.
                Try
                    ' Val turns the cell text into a number before it is put inside the quoted SQL
                    ' literal: a cell of "007" queries '7', "12x" queries '12', and non-numeric
                    ' text queries '0'.
                    dt = objDbfunctions.FunQry("select code_keshvar from p_keshvar where code_keshvar = '" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                    ' Zero rows means the code is no longer in the table; the user is told and the
                    ' keshvar tab is cleared instead of loading the stale row.
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_keshvar()
                        Exit Sub
                    End If
                    ' The box gets the trimmed cell text, not the Val result, so a cell of "007"
                    ' shows as "007" even though '7' was queried.
                    TextboxX_chekadAll1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                Catch ex As Exception
                End Try
            Case "TabItem2"
                If TextboxX_chekadAll4.Enabled = False Then Exit Sub
                Try
                    ' Scoped to the parent code in TextboxX_chekadAll10, so the same ostan code
                    ' under a different keshvar does not count as present.
                    dt = objDbfunctions.FunQry("select code_ostan from p_ostan where code_ostan = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_ostan()
                        Exit Sub
                    End If
                    TextboxX_chekadAll4.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                Catch ex As Exception
                End Try
            Case "TabItem3"
                If TextboxX_chekadAll6.Enabled = False Then Exit Sub
                If DataGridView1.SelectedRows.Count < 1 Then Exit Sub
                Try
                    ' Scoped by both parent codes, the ostan code in TextboxX_chekadAll11 and the
                    ' keshvar code in TextboxX_chekadAll10.
                    dt = objDbfunctions.FunQry("select code_shahr from p_shahr where code_shahr = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and code_ostan ='" & Val(TextboxX_chekadAll11.Text) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_shahr()
                        Exit Sub
                    End If
                    TextboxX_chekadAll6.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Runs on every key release, so arrow keys keep the code box in step with the current row;
    ''' Right arrow then moves focus to TextboxX_chekadAll9.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then TextboxX_chekadAll9.Focus()
    End Sub

    ''' <summary>
    ''' A cell click runs the same refresh without moving focus.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        ' Right arrow here leaves DataGridView1 for TextboxX_chekadAll12.
        If e.KeyCode = Keys.Right Then TextboxX_chekadAll12.Focus()
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        dg_select()
        ' Right arrow here leaves DataGridView3 for TextBoxX9.
        If e.KeyCode = Keys.Right Then TextBoxX9.Focus()
    End Sub
    ''' <summary>
    ''' Drills from the keshvar grid into the ostan tab: it re-checks that the current row's code
    ''' exists, records it as the parent code, opens TabItem2 and prepares it. An empty grid does
    ''' nothing; callers have already required the keshvar and shahr code boxes to be enabled.
    ''' </summary>
    Private Sub keshvar_select()
        If DataGridView2.Rows.Count > 0 Then
            Try
                ' A missing current row lands in the Catch below, which stops the method before the
                ' next level is opened. A failed query gives an empty table, reported as deleted.
                dt = objDbfunctions.FunQry("select code_keshvar from p_keshvar where code_keshvar = '" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' Here the keshvar tab is cleared first and then reselected, so the user lands
                    ' back on a blank TabItem1.
                    reset_keshvar()
                    TabControl1.SelectedTab = TabItem1
                    Exit Sub
                End If
            Catch ex As Exception
                Exit Sub
            End Try
            Try
                ' Only a blank parent box is filled, so a code already stored there is kept rather
                ' than replaced by the current row. Val also normalises it: a cell of "007" stores
                ' "7", which the ostan and shahr queries read back through Val.
                If Trim(TextboxX_chekadAll10.Text) = "" Then TextboxX_chekadAll10.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                ' The tab changes before reset and set_sabt_ostan run, so both execute with
                ' TabItem2 selected.
                TabControl1.SelectedTab = TabItem2
                reset()
                set_sabt_ostan()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Same drill-down one level lower: verifies the ostan row under the current keshvar code,
    ''' stores its code in TextboxX_chekadAll11 and opens TabItem3. The query sits outside any Try,
    ''' so a failure here propagates to the calling grid handler, whose own Try swallows it.
    ''' </summary>
    Private Sub ostan_select()
        If DataGridView3.Rows.Count > 0 Then
            dt = objDbfunctions.FunQry("select code_ostan from p_ostan where code_ostan = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and code_keshvar = '" & Val(TextboxX_chekadAll10.Text) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The order is the reverse of keshvar_select: the tab is reselected before
                ' reset_ostan runs.
                TabControl1.SelectedTab = TabItem2
                reset_ostan()
                Exit Sub
            End If
            Try
                ' As in keshvar_select, only a blank box is filled and the value is
                ' Val-normalised; the tab switch precedes reset and set_sabt_shahr.
                If Trim(TextboxX_chekadAll11.Text) = "" Then TextboxX_chekadAll11.Text = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                TabControl1.SelectedTab = TabItem3
                reset()
                set_sabt_shahr()
            Catch ex As Exception
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Keshvar tab focus chain: Down or Enter moves from box 1 to 2 to 3, and Up steps back.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextboxX_chekadAll2.Focus()
    End Sub

    Private Sub TextboxX_chekadAll2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll2.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll1.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextboxX_chekadAll3.Focus()
    End Sub

    Private Sub TextboxX_chekadAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll2.Focus()
        ' Leaving the last box by keyboard requires non-blank text; Trim makes a spaces-only entry
        ' count as blank, which shows an error message and keeps focus in the box.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextboxX_chekadAll3.Text) <> "" Then
                ' Focus is moved to the navigator strip first, then its Save item is selected, so
                ' the Save item is highlighted on a focused strip.
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام کشور را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll3.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left arrow switches to the paired TextBoxX4; Enter leaves for DataGridView2 with its first
    ''' row selected.
    ''' </summary>
    Private Sub TextboxX_chekadAll9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll9.KeyDown
        If e.KeyCode = Keys.Left Then TextBoxX4.Focus()
        If e.KeyCode = Keys.Enter Then
            Try
                ' Clearing the old current row's selection first leaves row 0 as the only selected
                ' row if the grid allows multiple selection; a missing current row throws and is
                ' ignored.
                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView2
            Try
                ' An empty grid makes Rows(0) throw; the Catch leaves the grid focused with
                ' nothing selected.
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Selected = True
            Catch ex As Exception
            End Try

        End If
    End Sub

    ''' <summary>
    ''' Mirror of TextboxX_chekadAll9: Right arrow goes back to it and Enter jumps to the first row
    ''' of DataGridView2.
    ''' </summary>
    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Right Then TextboxX_chekadAll9.Focus()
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
    End Sub

    ''' <summary>
    ''' Drills into the ostan tab only when the keshvar code box and the shahr code box are both
    ''' enabled; otherwise it reports the disabled box's code and switches to that box's tab. The
    ''' keshvar box is checked first, so if both are disabled only TabItem1 is shown.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
        Try
            If TextboxX_chekadAll1.Enabled = False Then
                Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TabControl1.SelectedTab = TabItem1
                Exit Sub
            End If
            If TextboxX_chekadAll6.Enabled = False Then
                Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll6.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TabControl1.SelectedTab = TabItem3
                Exit Sub
            End If
            keshvar_select()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same checks and drill-down as a double-click, without requiring a selected
    ''' row first; keshvar_select then relies on its own Try for an absent current row.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If TextboxX_chekadAll1.Enabled = False Then
                    Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TabControl1.SelectedTab = TabItem1
                    Exit Sub
                End If
                If TextboxX_chekadAll6.Enabled = False Then
                    Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll6.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TabControl1.SelectedTab = TabItem3
                    Exit Sub
                End If
                keshvar_select()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Ostan tab focus chain: Down or Enter moves from box 4 to 5.
    ''' </summary>
    Private Sub TextboxX_chekadAll4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll4.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextboxX_chekadAll5.Focus()
    End Sub

    Private Sub TextboxX_chekadAll5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll5.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll4.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Same rule as on the keshvar tab: a blank or spaces-only box shows an error message
            ' and keeps focus.
            If Trim(TextboxX_chekadAll5.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام استان را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll5.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter jumps to the first row of DataGridView3 exactly as TextboxX_chekadAll9 does for
    ''' DataGridView2.
    ''' </summary>
    Private Sub TextBoxX9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX9.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView3
            Try
                ' Setting CurrentCell first makes CurrentRow match the selected row, since
                ' dg_select and ostan_select read CurrentRow.
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Drills into the shahr tab only when the keshvar and ostan code boxes are both enabled; the
    ''' keshvar box is checked first and wins if both are disabled.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.SelectedRows.Count = 0 Then Exit Sub
        Try
            If TextboxX_chekadAll1.Enabled = False Then
                Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TabControl1.SelectedTab = TabItem1
                Exit Sub
            End If
            If TextboxX_chekadAll4.Enabled = False Then
                Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll4.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TabControl1.SelectedTab = TabItem2
                Exit Sub
            End If
            ostan_select()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Enter runs the same checks and drill-down as a double-click; an exception from
    ''' ostan_select's unguarded query is swallowed here.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                If TextboxX_chekadAll1.Enabled = False Then
                    Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TabControl1.SelectedTab = TabItem1
                    Exit Sub
                End If
                If TextboxX_chekadAll4.Enabled = False Then
                    Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll4.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TabControl1.SelectedTab = TabItem2
                    Exit Sub
                End If
                ostan_select()
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Entering either box of the pair clears the other, so right after focus moves at most one of
    ''' them holds text.
    ''' </summary>
    Private Sub TextboxX_chekadAll9_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll9.Enter
        TextBoxX4.Clear()
    End Sub

    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        TextboxX_chekadAll9.Clear()
    End Sub

    ''' <summary>
    ''' Shahr tab focus chain: Down or Enter moves from box 6 to 7 to 13 to 8, and Up steps back.
    ''' </summary>
    Private Sub TextboxX_chekadAll6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll6.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextboxX_chekadAll7.Focus()
    End Sub

    Private Sub TextboxX_chekadAll7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll7.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll6.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextboxX_chekadAll13.Focus()
    End Sub

    Private Sub TextboxX_chekadAll13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll13.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll7.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextboxX_chekadAll8.Focus()
    End Sub

    Private Sub TextboxX_chekadAll8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll8.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll13.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' Same non-blank rule before Save is reached, with focus kept in box 8 when it is
            ' empty.
            If Trim(TextboxX_chekadAll8.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام شهر را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll8.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Entering TextboxX_chekadAll12 clears TextBoxX13, in the same way as the TextboxX_chekadAll9
    ''' and TextBoxX4 pair.
    ''' </summary>
    Private Sub TextboxX_chekadAll12_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll12.Enter
        TextBoxX13.Clear()
    End Sub
End Class
