' Controls editing and keyboard movement in the DataGridView1 grid of Frm_KososoiyatAvamel.
' Whenever the current cell changes in edit mode (SaveToolStripButton enabled), CurrentCellChanged
' looks up monthly records from the row's year and month onward. It then either locks every column
' or opens a fixed set of columns for typing or combo selection. KeyDown reads column 2's EditType
' as the row-locked flag: only when it is not NoEdit can Backspace clear picker cells and F1 or
' Enter open F1_Frm_Entekhab, with Noe choosing the list, followed by endedite(). Enter also moves
' the cursor across visible columns and wraps to column 2 of the next row.
Imports System.Data.SqlClient
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every cell move, so the edit settings follow the current row. With the save button
    ''' disabled the whole grid becomes read-only; otherwise the lookup decides between a fully
    ''' locked row and a partly editable one. Any exception, such as a missing current row or a null
    ''' cell, is caught with no action and leaves the previous settings in place.
    ''' </summary>
    Private Sub DataGridView1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.CurrentCellChanged
        Try
            If SaveToolStripButton.Enabled = True Then
                ' Starts empty, so a row whose column 2 or column 19 is not positive falls through
                ' to the editable branch below.
                Dim DTvazeat As New DataTable
                If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) > 0 Then
                    ' Matches rows of p_Ev_Etelaate_Mahane with sabt '1', the code_estakhdam from
                    ' te1, and the same code_a, code_sh, code_b, code_da and code_dy values. A row
                    ' also qualifies if it is in a later year, or in the same year at or after the
                    ' month that DateFunction.set_name_mahindex derives from column 3. For
                    ' example, with Y in column 2 and a month index of 5, rows for year Y from
                    ' month 5 on and rows for any year above Y count. Single quotes in the code
                    ' values are doubled before they go into the SQL text.
                    DTvazeat = objDbfunctions.FunQry("select sal_jari,mah_jari from p_Ev_Etelaate_Mahane where sabt='1' and ((sal_jari='" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "' and mah_jari>='" & Val(DateFunction.set_name_mahindex(DataGridView1.CurrentRow.Cells(3).Value.ToString())) & "')or sal_jari>'" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & "') and   code_estakhdam='" & Val(te1.Text) & "'  and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                End If
                ' Any matching record locks the row: AllowEdit stays True but all 21 columns
                ' become NoEdit. Column 2 being NoEdit is what KeyDown tests before clearing cells
                ' or opening pickers.
                If DTvazeat.Rows.Count > 0 Then
                    DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(2).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(3).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(4).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(5).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(6).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(7).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(8).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(9).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(10).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(11).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(12).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(13).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(14).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(15).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(16).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(17).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(18).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(19).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(20).EditType = Janus.Windows.GridEX.EditType.NoEdit
                Else
                    ' No matching record: columns 2, 4 and 6 accept typing. Columns 3, 5, 7 and 8
                    ' stay NoEdit because they are filled through the F1_Frm_Entekhab picker and
                    ' cleared with Backspace in KeyDown.
                    DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                    DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(2).EditType = Janus.Windows.GridEX.EditType.Default
                    DataGridView1.RootTable.Columns(3).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(4).EditType = Janus.Windows.GridEX.EditType.Default
                    DataGridView1.RootTable.Columns(5).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(6).EditType = Janus.Windows.GridEX.EditType.Default
                    DataGridView1.RootTable.Columns(7).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(8).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    ' Rows whose column 0 holds this fixed text keep columns 9 to 15 read-only;
                    ' every other row gets combo editors there.
                    If DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim = "کارکرد موثر" Then
                        DataGridView1.RootTable.Columns(9).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        DataGridView1.RootTable.Columns(10).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        DataGridView1.RootTable.Columns(11).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        DataGridView1.RootTable.Columns(12).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        DataGridView1.RootTable.Columns(13).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        DataGridView1.RootTable.Columns(14).EditType = Janus.Windows.GridEX.EditType.NoEdit
                        DataGridView1.RootTable.Columns(15).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    Else
                        DataGridView1.RootTable.Columns(9).EditType = Janus.Windows.GridEX.EditType.Combo
                        DataGridView1.RootTable.Columns(10).EditType = Janus.Windows.GridEX.EditType.Combo
                        DataGridView1.RootTable.Columns(11).EditType = Janus.Windows.GridEX.EditType.Combo
                        DataGridView1.RootTable.Columns(12).EditType = Janus.Windows.GridEX.EditType.Combo
                        DataGridView1.RootTable.Columns(13).EditType = Janus.Windows.GridEX.EditType.Combo
                        DataGridView1.RootTable.Columns(14).EditType = Janus.Windows.GridEX.EditType.Combo
                        DataGridView1.RootTable.Columns(15).EditType = Janus.Windows.GridEX.EditType.Combo
                    End If
                    ' Columns 16 to 20 are never typed into; column 17 is filled through the
                    ' account selection forms that KeyDown opens.
                    DataGridView1.RootTable.Columns(16).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(17).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(18).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(19).EditType = Janus.Windows.GridEX.EditType.NoEdit
                    DataGridView1.RootTable.Columns(20).EditType = Janus.Windows.GridEX.EditType.NoEdit
                End If
            Else
                ' Outside edit mode the grid as a whole refuses edits, whatever the column
                ' settings are.
                DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Handles three keys. Backspace clears a picker-filled cell, F1 opens the picker for the
    ''' current column, and Enter moves to the next cell and opens a picker if the new cell is
    ''' empty. The Backspace part runs inside its own Try, while the F1 part is outside any Try, so
    ''' an exception there reaches the caller.
    ''' </summary>
    Private Sub DataGridView1_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Clears only columns 3, 5, 7 and 8, which are NoEdit and so cannot be emptied by
            ' typing. It does so only on rows that CurrentCellChanged left unlocked.
            If ((SaveToolStripButton.Enabled = True) And (DataGridView1.CurrentColumn.Index = 3 Or DataGridView1.CurrentColumn.Index = 5 Or DataGridView1.CurrentColumn.Index = 7 Or DataGridView1.CurrentColumn.Index = 8)) And e.KeyCode = Keys.Back And (DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit) Then
                DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value = ""
            End If
        Catch ex As Exception

        End Try
        If SaveToolStripButton.Enabled = True And e.KeyCode = Keys.F1 Then
            ' Noe tells F1_Frm_Entekhab which list to show: 1 for columns 3, 5 and 7; 2 for column
            ' 8 when Combobox_fensaro1 is at index 0; and 3 or 4 for column 8 depending on the row
            ' type in column 1.
            If (DataGridView1.CurrentColumn.Index = 3 Or DataGridView1.CurrentColumn.Index = 5 Or DataGridView1.CurrentColumn.Index = 7) And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit Then
                ' Each picker branch sets Noe before ShowDialog, then calls endedite() and leaves
                ' the handler at once.
                F1_Frm_Entekhab.Noe = 1
                F1_Frm_Entekhab.ShowDialog()
                endedite()
                Exit Sub
            ElseIf DataGridView1.CurrentColumn.Index = 8 And Combobox_fensaro1.SelectedIndex = 0 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit Then
                F1_Frm_Entekhab.Noe = 2
                F1_Frm_Entekhab.ShowDialog()
                endedite()
                Exit Sub
            ElseIf DataGridView1.CurrentColumn.Index = 8 And Combobox_fensaro1.SelectedIndex <> 0 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit Then
                ' When Combobox_fensaro1 is not at index 0, a row whose column 1 matches neither
                ' of the two compared texts gets no picker.
                If DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim = "حکمی" Then
                    F1_Frm_Entekhab.Noe = 3
                    F1_Frm_Entekhab.ShowDialog()
                    endedite()
                    Exit Sub
                ElseIf DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim = "محاسباتی" And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit Then
                    F1_Frm_Entekhab.Noe = 4
                    F1_Frm_Entekhab.ShowDialog()
                    endedite()
                    Exit Sub

                End If
            ElseIf DataGridView1.CurrentColumn.Index = 17 And DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim <> "کارکرد موثر" Then
                ' Column 17 uses Form_entakhab_hasab_asli_vabaste12 and passes it this form's name
                ' through active_form. It is skipped on rows whose column 0 holds the text that
                ' also locks columns 9 to 15. This branch does not test column 2's EditType, so it
                ' also opens on locked rows. The dialog is disposed after it closes.
                Form_entakhab_hasab_asli_vabaste12.active_form = "Frm_KososoiyatAvamel"
                Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                Form_entakhab_hasab_asli_vabaste12.Dispose()
            End If
        End If

        If e.KeyCode = Keys.Return Then
            Try
                Dim i As Integer
                i = 0
                ' Marks the key as handled so the grid does not also apply its own Enter movement.
                e.Handled = True
                If DataGridView1.CurrentColumn.Index <> 17 Then
                    ' With Combobox_fensaro1 at index 0, Enter on column 8 goes straight to column
                    ' 2 of the next row and skips columns 9 to 17.
                    If Combobox_fensaro1.SelectedIndex = 0 And DataGridView1.CurrentColumn.Index = 8 Then
                        DataGridView1.Row = DataGridView1.Row + 1
                        DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(2)
                    Else
                        ' Scans the columns after the current one, up to column 18, and stops at
                        ' the first visible one. If none is visible the cursor stays put, and from
                        ' column 18 or beyond the loop body never runs.
                        For i = DataGridView1.CurrentColumn.Index To 17 Step 1
                            If DataGridView1.RootTable.Columns(i + 1).Visible = True Then
                                DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(i + 1)
                                Exit For
                            End If
                        Next
                    End If
                Else
                    ' Enter on column 17 wraps to column 2 of the next row.
                    DataGridView1.Row = DataGridView1.Row + 1
                    DataGridView1.CurrentColumn = DataGridView1.RootTable.Columns(2)
                End If
                If SaveToolStripButton.Enabled = True Then
                    ' After the move, an empty cell in column 3, 5 or 7 opens the Noe 1 picker
                    ' only if the cell to its left (column 2, 4 or 6) holds a value above 1000.
                    ' For example, 999 in column 4 lets Enter pass over an empty column 5 with no
                    ' dialog. A cell that already has a value never triggers a picker on this
                    ' path.
                    If ((DataGridView1.CurrentColumn.Index = 3 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit And Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 1000) Or (DataGridView1.CurrentColumn.Index = 5 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 1000) Or (DataGridView1.CurrentColumn.Index = 7 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000)) And DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value.ToString.Trim = "" Then
                        F1_Frm_Entekhab.Noe = 1
                        F1_Frm_Entekhab.ShowDialog()
                        endedite()
                        Exit Sub
                    ElseIf DataGridView1.CurrentColumn.Index = 8 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit And Combobox_fensaro1.SelectedIndex = 0 And DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value.ToString.Trim = "" Then
                        F1_Frm_Entekhab.Noe = 2
                        F1_Frm_Entekhab.ShowDialog()
                        endedite()
                        Exit Sub
                    ElseIf DataGridView1.CurrentColumn.Index = 8 And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit And Combobox_fensaro1.SelectedIndex <> 0 And DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value.ToString.Trim = "" Then
                        If DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim = "حکمی" Then
                            F1_Frm_Entekhab.Noe = 3
                            F1_Frm_Entekhab.ShowDialog()
                            endedite()
                            Exit Sub
                        ElseIf DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim = "محاسباتی" And DataGridView1.RootTable.Columns(2).EditType <> Janus.Windows.GridEX.EditType.NoEdit And DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value.ToString.Trim = "" Then
                            F1_Frm_Entekhab.Noe = 4
                            F1_Frm_Entekhab.ShowDialog()
                            endedite()
                            Exit Sub
                        End If
                    ElseIf DataGridView1.CurrentColumn.Index = 17 And DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim <> "کارکرد موثر" And DataGridView1.CurrentRow.Cells(DataGridView1.CurrentColumn.Index).Value.ToString.Trim = "" Then
                        ' Enter on an empty column 17 opens Form_entakhab_hasab_asli, not the
                        ' vabaste12 form that F1 opens. This branch also skips the column 2 lock
                        ' check.
                        Form_entakhab_hasab_asli.active_form = "Frm_KososoiyatAvamel"
                        Form_entakhab_hasab_asli.ShowDialog()
                        Form_entakhab_hasab_asli.Dispose()
                    End If
                End If

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub DataGridView1_KeyPress1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress
        Try
            If Asc(e.KeyChar) = 13 Then


            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
