' Loads the row picked in a grid into the form's edit controls and moves focus between controls
' from the keyboard. Clicking a cell or releasing a key in DataGridView2 runs dg_select, which
' reads which tab of TabControl2 is active and queries p_av_moarefi_taahodat, p_estekhdam or
' p_av_taahodat_khososiat again. Each query uses the row's key plus the set_data code_a, code_sh,
' code_b, code_da and code_dy filters. If the row is found, the controls are filled; if not, an
' error is shown and the matching reset routine runs. Double-clicking the row already loaded runs
' sabt_jozi_1, which either saves through sabt_taahodat or switches to TabItem2.
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Up goes to TextBoxX3 when it is enabled; otherwise the key is marked handled and focus goes
    ''' to ComboBox6.
    ''' </summary>
    Private Sub TextBoxX9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX9.KeyDown
        If e.KeyCode = Keys.Up Then
            If TextBoxX3.Enabled = True Then
                TextBoxX3.Focus()
            Else
                e.Handled = True
                ComboBox6.Focus()
            End If

        End If

        ' Enter or Down moves focus to ButtonX4 before the F1 check below, so the dialog can open
        ' after focus has already left this box.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            ButtonX4.Focus()
        End If
        ' F1 always opens the lookup dialog, and so do Enter or Down when the trimmed text is
        ' empty. frm_name is set before ShowDialog, and the form is disposed once the dialog
        ' closes.
        If e.KeyCode = Keys.F1 Or (((e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down)) And Trim(TextBoxX9.Text) = "") Then
            F1_Frm_Sazeman.frm_name = "form_av_taahodat"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If

    End Sub

    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If DataGridView2.SelectedRows.Count = 0 Then
                Else
                    ' Checks the sabt flag of the record named in TextBox2.Tag. When
                    ' editToolStripButton is disabled and that flag is False, the method exits and
                    ' the current record stays loaded. If no row matches, for example when the Tag
                    ' is empty, loading continues.
                    dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_taahodat where name_taahodat=N'" + Trim(TextBox2.Tag).Replace("'", "''") + "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        If editToolStripButton.Enabled = False Then
                            If dt.Rows(0).Item(0) = False Then Exit Sub
                        End If
                    End If

                    ' Reads the clicked row again by its name, so a row deleted elsewhere is
                    ' caught before any control is filled.
                    dt = objDbfunctions.FunQry("select sabt,AzHesabShaks from p_av_moarefi_taahodat where name_taahodat = N'" + Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString).Replace("'", "''") + "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Call Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        reset_taahodat()
                        Exit Sub
                    End If

                    ' Ch1 takes AzHesabShaks from the database result, not from a grid column.
                    Ch1.Checked = dt.Rows(0).Item("AzHesabShaks")

                    TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    ' The Tag keeps the loaded name. The sabt check above and the double-click
                    ' guard both compare against it.
                    TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    ComboBox6.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                    TextBoxX3.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
                    TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    ' Val turns a non-numeric cell into a number: "12abc" gives 12 and "abc" gives
                    ' 0.
                    TextBoxX9.Text = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)

                    TextBoxX5.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    TextBoxX7.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    Try

                        ' Columns 6 to 15 fill the code_ fields in order. A cell whose Value is
                        ' Nothing throws on ToString, and the empty Catch swallows it. The codes
                        ' read before that cell are updated; the rest keep their previous values.
                        code_g = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
                        code_k = Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)
                        code_m = Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)
                        code_t = Val(DataGridView2.CurrentRow.Cells(9).Value.ToString)
                        code_t2 = Val(DataGridView2.CurrentRow.Cells(10).Value.ToString)
                        code_v1 = Val(DataGridView2.CurrentRow.Cells(11).Value.ToString)
                        code_v2 = Val(DataGridView2.CurrentRow.Cells(12).Value.ToString)
                        code_m1 = Val(DataGridView2.CurrentRow.Cells(13).Value.ToString)
                        code_m2 = Val(DataGridView2.CurrentRow.Cells(14).Value.ToString)
                        code_m3 = Val(DataGridView2.CurrentRow.Cells(15).Value.ToString)

                    Catch ex As Exception

                    End Try

                    ' TextboxX_chekadAll2 is cleared before set_sabt_taahodat runs for the newly
                    ' loaded record.
                    TextboxX_chekadAll2.Clear()
                    set_sabt_taahodat()

                End If
            Case "TabItem2"
                If DataGridView3.SelectedRows.Count = 0 Then
                Else
                    ' The key goes through Val, so a non-numeric cell is looked up as 0.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Call Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        reset_estekhdam()
                        Exit Sub
                    End If


                    ' TextBoxX7 gets the name held in TextBoxX5, which the TabItem1 branch filled.
                    TextBoxX7.Text = Trim(TextBoxX5.Text)
                    Try

                        TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)

                    Catch ex As Exception

                    End Try

                End If
            Case "TabItem3"
                ' Nothing is loaded while TextboxX_chekadAll1 is disabled. The lookup sits inside
                ' Try, so a missing current row is silently ignored.
                If TextboxX_chekadAll1.Enabled = False Then Exit Sub

                Try
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_taahodat_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells(10).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Call Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        reset_khososiat()
                        Exit Sub
                    End If
                    TextboxX_chekadAll1.Text = Trim(DataGridView4.CurrentRow.Cells(10).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True


                Catch ex As Exception

                End Try

        End Select
    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick

        dg_select()

    End Sub

    ''' <summary>
    ''' The handler runs on KeyUp, so moving through the grid with the arrow keys reloads each row.
    ''' Right also moves focus to TextBox3.
    ''' </summary>
    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then TextBox3.Focus()
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
        Try
            ' Acts only on the row dg_select loaded, which is the one whose name equals the Tag.
            ' If reading the cell throws, the empty Catch lets control fall through to
            ' sabt_jozi_1.
            If Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) <> Trim(TextBox2.Tag) Then Exit Sub
        Catch ex As Exception

        End Try
        sabt_jozi_1()

    End Sub
    ''' <summary>
    ''' In save mode, TextBox3 and ComboBox3 are cleared only when sabt_taahodat returns True.
    ''' Otherwise a selected row is required before switching to TabItem2.
    ''' </summary>
    Private Sub sabt_jozi_1()
        If SaveToolStripButton.Enabled = True Then

            If sabt_taahodat() Then TextBox3.Clear() : ComboBox3.SelectedItem = Nothing
        Else
            If DataGridView2.SelectedRows.Count = 0 Then
                Call Pmsgbox.ShowMessage(1, "لطفا تعهدات را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
                Me.ActiveControl = DataGridView2
                Exit Sub

            End If
            ' allow_tabChenge is raised just for this assignment and lowered straight after, so it
            ' is True only during this switch made by code.
            allow_tabChenge = True
            TabControl2.SelectedTab = TabItem2
            allow_tabChenge = False

        End If
    End Sub

End Class
