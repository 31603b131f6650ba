' Drives keyboard navigation, input filtering and the header selectors for a two-grid data-entry
' form. The flow runs from year box t3 to month combo c1, then combo c2, then cell (1,7) of
' DataGridView1. Inside the grid, KeyDown saves the current row and column into the shared fields
' rdif and soton, and KeyUp reads them to move on Enter or restore the cell. EditingControlShowing
' attaches validatecell and Control_KeyUp to each cell editor. Changing c1 clears both grids, and
' changing c2 rebuilds the data through add_avamel_toDG.
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Right Then
                Try
                    ' Only cells in rows 0–1 and columns 0–4 send Right to t6. For example, row 0
                    ' column 6 exits here and the grid moves normally.
                    If DataGridView1.CurrentCell.RowIndex > 1 Or DataGridView1.CurrentCell.ColumnIndex > 4 Then Exit Sub
                Catch ex As Exception
                End Try
                Try
                    DataGridView1.CurrentCell.Selected = False
                Catch ex As Exception
                End Try
                Try
                    DataGridView1.CurrentCell = Nothing
                Catch ex As Exception
                End Try
                e.Handled = True
                t6.Focus()
                Exit Sub
            End If
            ' KeyUp restores the saved cell only when insel is -1, so after this assignment that
            ' branch runs only if insel changes before KeyUp.
            insel = 1
            Try
                ' These saved values are read by KeyUp after the grid's own key processing. If
                ' there is no current cell, they keep their previous values.
                rdif = DataGridView1.CurrentCell.RowIndex
                soton = DataGridView1.CurrentCell.ColumnIndex
            Catch ex As Exception
            End Try
            If e.KeyCode = Keys.Enter Then
                Try
                    If RadioButton1.Checked = True Then
                        If DataGridView1.CurrentCell.ColumnIndex <> DataGridView1.Columns.Count - 1 Then
                            db_show = False
                        Else
                            db_show = True
                        End If
                        ' Marking Enter handled stops the grid's default move down one row, so
                        ' KeyUp alone chooses the next cell.
                        e.Handled = True
                        Try
                            ' Rows alternate the selection colour by parity: odd rows get White
                            ' and even rows get WhiteSmoke. KeyUp then sets it back to
                            ' LightSkyBlue.
                            If DataGridView1.CurrentCell.RowIndex Mod 2 <> 0 Then
                                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                            Else
                                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
                            End If
                        Catch ex As Exception
                        End Try
                    End If
                Catch ex As Exception
                End Try
            Else
                ' Any key other than Enter leaves db_show True. With Enter, db_show is True only
                ' on the last column.
                db_show = True
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' On Enter with RadioButton1 checked, moves one column right in the saved row. From the last
    ''' column it wraps to column 7 of the next row, or two rows down when noe is "M" and the row is
    ''' even. Example: rdif=2 on the last column with noe="M" lands on row 4, column 7.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If RadioButton1.Checked = True Then
                    ' rdif is -1 when no KeyDown recorded a position or c2 just moved focus here,
                    ' and then no move happens.
                    If rdif > -1 Then
                        If soton < DataGridView1.Columns.Count - 1 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(rdif).Cells(soton + 1)
                        Else
                            Try
                                If noe = "M" And DataGridView1.CurrentCell.RowIndex Mod 2 <> 1 Then
                                    DataGridView1.CurrentCell = DataGridView1.Rows(rdif + 2).Cells(7)
                                Else
                                    DataGridView1.CurrentCell = DataGridView1.Rows(rdif + 1).Cells(7)
                                End If
                            Catch ex As Exception
                            End Try
                        End If
                    End If
                End If
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            End If
            ' Puts the selection back at the position KeyDown saved, undoing any move the grid
            ' made.
            If insel = -1 Then
                Try
                    DataGridView1.CurrentCell = DataGridView1.Rows(rdif).Cells(soton)
                Catch ex As Exception
                End Try
            End If
            ' Clearing rdif keeps a later KeyUp without a fresh KeyDown from reusing an old
            ' position.
            rdif = -1
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Filters keystrokes in a cell editor. Enter (13), Backspace (8) and digits pass. Column 14
    ''' also accepts ".", and every other key is swallowed by setting Handled. For example, "."
    ''' passes in column 14 but not in column 3.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim namotabar As Integer
        If Asc(e.KeyChar) = 13 OrElse Asc(e.KeyChar) = 8 OrElse IsNumeric(e.KeyChar) = True Then
            namotabar = 0
        Else
            namotabar = 1
        End If

        If namotabar <> 0 Then
            If DataGridView1.CurrentCell.ColumnIndex = 14 Then
                If e.KeyChar <> "." Then
                    e.Handled = True
                End If
            Else
                e.Handled = True
            End If
        End If

    End Sub


    ''' <summary>
    ''' Handling DataError stops the grid's default error dialog. The cell that failed is reset to
    ''' 0, and any failure doing so is ignored.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            DataGridView1.CurrentCell.Value = 0
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TextboxX_fensaro2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaro2.Enter
        ' Focus goes straight back to the grid, so the floating box only displays a value and
        ' never keeps focus.
        Me.ActiveControl = DataGridView1
    End Sub
    ''' <summary>
    ''' When nomayeshmab is True, shows TextboxX_fensaro2 190 left and 60 above the current cell's
    ''' screen position. It holds Val of the text being typed, so "12ab" shows 12.
    ''' </summary>
    Private Sub Control_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        If nomayeshmab = True Then
            TextboxX_fensaro2.Visible = True
            Dim outputLocation As Point = DataGridView1.PointToScreen(DataGridView1.GetCellDisplayRectangle(DataGridView1.CurrentCell.ColumnIndex, DataGridView1.CurrentCell.RowIndex, False).Location)
            TextboxX_fensaro2.BackColor = Color.LightYellow
            TextboxX_fensaro2.Location = New Point(outputLocation.X - 190, outputLocation.Y - 60)
            TextboxX_fensaro2.Text = Val(DataGridView1.CurrentCell.EditedFormattedValue.ToString.Trim)
        End If
    End Sub
    ''' <summary>
    ''' The grid reuses editor controls across cells, so handlers are removed before being added to
    ''' keep a single subscription. Column 0 editors lose the keystroke filter.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        Try
            If DataGridView1.CurrentCell.ColumnIndex > 0 Then
                RemoveHandler e.Control.KeyPress, AddressOf validatecell
                RemoveHandler e.Control.KeyPress, AddressOf validatecell
                AddHandler e.Control.KeyPress, AddressOf validatecell
                RemoveHandler e.Control.KeyUp, AddressOf Control_KeyUp
                RemoveHandler e.Control.KeyUp, AddressOf Control_KeyUp
                AddHandler e.Control.KeyUp, AddressOf Control_KeyUp

            Else
                RemoveHandler e.Control.KeyPress, AddressOf validatecell
                RemoveHandler e.Control.KeyPress, AddressOf validatecell
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' A month change ticks CheckBox1 and empties both grids, including their columns, so the data
    ''' must be rebuilt.
    ''' </summary>
    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged
        Try
            CheckBox1.Checked = True
            DataGridView1.Rows.Clear()
        Catch ex As Exception
        End Try
        Try
            DataGridView1.Columns.Clear()
            DataGridView2.Columns.Clear()
        Catch ex As Exception
        End Try
        ' DateH is read as year in characters 0–3 and month in 5–6. And binds tighter than Or, so
        ' the check box shows for a later year, or the same year with the chosen month at or after
        ' DateH's month. Example: with DateH "1402/05/..", year 1402 and month index 4 (month 5)
        ' show it, but index 3 hides it.
        If Val(t3.Text) = Val(DateH.Substring(0, 4)) And c1.SelectedIndex + 1 >= Val(DateH.Substring(5, 2)) Or Val(t3.Text) > Val(DateH.Substring(0, 4)) Then
            CheckBox1.Visible = True
        Else
            CheckBox1.Visible = False
        End If
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Entering the last column scrolls DataGridView1 90 pixels right and copies that
            ' offset to DataGridView2, so the two grids stay aligned.
            If DataGridView1.CurrentCell.ColumnIndex = DataGridView1.ColumnCount - 1 Then
                DataGridView1.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset + 90
                DataGridView2.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
            End If
        Catch ex As Exception
        End Try
        Try
            ' A True in column 11 makes the whole grid read-only. Otherwise only columns above 12
            ' can be edited, and the current column's ReadOnly is reset on every cell entry.
            If DataGridView1.CurrentRow.Cells(11).Value = True Then
                DataGridView1.ReadOnly = True
            Else
                DataGridView1.ReadOnly = False
            End If
            If DataGridView1.ReadOnly = False And DataGridView1.CurrentCell.ColumnIndex > 12 Then
                DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).ReadOnly = False
            Else
                DataGridView1.Columns(DataGridView1.CurrentCell.ColumnIndex).ReadOnly = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Years below 1300 show an error message and keep focus on t3. Any other value moves
            ' on to c1.
            If Val(t3.Text) < 1300 Then
                Pmsgbox.ShowMessage(1, "لطفا سال جاری را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t3.Focus()
            Else
                c1.Focus()
            End If
        End If
    End Sub

    Private Sub c1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        ' Right goes back toward t3, and Enter or Left goes forward to c2. Handled stops the combo
        ' from acting on the key itself.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            c2.Focus()
        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.ActiveControl = DataGridView1
            Try
                ' Starts editing at row 1, column 7. Setting rdif to -1 keeps the Enter's KeyUp,
                ' which now reaches the grid, from moving the cell again.
                DataGridView1.CurrentCell = DataGridView1.Rows(1).Cells(7)
                rdif = -1
            Catch ex As Exception
            End Try
        End If

    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        Try

        ' Rebuilds the grid for the new selection, and any exception is ignored.
        add_avamel_toDG()
        Catch ex As Exception
        End Try
    End Sub

End Class
