' Handles key presses in the form's grid. Enter checks the current cell for required values, calls
' sabt2, and on the last row's column 19 with a complete row hands off to insert2. F1 opens a
' picker dialog chosen by the current column; for columns 16 to 19 it passes a filter and receives
' results through the shared set_data object, then copies them into that row's block of code
' columns. F2, F4, F5, F6 and F8 run form-level commands. The handler works with the class fields
' rr, i, j and k, which it sets here and the other methods of the class can read.
Imports calriro
Partial Public Class Form_SoratjalaseTahvil
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every exception in this handler lands in the Catch, which shows its message. An error on
    ''' any check therefore ends the whole key press, and the function-key calls further down are
    ''' skipped too.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' rr is reset to 0 on every key press, so it only holds a row index after an Enter on
            ' a grid that has rows.
            rr = 0
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    rr = DataGridView1.CurrentCell.RowIndex
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    ' i becomes 0 when the cursor is on the grid's last row and 1 on any earlier
                    ' row.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then

                        i = 0
                    Else
                        i = 1
                    End If
                    ' Enter on column 3 runs test_code_kala1 before the required-value checks
                    ' below.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then

                        Call test_code_kala1()
                    End If
                    ' VB's And evaluates both operands, so Cells(10).Value.ToString runs even when
                    ' the cursor is on another column. A Nothing value in that cell therefore
                    ' throws and goes to the Catch. The same holds for the checks on columns 5, 7
                    ' and 11.
                    If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                        ' j and k record the row and column of the cell found empty. The error
                        ' message asks for the quantity, and Val treats blank or non-numeric text
                        ' as 0, so "" or "abc" both count as missing.
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    ' Columns 5 and 7 both show the same message asking for an account code when
                    ' their value is zero.
                    If DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    ' On column 11 the test reads cell 12, not 11. It records the position in j
                    ' and k but shows no message.
                    If DataGridView1.CurrentCell.ColumnIndex = 11 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If
                    ' sabt2 runs after every Enter on a non-empty grid, whether or not any check
                    ' above failed.
                    Call sabt2()
                    If e.KeyCode <> Keys.Tab Then

                        ' Both alternatives require the last row, Val(TextBox10.Text) = 0,
                        ' non-blank cells 3, 5 and 9, and non-zero cells 10, 11 and 12. The second
                        ' also needs cell 13 to be non-zero. Example: on the last row with
                        ' TextBox10 blank, codes in 3, 5 and 9, and 2, 1 and 5 in cells 10 to 12,
                        ' Enter on column 19 inserts the row.
                        If DataGridView1.CurrentCell.ColumnIndex = 19 And ((Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0) Or (Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) <> 0)) Then
                            ' Setting Handled stops the grid's own Enter handling, and Exit Sub
                            ' skips the F1 and function-key sections for this press.
                            e.Handled = True
                            Call insert2()
                            Exit Sub
                        End If
                    End If
                End If
            End If
            ' Picker dialogs open only when the grid has rows and is editable. The F2 to F8
            ' commands further down are outside this check.
            If DataGridView1.Rows.Count > 0 And (Not DataGridView1.ReadOnly) Then

                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 Then
                    ' Cell 32 is filled from set_data.code_v1 when an entry is picked for column
                    ' 16. While it is non-zero, F1 on column 3 opens no dialog.
                    If Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) = 0 Then
                        ' The result of ClsFunction.test_NomayeshKala decides which of the two
                        ' selection forms is shown.
                        If ClsFunction.test_NomayeshKala() = False Then
                            Form_entakhab_goroh_kala_a.ShowDialog()
                        Else
                            Form_entakhab_kala1.ShowDialog()
                        End If
                    End If
                End If
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    Form_entakhab_DarkhatKar.ShowDialog()

                End If
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 5 Then
                    ' The same account picker serves columns 5 and 7 and is told which one through
                    ' noe: 10 for column 5, 20 for column 7.
                    Form_entakhab_hasab_a.noe = 10
                    Form_entakhab_hasab_a.ShowDialog()

                End If
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 7 Then
                    Form_entakhab_hasab_a.noe = 20
                    Form_entakhab_hasab_a.ShowDialog()

                End If
                If e.KeyCode = Keys.F1 And (DataGridView1.CurrentCell.ColumnIndex = 16 Or DataGridView1.CurrentCell.ColumnIndex = 17 Or DataGridView1.CurrentCell.ColumnIndex = 18 Or DataGridView1.CurrentCell.ColumnIndex = 19) Then
                    ' A new picker instance is created for each F1 press and disposed at the end
                    ' of this block.
                    Dim fr_e = New Form_entakhab_hasab_asli_vabaste12
                    Dim dt As New DataTable
                    If DataGridView1.CurrentCell.ColumnIndex = 18 Then
                        ' For columns 18 and 19, the defaults row for the current fiscal-year code
                        ' is read from pish_farz using r = the column number. Single quotes in
                        ' codesalmali are doubled so the SQL literal stays intact. For columns 16
                        ' and 17, dt stays empty and no filter is built.
                        dt = objDbfunctions.FunQry("SELECT * FROM   pish_farz where salmali='" & Replace(codesalmali, "'", "''") & "' and  r='18' ", ClsFunction.DataType.DataTable)

                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 19 Then
                        dt = objDbfunctions.FunQry("SELECT * FROM   pish_farz where salmali='" & Replace(codesalmali, "'", "''") & "' and  r='19' ", ClsFunction.DataType.DataTable)
                    End If
                    Dim shart As String = ""
                    If dt.Rows.Count > 0 Then
                        ' A positive code1 becomes an extra SQL condition. For example, code1 = 7
                        ' gives " and code_g='7' ", which is handed to the dialog through
                        ' set_data.sa.
                        If Val(dt.Rows(0)("code1").ToString) > 0 Then
                            shart += " and code_g='" & Val(dt.Rows(0)("code1").ToString) & "' "
                        End If
                    End If

                    ' set_data is shared with the picker dialog. It is cleared before the dialog
                    ' opens, so a non-zero code_g afterwards means the dialog made a selection.
                    set_data.sa = shart
                    set_data.id_salmali = codesalmali
                    set_data.date_roze = RTrim(Form_main.data1)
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
                    ' noe = 101 selects the picker mode used for these four columns. It is set
                    ' back to 0 before the instance is disposed.
                    fr_e.noe = 101
                    fr_e.ShowDialog()
                    ' A cancelled or empty selection leaves code_g at 0 and no cells change. Each
                    ' target column has its own block of ten columns starting at 27 + (column -
                    ' 16) * 10. For example, 16 maps to 27 through 36, and 19 maps to 57 through
                    ' 66.
                    If set_data.code_g > 0 And DataGridView1.CurrentCell.ColumnIndex = 16 Then
                        DataGridView1.CurrentRow.Cells(16).Value = set_data.code_h
                        DataGridView1.CurrentRow.Cells(27).Value = set_data.code_g
                        DataGridView1.CurrentRow.Cells(28).Value = set_data.code_k
                        DataGridView1.CurrentRow.Cells(29).Value = set_data.code_m
                        DataGridView1.CurrentRow.Cells(30).Value = set_data.code_t1
                        DataGridView1.CurrentRow.Cells(31).Value = set_data.code_t2
                        DataGridView1.CurrentRow.Cells(32).Value = set_data.code_v1
                        DataGridView1.CurrentRow.Cells(33).Value = set_data.code_v2
                        DataGridView1.CurrentRow.Cells(34).Value = set_data.code_m1
                        DataGridView1.CurrentRow.Cells(35).Value = set_data.code_m2
                        DataGridView1.CurrentRow.Cells(36).Value = set_data.code_m3
                        ' sabt2 runs again after the picked codes are written into the row.
                        Call sabt2()
                    End If
                    If set_data.code_g > 0 And DataGridView1.CurrentCell.ColumnIndex = 17 Then
                        DataGridView1.CurrentRow.Cells(17).Value = set_data.code_h
                        DataGridView1.CurrentRow.Cells(37).Value = set_data.code_g
                        DataGridView1.CurrentRow.Cells(38).Value = set_data.code_k
                        DataGridView1.CurrentRow.Cells(39).Value = set_data.code_m
                        DataGridView1.CurrentRow.Cells(40).Value = set_data.code_t1
                        DataGridView1.CurrentRow.Cells(41).Value = set_data.code_t2
                        DataGridView1.CurrentRow.Cells(42).Value = set_data.code_v1
                        DataGridView1.CurrentRow.Cells(43).Value = set_data.code_v2
                        DataGridView1.CurrentRow.Cells(44).Value = set_data.code_m1
                        DataGridView1.CurrentRow.Cells(45).Value = set_data.code_m2
                        DataGridView1.CurrentRow.Cells(46).Value = set_data.code_m3
                        Call sabt2()
                    End If
                    If set_data.code_g > 0 And DataGridView1.CurrentCell.ColumnIndex = 18 Then
                        DataGridView1.CurrentRow.Cells(18).Value = set_data.code_h
                        DataGridView1.CurrentRow.Cells(47).Value = set_data.code_g
                        DataGridView1.CurrentRow.Cells(48).Value = set_data.code_k
                        DataGridView1.CurrentRow.Cells(49).Value = set_data.code_m
                        DataGridView1.CurrentRow.Cells(50).Value = set_data.code_t1
                        DataGridView1.CurrentRow.Cells(51).Value = set_data.code_t2
                        DataGridView1.CurrentRow.Cells(52).Value = set_data.code_v1
                        DataGridView1.CurrentRow.Cells(53).Value = set_data.code_v2
                        DataGridView1.CurrentRow.Cells(54).Value = set_data.code_m1
                        DataGridView1.CurrentRow.Cells(55).Value = set_data.code_m2
                        DataGridView1.CurrentRow.Cells(56).Value = set_data.code_m3
                        Call sabt2()
                    End If
                    If set_data.code_g > 0 And DataGridView1.CurrentCell.ColumnIndex = 19 Then
                        DataGridView1.CurrentRow.Cells(19).Value = set_data.code_h
                        DataGridView1.CurrentRow.Cells(57).Value = set_data.code_g
                        DataGridView1.CurrentRow.Cells(58).Value = set_data.code_k
                        DataGridView1.CurrentRow.Cells(59).Value = set_data.code_m
                        DataGridView1.CurrentRow.Cells(60).Value = set_data.code_t1
                        DataGridView1.CurrentRow.Cells(61).Value = set_data.code_t2
                        DataGridView1.CurrentRow.Cells(62).Value = set_data.code_v1
                        DataGridView1.CurrentRow.Cells(63).Value = set_data.code_v2
                        DataGridView1.CurrentRow.Cells(64).Value = set_data.code_m1
                        DataGridView1.CurrentRow.Cells(65).Value = set_data.code_m2
                        DataGridView1.CurrentRow.Cells(66).Value = set_data.code_m3
                        Call sabt2()
                    End If

                    ' These fields are cleared after the dialog closes so that the next picker or
                    ' caller does not read this selection. Then enter_moshkhat runs.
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
                    Call enter_moshkhat()
                    fr_e.noe = 0
                    fr_e.Dispose()
                End If
            End If

            ' The function-key commands are reached on any grid state, but only if no exception
            ' occurred and the Enter insert path did not exit first.
            If e.KeyCode = Keys.F4 Then
                Call sabt_a()
            End If
            If e.KeyCode = Keys.F5 Then
                Call del()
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
            ' The exception text is shown in the form's right-aligned error box instead of
            ' escaping the event handler.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
End Class
