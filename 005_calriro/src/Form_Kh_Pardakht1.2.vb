' Runs a payment-entry form: grid keyboard navigation, numeric and date input filtering, a running
' total and button-state rules. Editing t13 or t16 rewrites t17, and t17's change handler calls
' set_sabt, so every amount edit re-evaluates which controls are enabled. A non-zero t4 marks a
' saved document, and set_sabt, the Enter handler and the closing guard all read it to decide what
' may still be edited. Form-level row and column indices (j, k, m) let other code request a cell
' jump that the next Enter keystroke carries out. max_code supplies the next document number from
' the pardakht1 table.
Option Compare Text
Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Row index waiting to receive focus at column 1 on the next Enter in DataGridView1; -1 means
    ''' no jump is pending, and the Enter handler resets it to -1 after use.
    ''' </summary>
    Public j As Integer
    ''' <summary>
    ''' The five code_*_daryaftkonande parts together identify one account, and set_sabt uses them
    ''' as a filter to decide whether t7 is enabled.
    ''' </summary>
    Public code_g_daryaftkonande As Integer
    Public code_k_daryaftkonande As Integer
    Public code_m_daryaftkonande As Integer
    Public code_t_daryaftkonande As Integer
    Public code_t2_daryaftkonande As Integer
    ''' <summary>
    ''' The five code_*_daramad parts identify a second account, and set_sabt uses them as a filter
    ''' to decide whether t11 is enabled.
    ''' </summary>
    Public code_g_daramad As Integer
    Public code_k_daramad As Integer
    Public code_m_daramad As Integer
    Public code_t_daramad As Integer
    Public code_t2_daramad As Integer
    ''' <summary>
    ''' Only when this is 1 does set_sabt change any control, and it also selects which rule the
    ''' closing guard applies.
    ''' </summary>
    Public noepay As Integer

    ''' <summary>
    ''' Enter-key driver for DataGridView1. Local i holds the column where Enter was pressed, while
    ''' Me.i is a separate form-level mode value. Moves are applied one after another, and each
    ''' later test reads the cell the earlier ones chose.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Dim i As Integer
        Try
            If DataGridView1.Rows.Count > 0 Then
                If e.KeyCode = Keys.Enter Then
                    ' This is captured before any move, so the tests at 37 and 40 compare against
                    ' the starting column, not the new one.
                    i = DataGridView1.CurrentCell.ColumnIndex
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' Mode 0 (or the top row) steps right within the same row for columns below
                    ' 12, skipping one hidden column. Example: from column 4 with column 5 hidden
                    ' and column 6 visible, focus lands on 6.
                    If (Me.i = 0 Or Me.DataGridView1.CurrentCell.RowIndex = 0) And Me.DataGridView1.CurrentCell.ColumnIndex + 1 < 13 Then
                        If Me.DataGridView1.Columns.Item(Me.DataGridView1.CurrentCell.ColumnIndex + 1).Visible = True Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                        ElseIf Me.DataGridView1.Columns.Item(Me.DataGridView1.CurrentCell.ColumnIndex + 2).Visible = True Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 2)
                        End If
                    End If
                    ' Reaching column 34 jumps to column 39, and offset 1000 scrolls the grid so
                    ' the far columns are in view.
                    If (Me.i = 0 Or Me.DataGridView1.CurrentCell.RowIndex = 0) And Me.DataGridView1.CurrentCell.ColumnIndex + 1 = 35 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(39)
                        Me.DataGridView1.HorizontalScrollingOffset = 1000
                    End If
                    ' In NoeMali 4, pressing Enter on column 6 goes straight to column 34.
                    If set_narmafzar.NoeMali = 4 And i = 6 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(34)
                    End If
                    ' Enter pressed on column 12 continues at column 34 of the same row.
                    If (Me.i = 0 Or Me.DataGridView1.CurrentCell.RowIndex = 0) And i + 1 = 13 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(34)
                        Me.DataGridView1.HorizontalScrollingOffset = 1000
                    End If
                    If Me.i = 1 And Me.DataGridView1.CurrentCell.RowIndex > 0 And Me.DataGridView1.CurrentCell.ColumnIndex + 1 < 13 Then
                        If Me.DataGridView1.Columns.Item(Me.DataGridView1.CurrentCell.ColumnIndex + 1).Visible = True Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex - 1).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 1)
                        Else : Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex - 1).Cells(Me.DataGridView1.CurrentCell.ColumnIndex + 2)
                        End If

                    Else
                        ' Column 39, the last stop, wraps to column 2 of the current row and
                        ' scrolls back to the left edge.
                        If Me.i = 1 And Me.DataGridView1.CurrentCell.RowIndex > 0 And Me.DataGridView1.CurrentCell.ColumnIndex + 1 = 40 Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(2)
                            Me.DataGridView1.HorizontalScrollingOffset = 0
                        End If

                        If Me.i = 1 And Me.DataGridView1.CurrentCell.RowIndex > 0 And Me.DataGridView1.CurrentCell.ColumnIndex + 1 = 35 Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex - 1).Cells(39)
                            Me.DataGridView1.HorizontalScrollingOffset = 1000
                        End If
                        If Me.i = 1 And Me.DataGridView1.CurrentCell.RowIndex > 0 And Me.DataGridView1.CurrentCell.ColumnIndex + 1 = 13 Then
                            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex - 1).Cells(34)
                            Me.DataGridView1.HorizontalScrollingOffset = 1000
                        End If
                    End If
                    ' Column 0 is never left focused and is bumped to column 2.
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.DataGridView1.CurrentCell.RowIndex).Cells(2)
                    End If
                    If Me.j > -1 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.j).Cells(1)
                        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        Me.j = -1
                    End If
                    ' A pending row m and column k are applied, then all three pending indices are
                    ' cleared so the jump runs once.
                    If Me.k > -1 And Me.m > -1 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.m).Cells(Me.k)
                        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        Me.j = -1
                        Me.k = -1
                        Me.m = -1
                    End If
                    ' Rows whose column 1 is not "عادی" skip column 6 and go to column 7.
                    If Not Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) = "عادی" And Me.DataGridView1.CurrentCell.ColumnIndex = 6 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.CurrentRow.Cells(7)
                        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    End If
                    ' The mode-3 picker opens only on an empty column 6 of a "عادی" row whose
                    ' column 2 is non-zero, while the document is unsaved (t4 = 0) and Save is
                    ' enabled. Cells 3 and 42 are passed in, and noe is set back to 0 after the
                    ' modal dialog returns.
                    If Me.DataGridView1.CurrentCell.ColumnIndex = 6 And Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) = "عادی" And Trim(Me.DataGridView1.CurrentCell.Value.ToString) = "" And Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True And Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) <> 0 Then
                        Form_sanad_ha1a.s3 = ""
                        Form_entakhab_hasab_pardakht.mab_chek = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                        Form_entakhab_hasab_pardakht.id_chek = Val(Me.DataGridView1.CurrentRow.Cells(42).Value.ToString)
                        Form_entakhab_hasab_pardakht.noe = 3
                        Form_entakhab_hasab_pardakht.ShowDialog()
                        Form_entakhab_hasab_pardakht.noe = 0
                    End If
                    ' An empty column 7 opens the same picker in mode 4 with id_chek set to 0.
                    If (Me.DataGridView1.CurrentCell.ColumnIndex = 7) And Trim(Me.DataGridView1.CurrentCell.Value.ToString) = "" And Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True Then
                        Form_sanad_ha1a.s3 = ""
                        Form_entakhab_hasab_pardakht.id_chek = 0
                        Form_entakhab_hasab_pardakht.noe = 4
                        Form_entakhab_hasab_pardakht.ShowDialog()
                        Form_entakhab_hasab_pardakht.noe = 0
                    End If
                    ' This has its own Try so that a failure in the column-2 picker does not skip
                    ' the pending-jump step below.
                    Try
                        If Me.DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(Me.DataGridView1.CurrentCell.Value.ToString) = "" And Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True Then
                            Form_sanad_ha1a.s3 = ""
                            Form_entakhab_hasab_asli.noe = 2
                            Form_entakhab_hasab_asli.ShowDialog()
                            Form_entakhab_hasab_asli.noe = 0
                        End If
                    Catch ex As Exception
                    End Try
                    ' This repeats the k/m jump so that a target set while one of the dialogs was
                    ' open is applied once the dialog closes.
                    If Me.k > -1 And Me.m > -1 Then
                        Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(Me.m).Cells(Me.k)
                        Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        Me.j = -1
                        Me.k = -1
                        Me.m = -1
                    End If
                End If
                ' Me.i is reset on every key release while the grid has rows, so the mode-0 and
                ' mode-1 branches run only after something sets Me.i again.
                Me.i = -5
            End If
        Catch ex As Exception

        End Try

        ' This runs on every key release, even when the block above threw; for example, a null
        ' cell Value makes ToString fail and silently cuts the navigation short.
        enter_moshkhat()
    End Sub

    Private Sub DataGridView1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView1.Scroll
        ' Keeps DataGridView2's columns horizontally aligned with DataGridView1.
        Me.DataGridView2.HorizontalScrollingOffset = Me.DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Form_Kh_Daryaft_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.t1.Clear()
    End Sub

    Private Sub Form_Kh_Daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' And binds tighter than Or, so closing is allowed when either group holds in full;
        ' otherwise it is cancelled. Example: noepay 1, t4 empty, t1 "12" and t17 "5,000" fails
        ' both groups, so the message shows and the form stays open.
        If Me.noepay = 1 And ((Not Trim(Me.t4.Text) = "") Or (Trim(Me.t1.Text) = "") Or (Trim(Me.t17.Text) = "")) _
            Or (Not Me.noepay = 1 And ((Not Me.SaveToolStripButton.Enabled) Or (Me.t16.Text = ""))) Then
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            e.Cancel = True
        End If
    End Sub

    Private Sub Form_Kh_Daryaft_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' F2 is ignored while New is disabled, matching the toolbar button; F5 deletes and F8
        ' saves.
        If e.KeyCode = Keys.F2 Then
            If Me.NewToolStripButton.Enabled = False Then
                Exit Sub
            End If
            reset()
        End If
        If e.KeyCode = Keys.F5 Then
            Me.delelet()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
    End Sub
    Private Sub reset()
        Me.Tab2.SelectedTabIndex = 0
        Me.TabControl1.SelectedTabIndex = 0
        Me.DataGridView3.DataSource = Nothing
        ' Setting a space before clearing makes t1's text actually change, so TextChanged fires
        ' even when t1 was already empty.
        Me.t1.Text = " "
        Me.t1.Clear()
        Me.t2.Focus()
    End Sub


    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If Me.NewToolStripButton.Enabled = False Then Exit Sub
        reset()
    End Sub
    Private Sub t1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t1.KeyPress
        ' Typing a digit while the whole text is selected starts the number over.
        If Trim(Me.t1.SelectedText) = Trim(Me.t1.Text) And IsNumeric(e.KeyChar) Then
            Me.t1.Clear()
        End If

        ' Any other key except Backspace is blanked so it never reaches the box.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub t13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t13.KeyPress
        ' Unlike t1, t13 also accepts "." and "," for amounts.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = ControlChars.Back And Not e.KeyChar = "," Then
            e.KeyChar = ""
        End If

    End Sub
    Private Sub t14_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t5.KeyPress, t7.KeyPress, t11.KeyPress, t9.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = ""
        End If

    End Sub

    Private Sub t2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyUp
        ' This fires on every key release, so sabt1 runs again each time the text converts to a
        ' valid date.
        If IsDate(shamsi_to_miliadi.tabdil(Me.t2.Text)) Then
            Me.sabt1()
        End If
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged

        ' Slashes are stripped and the digits are regrouped as a date. Example: "14020115" becomes
        ' "1402/01/15". Writing Text re-raises this event, but the second pass produces the same
        ' text and stops there.
        Me.t2.Text = Format(Val(Replace(Me.t2.Text, "/", "")), "####/##/##")
        Me.t2.SelectionStart = Len(Me.t2.Text)
    End Sub

    Private Sub t13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t13.TextChanged
        ' The thousands grouping is rebuilt on each edit (1500 becomes "1,500"). Then t17 is set
        ' to t13 + t16 + tf with commas removed, e.g. 1500 + 200 + 0 = 1700.
        Me.t13.Text = Format(Val(Replace(Me.t13.Text, ",", "")), "###,###,###,###,###,###")
        Me.t13.SelectionStart = Len(Me.t13.Text)
        Me.t17.Text = Val(Replace(Me.t13.Text, ",", "")) + Val(Replace(Me.t16.Text, ",", "")) + Val(Replace(tf.Text, ",", ""))
    End Sub

    Private Sub t16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t16.TextChanged
        Me.t16.Text = Format(Val(Replace(Me.t16.Text, ",", "")), "###,###,###,###,###,###")
        Me.t16.SelectionStart = Len(Me.t16.Text)
        Me.t17.Text = Val(Replace(Me.t13.Text, ",", "")) + Val(Replace(Me.t16.Text, ",", "")) + Val(Replace(tf.Text, ",", ""))
    End Sub

    ''' <summary>
    ''' Sets control availability from the save state, and only when noepay is 1.
    ''' </summary>
    Private Sub set_sabt()
        If Not Me.noepay = 1 Then Exit Sub
        ' A non-zero t4 means a saved document. Grids and inputs are locked, Save is disabled, and
        ' the post-save buttons are enabled.
        If Not Val(Me.t4.Text) = 0 Then

            Me.DataGridView1.ReadOnly = True
            Me.DataGridView3.ReadOnly = True
            Me.t2.Enabled = False
            Me.ch1.Enabled = False
            Me.t1.Enabled = True


            Me.t15.Enabled = False
            Me.t7.Enabled = False
            Me.t11.Enabled = False
            Me.t24.Enabled = False
            ToolStripButton5.Enabled = True
            ToolStripButton6.Enabled = True
            ToolStripButton8.Enabled = True
            ToolStripButton7.Enabled = True
            SaveToolStripButton.Enabled = False
            ToolStripButton3.Enabled = True
            ToolStripButton1.Enabled = False
            NewToolStripButton.Enabled = True
            PrintToolStripButton.Enabled = True
            ToolStripButton4.Enabled = True
        Else
            ' In an unsaved document with a positive total, t1, New, Print and related buttons are
            ' locked until Save. With a zero total they are re-enabled.
            If Val(Replace(Me.t17.Text, ",", "")) > 0 Then
                Me.t1.Enabled = False
                ToolStripButton5.Enabled = False
                ToolStripButton6.Enabled = False
                ToolStripButton8.Enabled = False
                ToolStripButton7.Enabled = False
                SaveToolStripButton.Enabled = True
                ToolStripButton3.Enabled = False
                ToolStripButton1.Enabled = True
                NewToolStripButton.Enabled = False
                PrintToolStripButton.Enabled = False
                ToolStripButton4.Enabled = False
            Else
                Me.t1.Enabled = True
                ToolStripButton5.Enabled = True
                ToolStripButton6.Enabled = True
                ToolStripButton8.Enabled = True
                ToolStripButton7.Enabled = True
                SaveToolStripButton.Enabled = True
                ToolStripButton3.Enabled = False
                ToolStripButton1.Enabled = True
                NewToolStripButton.Enabled = True
                PrintToolStripButton.Enabled = False
                ToolStripButton4.Enabled = False
            End If
            Me.DataGridView1.ReadOnly = False
            Me.DataGridView3.ReadOnly = False
            Me.t2.Enabled = True
            Me.ch1.Enabled = True
            Me.t15.Enabled = True
            Form_entakhab_hasab_vabaste11.shart = ""
            ' db_goroh_show fills dtab using this filter. t7 is enabled only when the filtered
            ' account has rows, and this path never disables it.
            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Me.code_g_daryaftkonande & "' and code_k='" & Me.code_k_daryaftkonande & "' and  code_m='" & Me.code_m_daryaftkonande & "' and  code_t='" & Me.code_t_daryaftkonande & "' and code_t2='" & Me.code_t2_daryaftkonande & "' ) "
            Form_entakhab_hasab_vabaste11.db_goroh_show()
            If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                Me.t7.Enabled = True
            End If

            Form_entakhab_hasab_vabaste11.shart = ""
            ' t11 is enabled when the recipient account has linked sub-accounts, which Save asks for.
            Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & Me.code_g_daramad & "' and code_k='" & Me.code_k_daramad & "' and  code_m='" & Me.code_m_daramad & "' and  code_t='" & Me.code_t_daramad & "' and code_t2='" & Me.code_t2_daramad & "' ) "
            Form_entakhab_hasab_vabaste11.db_goroh_show()
            If Form_entakhab_hasab_vabaste11.dtab.Rows.Count > 0 Then
                Me.t11.Enabled = True
            End If
        End If
        ' set_ch runs after both branches, including the saved state.
        Me.set_ch()
    End Sub
    Private Sub t17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t17.TextChanged
        ' t17 is reformatted like t13 and t16. Because it is the last link in the chain, every
        ' amount change ends in set_sabt.
        Me.t17.Text = Format(Val(Replace(Me.t17.Text, ",", "")), "###,###,###,###,###,###")
        Me.t17.SelectionStart = Len(Me.t17.Text)
        set_sabt()
    End Sub
    ''' <summary>
    ''' Returns the next code_d for the current salmali and the code_a, code_sh, code_b, code_da and
    ''' code_dy filter. Single quotes in those codes are doubled before they go into the SQL text.
    ''' </summary>
    Private Function max_code() As Integer
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT max(code_d) as [max] FROM  pardakht1  where salmali='" & id_salmali & "'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
        ' MAX over no rows still returns one row holding NULL. ToString gives "", Val gives 0, and
        ' the result is 1; a stored maximum of 41 gives 42.
        If dt.Rows.Count > 0 Then
            Return Val(dt.Rows(0)(0).ToString) + 1
        Else
            Return 1
        End If
    End Function

End Class
