' These are the grid event handlers of a purchase-request style form. Entering a cell looks up
' g_anbar2 and groh_kala to decide which columns of DataGridView1 may be edited and whether the
' quantity is forced to 1. Pressing a key in the grid drives data entry. Enter checks the current
' cell, then calls sabt2 and insert2. F1 opens a picker dialog whose choice comes back through the
' shared set_data fields and is copied into hidden cells of the row. F2, F4, F5, F6 and F8 run the
' form's other commands. The fields i, j and k carry the current position out to other routines.
Imports calriro
Partial Public Class Form_DarkhastKharid1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time a cell gains focus. It holds two independent Try blocks, so if one lookup
    ''' fails, for example because the current row's cell value is Nothing and ToString throws, the
    ''' other still runs and entermoshakhasat is still called.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            Dim dt As New DataTable
            ' Val turns the cell text into a number before it is put in the SQL, so "12abc"
            ' becomes 12 and an empty string becomes 0. The row is matched on that value, the
            ' fiscal code codesalmali and the number typed in t1.
            dt = objDbfunctions.FunQry("select * from g_anbar2 where rKh='" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and salmaliKh='" & codesalmali & "' and code_gKh='" & Val(t1.Text) & "' ", _
            ClsFunction.DataType.DataTable)
            ' Any matching g_anbar2 row locks the whole grid, so the current row can no longer be
            ' edited from this form.
            If dt.Rows.Count > 0 Then
                DataGridView1.ReadOnly = True
            Else

                ' A nonzero TextBox10 also locks the grid even when no g_anbar2 row exists.
                If Val(TextBox10.Text) <> 0 Then
                    DataGridView1.ReadOnly = True

                Else
                    ' Otherwise the grid is opened for editing but columns 0, 2 and 6 stay
                    ' read-only. Since ReadOnly is a grid-wide setting, moving to another row
                    ' recomputes it.
                    DataGridView1.ReadOnly = False
                    DataGridView1.Columns(0).ReadOnly = True
                    DataGridView1.Columns(2).ReadOnly = True
                    DataGridView1.Columns(6).ReadOnly = True
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            Dim dt_amval As New DataTable
            ' Second lookup: the group code in hidden cell 12 is matched against groh_kala rows
            ' flagged amval='1'.
            dt_amval = objDbfunctions.FunQry("select * from groh_kala where code='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' and salmali='" & codesalmali & "' and amval='1' ", _
            ClsFunction.DataType.DataTable)
            If dt_amval.Rows.Count > 0 Then
                ' For a flagged group, column 4 (the count asked for on Enter) is set to 1 and
                ' locked, so such rows always carry a quantity of exactly 1.
                DataGridView1.CurrentRow.Cells(4).Value = 1

                DataGridView1.Columns(4).ReadOnly = True
            Else
                ' In both TextBox10 cases column 4 is made editable again, which clears a lock
                ' left behind by a previously visited flagged row.
                If Val(TextBox10.Text) <> 0 Then
                    DataGridView1.Columns(4).ReadOnly = False
                Else
                    DataGridView1.Columns(4).ReadOnly = False
                End If
            End If
        Catch ex As Exception

        End Try
        entermoshakhasat()
    End Sub

    ''' <summary>
    ''' Raised when a typed value cannot be stored in the cell's type. It shows a right-aligned
    ''' message asking for numeric input, and CancelEdit puts back the cell's previous value instead
    ''' of leaving the bad text.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Marks every key press as handled, so no characters can be typed into the editor it is
    ''' attached to.
    ''' </summary>
    Private Sub validatecell(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.Handled = True
    End Sub
    ''' <summary>
    ''' The grid reuses its editing controls across columns, so the KeyPress hook must be attached
    ''' or detached every time an editor is shown.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        ' Columns 7 to 10 receive their values only from the F1 pickers below, so typing into them
        ' is blocked.
        If DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.CurrentCell.ColumnIndex = 8 Or DataGridView1.CurrentCell.ColumnIndex = 9 Or DataGridView1.CurrentCell.ColumnIndex = 10 Then
            ' Removing the handler before adding it keeps exactly one subscription on a reused
            ' editor. Otherwise validatecell would pile up one extra attachment on every visit.
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell

        Else

            ' Other columns detach the handler so that an editor previously used in columns 7 to
            ' 10 accepts typing again.
            RemoveHandler e.Control.KeyPress, AddressOf validatecell

            RemoveHandler e.Control.KeyPress, AddressOf validatecell

        End If

    End Sub
    ''' <summary>
    ''' Keyboard dispatcher for the grid. Every branch is wrapped in one Try, so an exception in any
    ''' called routine ends handling of that key silently.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try


            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    ' Every row gets a white selection background as soon as Enter is pressed in a
                    ' non-empty grid.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    ' i records whether the current cell is on the last row (0) or an earlier row
                    ' (1). With 5 rows, RowCount - 1 = 4, so only row index 4 gives i = 0.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    ' Enter in column 1 runs test_code_kala1 on the code just typed.
                    If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                        test_code_kala1()
                    End If
                    ' A zero or non-numeric count in column 4 stores the cell position in j and k
                    ' and shows an error. The row is still passed to sabt2 and insert2 below.
                    If DataGridView1.CurrentCell.ColumnIndex = 4 AndAlso Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    ' In column 5 the check reads cell 6 rather than the current cell. On zero it
                    ' only records j and k, without a message.
                    If DataGridView1.CurrentCell.ColumnIndex = 5 AndAlso Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If

                    ' sabt2 runs before insert2 on every Enter, whichever column has focus.
                    sabt2()
                    If e.KeyCode <> Keys.Tab Then
                        insert2()

                    End If

                End If
            End If

            ' The F1 pickers work only when the grid has rows and CellEnter has left it editable.
            ' The function keys further down are not subject to this check.
            If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    ' test_NomayeshKala picks which selection dialog to show: the group picker
                    ' when it returns False, the item picker otherwise.
                    If ClsFunction.test_NomayeshKala() = False Then
                        Call Form_entakhab_goroh_kala_a.ShowDialog()
                    Else

                        Call Form_entakhab_kala1.ShowDialog()
                    End If
                End If

                If e.KeyCode = Keys.F1 Then
                    If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        ' set_data is shared with the picker dialog. Zeroing code_g first lets the
                        ' code_g > 0 test below tell a real selection apart from a dialog closed
                        ' without a choice.
                        Dim frm_ent As New Form_entakhab_hasab_pardakht
                        set_data.id_salmali = codesalmali
                        set_data.code_h = ""
                        set_data.name_h = ""
                        set_data.code_v = ""
                        set_data.name_v = ""
                        set_data.code_g = 0
                        set_data.code_k = 0
                        set_data.code_m = 0
                        set_data.code_t1 = 0
                        set_data.code_t2 = 0
                        set_data.code_v1 = 0
                        set_data.code_v2 = 0
                        set_data.code_a = 0
                        set_data.code_da = 0
                        set_data.code_dy = 0
                        set_data.code_sh = 0
                        set_data.code_b = 0
                        ' noe and the extra SQL condition in NoeShart restrict the picker. For
                        ' column 7 only accounts with code_g=8 are offered.
                        frm_ent.noe = 111
                        frm_ent.NoeShart = " and  code_g=8   "
                        frm_ent.ShowDialog()
                        frm_ent.Dispose()
                        ' A selection fills the visible cell with code_h and copies the level
                        ' codes into hidden cells 15 to 21 and 43 to 45 of the row. It is then
                        ' saved and the details are refreshed.
                        If set_data.code_g > 0 Then
                            DataGridView1.CurrentCell.Value = set_data.code_h
                            DataGridView1.CurrentRow.Cells(15).Value = set_data.code_g
                            DataGridView1.CurrentRow.Cells(16).Value = set_data.code_k
                            DataGridView1.CurrentRow.Cells(17).Value = set_data.code_m
                            DataGridView1.CurrentRow.Cells(18).Value = set_data.code_t1
                            DataGridView1.CurrentRow.Cells(19).Value = set_data.code_t2
                            DataGridView1.CurrentRow.Cells(20).Value = set_data.code_v1
                            DataGridView1.CurrentRow.Cells(21).Value = set_data.code_v2

                            DataGridView1.CurrentRow.Cells(43).Value = set_data.code_m1
                            DataGridView1.CurrentRow.Cells(44).Value = set_data.code_m2
                            DataGridView1.CurrentRow.Cells(45).Value = set_data.code_m3
                            sabt2()
                            entermoshakhasat()
                        End If
                    End If
                    ' Column 8 uses the same set_data hand-off with picker mode 112. Its filter
                    ' allows only code_g=1 and code_k=11 with code_m equal to 2 or 3.
                    If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                        Dim frm_ent As New Form_entakhab_hasab_pardakht
                        set_data.id_salmali = codesalmali
                        set_data.code_h = ""
                        set_data.name_h = ""
                        set_data.code_v = ""
                        set_data.name_v = ""
                        set_data.code_g = 0
                        set_data.code_k = 0
                        set_data.code_m = 0
                        set_data.code_t1 = 0
                        set_data.code_t2 = 0
                        set_data.code_v1 = 0
                        set_data.code_v2 = 0
                        set_data.code_a = 0
                        set_data.code_da = 0
                        set_data.code_dy = 0
                        set_data.code_sh = 0
                        set_data.code_b = 0
                        frm_ent.noe = 112
                        frm_ent.NoeShart = " and  code_g=1 and code_k=11 and (code_m=2 or  code_m=3)  "
                        frm_ent.ShowDialog()
                        frm_ent.Dispose()
                        ' Column 8's chosen codes go into cells 22 to 28 and 46 to 48, the block
                        ' that follows column 7's.
                        If set_data.code_g > 0 Then
                            DataGridView1.CurrentCell.Value = set_data.code_h
                            DataGridView1.CurrentRow.Cells(22).Value = set_data.code_g
                            DataGridView1.CurrentRow.Cells(23).Value = set_data.code_k
                            DataGridView1.CurrentRow.Cells(24).Value = set_data.code_m
                            DataGridView1.CurrentRow.Cells(25).Value = set_data.code_t1
                            DataGridView1.CurrentRow.Cells(26).Value = set_data.code_t2
                            DataGridView1.CurrentRow.Cells(27).Value = set_data.code_v1
                            DataGridView1.CurrentRow.Cells(28).Value = set_data.code_v2

                            DataGridView1.CurrentRow.Cells(46).Value = set_data.code_m1
                            DataGridView1.CurrentRow.Cells(47).Value = set_data.code_m2
                            DataGridView1.CurrentRow.Cells(48).Value = set_data.code_m3

                            sabt2()
                            entermoshakhasat()
                        End If
                    End If
                    ' Column 9 opens its picker only when the row's group in cell 12 has an
                    ' amval='1' row in groh_kala. For example, cell 12 holding "25" queries
                    ' code='25'. With no such row, F1 here does nothing.
                    If DataGridView1.CurrentCell.ColumnIndex = 9 Then
                        Dim dt As New DataTable
                        dt = objDbfunctions.FunQry("select code from groh_kala where amval='1'   and code='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            Dim frm_ent As New Form_entakhab_hasab_pardakht
                            set_data.id_salmali = codesalmali
                            set_data.code_h = ""
                            set_data.name_h = ""
                            set_data.code_v = ""
                            set_data.name_v = ""
                            set_data.code_g = 0
                            set_data.code_k = 0
                            set_data.code_m = 0
                            set_data.code_t1 = 0
                            set_data.code_t2 = 0
                            set_data.code_v1 = 0
                            set_data.code_v2 = 0
                            set_data.code_a = 0
                            set_data.code_da = 0
                            set_data.code_dy = 0
                            set_data.code_sh = 0
                            set_data.code_b = 0
                            ' id_chek is reset only for this picker, mode 113.
                            frm_ent.id_chek = 0
                            frm_ent.noe = 113
                            frm_ent.NoeShart = " and  code_g=9   "
                            frm_ent.ShowDialog()
                            frm_ent.Dispose()
                            ' Column 9's chosen codes land in cells 29 to 35 and 49 to 51.
                            If set_data.code_g > 0 Then
                                DataGridView1.CurrentCell.Value = set_data.code_h
                                DataGridView1.CurrentRow.Cells(29).Value = set_data.code_g
                                DataGridView1.CurrentRow.Cells(30).Value = set_data.code_k
                                DataGridView1.CurrentRow.Cells(31).Value = set_data.code_m
                                DataGridView1.CurrentRow.Cells(32).Value = set_data.code_t1
                                DataGridView1.CurrentRow.Cells(33).Value = set_data.code_t2
                                DataGridView1.CurrentRow.Cells(34).Value = set_data.code_v1
                                DataGridView1.CurrentRow.Cells(35).Value = set_data.code_v2

                                DataGridView1.CurrentRow.Cells(49).Value = set_data.code_m1
                                DataGridView1.CurrentRow.Cells(50).Value = set_data.code_m2
                                DataGridView1.CurrentRow.Cells(51).Value = set_data.code_m3
                                sabt2()
                                entermoshakhasat()
                            End If
                        End If

                    End If
                    ' Column 10 repeats the column 9 group check and filter but uses picker mode
                    ' 114. Its codes are stored in cells 36 to 42 and 52 to 54.
                    If DataGridView1.CurrentCell.ColumnIndex = 10 Then
                        Dim dt As New DataTable
                        dt = objDbfunctions.FunQry("select code from groh_kala where amval='1'   and code='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "' and salmali='" & codesalmali & "'", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            Dim frm_ent As New Form_entakhab_hasab_pardakht
                            set_data.id_salmali = codesalmali
                            set_data.code_h = ""
                            set_data.name_h = ""
                            set_data.code_v = ""
                            set_data.name_v = ""
                            set_data.code_g = 0
                            set_data.code_k = 0
                            set_data.code_m = 0
                            set_data.code_t1 = 0
                            set_data.code_t2 = 0
                            set_data.code_v1 = 0
                            set_data.code_v2 = 0
                            set_data.code_a = 0
                            set_data.code_da = 0
                            set_data.code_dy = 0
                            set_data.code_sh = 0
                            set_data.code_b = 0
                            frm_ent.noe = 114
                            frm_ent.NoeShart = " and  code_g=9   "
                            frm_ent.ShowDialog()
                            frm_ent.Dispose()
                            If set_data.code_g > 0 Then
                                DataGridView1.CurrentCell.Value = set_data.code_h
                                DataGridView1.CurrentRow.Cells(36).Value = set_data.code_g
                                DataGridView1.CurrentRow.Cells(37).Value = set_data.code_k
                                DataGridView1.CurrentRow.Cells(38).Value = set_data.code_m
                                DataGridView1.CurrentRow.Cells(39).Value = set_data.code_t1
                                DataGridView1.CurrentRow.Cells(40).Value = set_data.code_t2
                                DataGridView1.CurrentRow.Cells(41).Value = set_data.code_v1
                                DataGridView1.CurrentRow.Cells(42).Value = set_data.code_v2

                                DataGridView1.CurrentRow.Cells(52).Value = set_data.code_m1
                                DataGridView1.CurrentRow.Cells(53).Value = set_data.code_m2
                                DataGridView1.CurrentRow.Cells(54).Value = set_data.code_m3
                                sabt2()
                                entermoshakhasat()
                            End If
                        End If

                    End If

                End If
            End If

            ' The remaining function keys run whatever the grid's read-only state or row count: F4
            ' sabt_a, F5 del, F2 ne, F8 b_sabt, F6 print.
            If e.KeyCode = Keys.F4 Then
                Call sabt_a()
            End If
            If e.KeyCode = Keys.F5 Then
                del()
            End If
            If e.KeyCode = Keys.F2 Then
                Call ne()
            End If
            If e.KeyCode = Keys.F8 Then
                Call b_sabt()
            End If
            If e.KeyCode = Keys.F6 Then
                Call print()
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
