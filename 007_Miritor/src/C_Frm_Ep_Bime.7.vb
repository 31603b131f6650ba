' Loads a record picked in one of two grids into the form's editing fields, wires the toolbar
' buttons and sets the keyboard focus order between fields. Grid clicks and key releases call
' dg_select, which branches on the selected tab. It first confirms the row still exists in
' p_ep_bime_Ejtemai or p_ep_bime_darmani. The key is the row's date, the personnel code from
' C_Frm_Etlate_persnel12.TextBox1 and the form-level code_a, code_sh, code_b, code_da and code_dy.
' It then reads the detail columns into controls through the shared dt field. Sorting a grid
' clears its selection and resets that tab's fields unless a loaded record is still being edited.
Imports System.Data.OleDb
Imports System.Data.SqlClient
Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' ComboBox1's Enter/Left handler makes this navigator the active control and then selects
    ''' ToolStripButton31.
    ''' </summary>
    Friend WithEvents BindingNavigator22 As System.Windows.Forms.BindingNavigator
    ''' <summary>
    ''' Receives the NoeMafiyatKarmand index when a darmani row is loaded.
    ''' </summary>
    Friend WithEvents Combobox_fensaro2 As combobox_fensaro.combobox_fensaro


    ''' <summary>
    ''' Both branches run the same steps: check the entry guard, confirm the row exists, copy the
    ''' grid date into a key textbox's Text and Tag, query the detail columns, fill the controls,
    ''' then call the tab's set_sabt routine. Any failure ends in the tab's reset routine.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem2"
                ' And binds tighter than Or, so this exits when ToolStripButton12 is enabled while
                ' ToolStripButton15 is disabled, or when ComboBox2 is not on index 0. For example,
                ' index 0 with both buttons enabled goes on to load.
                If ToolStripButton12.Enabled = True And ToolStripButton15.Enabled = False Or ComboBox2.SelectedIndex <> 0 Then Exit Sub
                ' CurrentRow is Nothing when the grid has no rows; then there is nothing to load.
                ' Any query or conversion error below ends the load in the Catch, which shows the
                ' error and clears the fields.
                If Me.DataGridView2.CurrentRow Is Nothing Then Exit Sub
                Try
                    ' Existence check. Each value is trimmed and passed through SqlText before it
                    ' is spliced into the literal. The date comes from the first cell of the
                    ' current grid row.
                    dt = objDbfunctions.FunQry("select tarikh_ejra FROM p_ep_bime_Ejtemai where tarikh_ejra = '" _
                                               & SqlText(Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)) _
                                               & "'  and code_p ='" _
                                               & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                                               & "'  and code_a='" & SqlText(code_a) _
                                               & "'  and code_sh='" & SqlText(code_sh) _
                                               & "' and code_b='" & SqlText(code_b) _
                                               & "' and code_da='" & SqlText(code_da) _
                                               & "' and code_dy='" & SqlText(code_dy) _
                                               & "'  ", ClsFunction.DataType.DataTable)
                    ' No matching row means the record is gone. The message says another user
                    ' deleted it, and the fields are cleared before leaving.
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_tamin()
                        Exit Sub
                    Else
                        Me.TextBox15.Text = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                        ' The Tag keeps the loaded key. DataGridView2_Sorted reads it to decide
                        ' whether the fields hold a record.
                        Me.TextBox15.Tag = Trim(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    End If
                    ' Detail query keyed by TextBox15.Text, which was just set to the same trimmed
                    ' grid date. Items 0 to 6 follow the column order listed here.
                    dt = objDbfunctions.FunQry("SELECT  sahme_karfarma,sahme_bikari,sahme_bime_shode, Cosahme_karfarma, Cosahme_bikari, Cosahme_bime_shode" & _
                                               ",TedadFarzand from p_ep_bime_Ejtemai where tarikh_ejra='" _
                                               & SqlText(Trim(Me.TextBox15.Text)) _
                                               & "' and code_p ='" _
                                               & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                                               & "'  and code_a='" & SqlText(code_a) _
                                               & "'  and code_sh='" & SqlText(code_sh) _
                                               & "' and code_b='" & SqlText(code_b) _
                                               & "' and code_da='" & SqlText(code_da) _
                                               & "' and code_dy='" & SqlText(code_dy) _
                                               & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        ' These values are converted implicitly to Boolean and Integer. A null
                        ' column throws, and the Catch then clears the fields.
                        Me.CheckBox500.Checked = dt.Rows(0).Item(0)
                        Me.CheckBox50.Checked = dt.Rows(0).Item(1)
                        Me.CheckBox5.Checked = dt.Rows(0).Item(2)
                        ' An index outside a Co combo's item range also throws and lands in the
                        ' Catch.
                        Me.Co1.SelectedIndex = dt.Rows(0).Item(3)
                        Me.Co2.SelectedIndex = dt.Rows(0).Item(4)
                        Me.Co3.SelectedIndex = dt.Rows(0).Item(5)
                        ' Val reads the leading number of the text, so an empty or null count
                        ' becomes 0 and is shown as "0".
                        Me.TextboxX_fensaroAll1.Text = Val(dt.Rows(0).Item(6).ToString)
                        ' Here set_sabt_ejtemai runs only when the detail row was found. The
                        ' darmani branch calls its counterpart even when the query returns
                        ' nothing.
                        set_sabt_ejtemai()
                    End If
                    ' Marks the loaded row as selected again after the load.
                    Me.DataGridView2.CurrentRow.Selected = True
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_tamin()
                End Try

            Case "TabItem3"
                ' Same guard as the first tab, using ToolStripButton31, ToolStripButton34 and
                ' ComboBox2 index 1.
                If ToolStripButton31.Enabled = True And ToolStripButton34.Enabled = False Or ComboBox2.SelectedIndex <> 1 Then Exit Sub
                ' Without a current row there is nothing to load, so no query runs.
                If DataGridView3.CurrentRow Is Nothing Then Exit Sub
                Try
                    ' Same existence check against p_ep_bime_darmani. A missing row ends in
                    ' reset_darmani.
                    dt = objDbfunctions.FunQry("select tarikh_ejra FROM p_ep_bime_darmani where tarikh_ejra= '" _
                                               & SqlText(Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)) _
                                               & "' and code_p ='" _
                                               & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                                               & "'  and code_a='" & SqlText(code_a) _
                                               & "'  and code_sh='" & SqlText(code_sh) _
                                               & "' and code_b='" & SqlText(code_b) _
                                               & "' and code_da='" & SqlText(code_da) _
                                               & "' and code_dy='" & SqlText(code_dy) _
                                               & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_darmani()
                        Exit Sub
                    Else
                        Me.TextBoxX17.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                        ' Tag holds the loaded date, which DataGridView3_Sorted tests.
                        Me.TextBoxX17.Tag = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
                    End If

                    ' Items 0 to 4 are read by position and the remaining columns by name, so the
                    ' positional reads depend on this column order.
                    dt = ObjDbfunctions.FunQry("SELECT  tabai1, tabai2, tabai3, moafiat_janbazi, vaziat_bime_shode" & _
                                               ",NoeMafiyatKarmand,NoeMafiyatKarfarma,TedadF, MabT2,MabT3 from p_ep_bime_darmani where tarikh_ejra='" _
                                               & SqlText(Trim(Me.TextBoxX17.Text)) _
                                               & "' and code_p ='" _
                                               & SqlText(Trim(C_Frm_Etlate_persnel12.TextBox1.Text)) _
                                               & "'  and code_a='" & SqlText(code_a) _
                                               & "'  and code_sh='" & SqlText(code_sh) _
                                               & "' and code_b='" & SqlText(code_b) _
                                               & "' and code_da='" & SqlText(code_da) _
                                               & "' and code_dy='" & SqlText(code_dy) _
                                               & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        Me.TextBoxX12.Text = Trim(dt.Rows(0).Item(0).ToString)
                        Me.TextBoxX14.Text = Trim(dt.Rows(0).Item(1).ToString)
                        Me.TextBoxX9.Text = Trim(dt.Rows(0).Item(2).ToString)
                        ' Implicit Boolean conversion. A null moajiat_janbazi throws, and the
                        ' Catch clears the darmani fields.
                        Me.CheckBox4.Checked = dt.Rows(0).Item(3)
                        Me.ComboBox1.Text = Trim(dt.Rows(0).Item(4).ToString)
                        ' The trimmed text is converted implicitly to the SelectedIndex integer,
                        ' so an empty or non-numeric value throws and the Catch resets.
                        Me.Combobox_fensaro4.SelectedIndex = Trim(dt.Rows(0).Item("NoeMafiyatKarfarma").ToString)
                        Me.Combobox_fensaro2.SelectedIndex = Trim(dt.Rows(0).Item("NoeMafiyatKarmand").ToString)
                        Me.t1.Text = Trim(dt.Rows(0).Item("TedadF").ToString)
                        Me.t2.Text = Trim(dt.Rows(0).Item("MabT2").ToString)
                        Me.t3.Text = Trim(dt.Rows(0).Item("MabT3").ToString)
                    End If
                    ' This runs even when the detail query found no row, unlike set_sabt_ejtemai
                    ' in the first branch.
                    set_sabt_darmani()
                    ' Disabling the key box after a load matters to DataGridView3_Sorted, whose
                    ' keep-fields test needs this box enabled.
                    TextBoxX17.Enabled = False
                    Me.DataGridView3.CurrentRow.Selected = True
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_darmani()
                End Try
        End Select

    End Sub

    ''' <summary>
    ''' CellClick and KeyUp both reload, so moving through rows with arrow keys loads each row as
    ''' the cursor lands on it.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView2.Sorted
        ' CurrentRow is Nothing on an empty grid. The resulting exception is swallowed here so the
        ' reset step still runs.
        Try

            Me.DataGridView2.CurrentRow.Selected = False


        Catch ex As Exception

        End Try

        Try

            ' Fields are kept only when TextBox15 is enabled and its Tag holds a key. A Tag of
            ' Nothing compares equal to "" in Visual Basic string comparison, so an unloaded form
            ' is reset.
            If TextBox15.Enabled = True And TextBox15.Tag <> "" Then Exit Sub

            reset_tamin()


        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView3.KeyUp
        dg_select()
    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView3.Sorted
        Try

            Me.DataGridView3.CurrentRow.Selected = False


        Catch ex As Exception

        End Try

        Try

            ' dg_select leaves TextBoxX17 disabled after a load, so this test fails then and
            ' sorting DataGridView3 calls reset_darmani.
            If TextBoxX17.Enabled = True And TextBoxX17.Tag <> "" Then Exit Sub

            reset_darmani()


        Catch ex As Exception

        End Try
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    ''' <summary>
    ''' ToolStripButton2, ToolStripButton30 and ToolStripButton11 all close the form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' Delete, edit and reset come in pairs by tab. The ejtemai tab uses 14, 13 and 15, and the
    ''' darmani tab uses 33, 32 and 34.
    ''' </summary>
    Private Sub ToolStripButton14_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton14.Click
        delete_ejtemai()
    End Sub

    Private Sub ToolStripButton33_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton33.Click
        delete_darmani()
    End Sub

    Private Sub ToolStripButton34_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton34.Click
        reset_darmani()
    End Sub

    Private Sub ToolStripButton13_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton13.Click
        edit_ejtemai()
    End Sub

    Private Sub ToolStripButton32_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton32.Click
        edit_darmani()
    End Sub

    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton15.Click
        reset_tamin()
    End Sub

    ''' <summary>
    ''' Down or Enter validates the date before moving on. A blank box or the bare "//" text skips
    ''' validation. Any other text goes to controle_tarikh_rooz with the "&lt;=now" rule, and a
    ''' false result keeps focus here.
    ''' </summary>
    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX20.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(Me.TextBoxX20.Text) <> "" And Trim(Me.TextBoxX20.Text) <> "//" Then
                Dim faasele_shoro_mahdode_sen As String
                faasele_shoro_mahdode_sen = Trim(Me.TextBoxX20.Text)
                If Not controle_tarikh_rooz(faasele_shoro_mahdode_sen, "بیمه شده", "<=now") Then
                    Me.TextBoxX20.Focus()
                    Exit Sub
                End If
            End If


            Me.TextBoxX21.Focus()
        End If
        If e.KeyCode = Keys.Up Then ComboBox2.Focus()
    End Sub

    Private Sub TextBoxX21_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX21.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX20.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' The next field depends on the open tab: TextBox15 for TabItem2, TextBoxX17 for
            ' TabItem3.
            If Me.TabControl2.SelectedTab Is Me.TabItem2 Then
                Me.TextBox15.Focus()
            ElseIf Me.TabControl2.SelectedTab Is Me.TabItem3 Then
                Me.TextBoxX17.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The handler name does not match its control; it handles CheckBox5. ActiveControl moves focus
    ''' into BindingNavigator4 first, so ToolStripButton12 can take the selection.
    ''' </summary>
    Private Sub CheckBox2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBox5.KeyDown
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Then CheckBox50.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.BindingNavigator4
            Me.ToolStripButton12.Select()
        End If
    End Sub

    Private Sub TextBoxX12_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX12.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX17.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBoxX14.Focus()
    End Sub

    Private Sub TextBoxX14_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX14.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX12.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBoxX9.Focus()
    End Sub

    Private Sub TextBoxX9_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX9.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX14.Focus()
        ' Focus order for the darmani tab: TextBoxX17, TextBoxX12, TextBoxX14, TextBoxX9, t1,
        ' CheckBox4, ComboBox1, then ToolStripButton31.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t1.Focus()
    End Sub

    Private Sub TextBoxt1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then TextBoxX9.Focus()
        ' Down or Enter from t1 skips t2 and t3 and goes straight to CheckBox4.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then CheckBox4.Focus()
    End Sub

    Private Sub TextBoxt2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        ' t2 passes to t3, and t3 passes on to CheckBox4 like t1.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then t3.Focus()
    End Sub

    Private Sub TextBoxt3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then CheckBox4.Focus()
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBox1.KeyDown
        ' Handled stops the arrow key from also changing the combo selection before focus moves
        ' back to t1.
        If e.KeyCode = Keys.Right Then e.Handled = True : t1.Focus()
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Then
            e.Handled = True

            ' Left or Enter moves on only when an insured status is chosen. Otherwise the message
            ' asks the user to choose one, and focus stays on the combo.
            If Trim(ComboBox1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا وضعیت بیمه شده را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox1.Focus()
                Exit Sub
            End If
            Me.ActiveControl = Me.BindingNavigator22
            Me.ToolStripButton31.Select()
        End If
    End Sub

    Private Sub CheckBox4_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBox4.KeyDown
        ' Up returns to TextBoxX9 rather than t1, the field that Down reached CheckBox4 from.
        If e.KeyCode = Keys.Up Then TextBoxX9.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then ComboBox1.Focus()
    End Sub


    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles ComboBox2.KeyPress
        ' Each typed character is overwritten, so typing cannot put free text into ComboBox2. The
        ' value changes only by choosing from the list.
        e.KeyChar = ""
    End Sub


    Private Sub Frm_Ep_Bime_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Both checks run in turn, so when both boxes are enabled TextBoxX20 ends up with the
        ' focus.
        If TextBoxX18.Enabled = True Then TextBoxX18.Focus()
        If TextBoxX20.Enabled = True Then TextBoxX20.Focus()
        If ComboBox2.SelectedIndex = 2 Then
        End If

    End Sub


    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ComboBox2.SelectedIndexChanged
        ' While the list is open, the change is left to ComboBox2_DropDownClosed. Otherwise that
        ' handler is called here directly, so keyboard changes take the same path as closing the
        ' list.
        If ComboBox2.DroppedDown = True Then Exit Sub
        ComboBox2_DropDownClosed(Me, e)
    End Sub

    Private Sub ToolStripButton30_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton30.Click
        Close()
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton11.Click
        Close()
    End Sub


    Private Sub CheckBox50_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles CheckBox50.KeyDown
        ' Focus order for the ejtemai tab checkboxes: CheckBox500, CheckBox50, CheckBox5. Left
        ' moves forward and Right moves back.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Then CheckBox500.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Then CheckBox5.Focus()
    End Sub

    Private Sub CheckBox500_PreviewKeyDown(ByVal sender As Object, ByVal e As PreviewKeyDownEventArgs) Handles CheckBox500.PreviewKeyDown
        ' CheckBox500 uses PreviewKeyDown instead of KeyDown. Up goes back to TextBox15, the key
        ' box above it.
        If e.KeyCode = Keys.Up Then TextBox15.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.Left Then CheckBox50.Focus()
    End Sub

    Private Sub PanelEx1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PanelEx1.Click

    End Sub

    Private Sub Co1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Co1.KeyDown
        ' Enter moves through Co1, Co2 and Co3, then to ToolStripButton12 in BindingNavigator4,
        ' the same exit as CheckBox5.
        If e.KeyCode = Keys.Enter Then Me.Co2.Focus()
    End Sub

    Private Sub Co2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Co2.KeyDown
        If e.KeyCode = Keys.Enter Then Me.Co3.Focus()
    End Sub

    Private Sub Co3_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Co3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.BindingNavigator4
            Me.ToolStripButton12.Select()
        End If
    End Sub

End Class
