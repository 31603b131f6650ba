' Handles keyboard entry in the document grid and shows the account names behind the current row.
' DataGridView1_KeyDown routes Enter to cell checks, sabt2 and, for a complete last row, insert2;
' F1 opens a picker chosen by the current column; F2, F4, F5, F6 and F8 call other routines.
' Pickers exchange codes through the shared set_data object, which is zeroed before and after each
' dialog. enter_moshkhat reads the account codes held in columns 18–24 and 25–31 of the current
' row and writes the matching names into ListBox1 to ListBox4.
Imports calriro
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        ' Every exception in the handler is swallowed with no message. A null cell Value or a
        ' missing current cell therefore ends the handler silently, and any later steps are
        ' skipped.
        Try
            ' rr is reset on every key press, so it is 0 after any key other than Enter on a
            ' non-empty grid.
            rr = 0

            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    rr = DataGridView1.CurrentCell.RowIndex
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    ' i is 0 when the current cell is on the last row and 1 otherwise. For
                    ' example, with 5 rows and the current row at index 4, i is 0.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        test_code_kala1()
                    End If
                    ' For columns 9 and 5, a value that Val reads as 0 (including non-numeric
                    ' text) records the row in j and the column in k before the message is shown.
                    If DataGridView1.CurrentCell.ColumnIndex = 9 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 5 And Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex

                        Pmsgbox.ShowMessage(1, "لطفا شماره درخواست را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If

                    ' For column 10, the check looks at column 11 and only records j and k; no
                    ' message is shown.
                    If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex


                    End If

                    ' sabt2 runs on every Enter on a non-empty grid, whatever the checks above
                    ' found.
                    sabt2()

                    If e.KeyCode <> Keys.Tab Then
                        ' VB binds And tighter than Or, so this reads as two alternatives picked
                        ' by SystemAvSanad. With the flag off, the current cell must be in column
                        ' 10 or 11; with it on, the cell must be in column 16 or 17 and cells 12
                        ' and 13 must also be non-zero. Both alternatives need TextBox10 at 0, the
                        ' last row, non-blank cells 3, 5 and 9, and non-zero cells 10 and 11. VB
                        ' And/Or do not short-circuit, so every cell is read, and a null Value
                        ' throws into the silent Catch.
                        If Not Fensaro.set_narmafzar.SystemAvSanad And Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And (DataGridView1.CurrentCell.ColumnIndex = 10 Or DataGridView1.CurrentCell.ColumnIndex = 11) And Microsoft.VisualBasic.Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 Or Fensaro.set_narmafzar.SystemAvSanad And Val(TextBox10.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And (DataGridView1.CurrentCell.ColumnIndex = 16 Or DataGridView1.CurrentCell.ColumnIndex = 17) And Microsoft.VisualBasic.Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(9).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) <> 0 Then
                            e.Handled = True
                            ' insert2 is reached only when the last row meets every condition
                            ' above.
                            insert2()
                        End If
                    End If
                End If
            End If

            ' F1 lookups run only when the grid has rows and is editable; the function keys
            ' further down have no such guard.
            If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then

                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 Then
                    ' The item picker opens only while cell 32 is zero.
                    ' ClsFunction.test_NomayeshKala chooses which of the two picker forms is
                    ' shown.
                    If Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) = 0 Then
                        If Not ClsFunction.test_NomayeshKala() Then
                            Form_entakhab_goroh_kala_a.ShowDialog()
                        Else
                            Form_entakhab_kala1.ShowDialog()
                        End If
                    End If
                End If

                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    Form_entakhab_DarkhatA.ShowDialog()
                End If
                'hasab_asli
                If e.KeyCode = Keys.F1 And (DataGridView1.CurrentCell.ColumnIndex = 14 Or DataGridView1.CurrentCell.ColumnIndex = 16) Then
                    ' Column 14 edits the first account (codes in cells 18–24) and column 16 edits
                    ' the second (codes in cells 25–31).
                    Dim frm As New Form_entakhab_hasab_asli
                    Dim dtab As New DataTable
                    If DataGridView1.CurrentCell.ColumnIndex = 14 Then
                        ' pish_farz row r='18' belongs to column 14 and r='19' to column 16. Each
                        ' query gives dtab its first row of preset codes.
                        dtab = objDbfunctions.FunQry("SELECT * FROM   pish_farz where salmali='" & codesalmali & "' and  r='18' ", ClsFunction.DataType.DataTable)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 16 Then
                        dtab = objDbfunctions.FunQry("SELECT * FROM   pish_farz where salmali='" & codesalmali & "' and  r='19' ", ClsFunction.DataType.DataTable)
                    End If

                    ' sa collects one clause for each preset code above zero, so gaps are allowed.
                    ' For example, code1=3, code2=0 and code3=5 give " and code_g='3'  and
                    ' code_m='5' ". With no preset row, sa stays empty.
                    Dim sa As String = ""
                    If dtab.Rows.Count > 0 Then
                        If Val(dtab.Rows(0)("code1").ToString) > 0 Then
                            sa = sa + " and code_g='" & Val(dtab.Rows(0)("code1").ToString) & "' "
                        End If
                        If Val(dtab.Rows(0)("code2").ToString) > 0 Then
                            sa = sa + " and code_k='" & Val(dtab.Rows(0)("code2").ToString) & "' "
                        End If
                        If Val(dtab.Rows(0)("code3").ToString) > 0 Then
                            sa = sa + " and code_m='" & Val(dtab.Rows(0)("code3").ToString) & "' "
                        End If
                        If Val(dtab.Rows(0)("code4").ToString) > 0 Then
                            sa = sa + " and code_t='" & Val(dtab.Rows(0)("code4").ToString) & "' "
                        End If
                        If Val(dtab.Rows(0)("code5").ToString) > 0 Then
                            sa = sa + " and code_t2='" & Val(dtab.Rows(0)("code5").ToString) & "' "
                        End If
                    End If
                    ' set_data carries the filter in and the chosen codes out. Every output is
                    ' zeroed first so that values left by an earlier lookup cannot look like a new
                    ' choice.
                    set_data.sa = sa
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
                    frm.noe = 101
                    frm.ShowDialog()
                    ' A code_g above zero means an account was chosen. The code goes into cell 14,
                    ' its parts into cells 18–22, and the subsidiary cells 15, 23 and 24 are
                    ' cleared. Those cells were filtered by the old 18–22 codes (see the column 15
                    ' lookup below).
                    If CDbl(set_data.code_g) > 0 And DataGridView1.CurrentCell.ColumnIndex = 14 Then
                        DataGridView1.CurrentRow.Cells(14).Value = set_data.code_h
                        DataGridView1.CurrentRow.Cells(15).Value = ""
                        DataGridView1.CurrentRow.Cells(18).Value = set_data.code_g
                        DataGridView1.CurrentRow.Cells(19).Value = set_data.code_k
                        DataGridView1.CurrentRow.Cells(20).Value = set_data.code_m
                        DataGridView1.CurrentRow.Cells(21).Value = set_data.code_t1
                        DataGridView1.CurrentRow.Cells(22).Value = set_data.code_t2
                        DataGridView1.CurrentRow.Cells(23).Value = 0
                        DataGridView1.CurrentRow.Cells(24).Value = 0
                        sabt2()
                    End If
                    ' This mirrors the column 14 branch for the second account: the code goes into
                    ' cell 16, its parts into 25–29, and 17, 30 and 31 are cleared.
                    If CDbl(set_data.code_g) > 0 And DataGridView1.CurrentCell.ColumnIndex = 16 Then
                        DataGridView1.CurrentRow.Cells(16).Value = set_data.code_h
                        DataGridView1.CurrentRow.Cells(17).Value = ""
                        DataGridView1.CurrentRow.Cells(25).Value = set_data.code_g
                        DataGridView1.CurrentRow.Cells(26).Value = set_data.code_k
                        DataGridView1.CurrentRow.Cells(27).Value = set_data.code_m
                        DataGridView1.CurrentRow.Cells(28).Value = set_data.code_t1
                        DataGridView1.CurrentRow.Cells(29).Value = set_data.code_t2
                        DataGridView1.CurrentRow.Cells(30).Value = 0
                        DataGridView1.CurrentRow.Cells(31).Value = 0
                        sabt2()
                    End If
                    ' The outputs are zeroed again after the dialog so that the next lookup starts
                    ' clean.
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
                    frm.noe = 0
                    frm.Dispose()
                End If

                'vabaste
                If e.KeyCode = Keys.F1 And (DataGridView1.CurrentCell.ColumnIndex = 15 And Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) Or DataGridView1.CurrentCell.ColumnIndex = 17 And Val(DataGridView1.CurrentRow.Cells(25).Value.ToString)) > 0 Then
                    Dim frm As New Form_entakhab_hasab_vabaste11
                    set_data.id_salmali = codesalmali
                    set_data.date_roze = RTrim(Form_main.data1)
                    frm.shart = ""

                    If DataGridView1.CurrentCell.ColumnIndex = 15 Then
                        ' The subsidiary picker is limited to the first account whose codes are in
                        ' cells 18–22; Val turns blank or text cells into 0.
                        frm.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(22).Value.ToString) & "' ) "

                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = 17 Then
                        ' Column 17 builds the same filter from the second account's codes in
                        ' cells 25–29.
                        frm.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(25).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(26).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(27).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(28).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(29).Value.ToString) & "' ) "

                    End If
                    frm.noe = 101
                    set_data.date_roze = RTrim(Form_main.data1)
                    set_data.code_v1 = 0
                    set_data.code_v2 = 0
                    set_data.code_v = ""
                    set_data.name_v = ""
                    frm.ShowDialog()
                    ' The form is disposed before its result is read. This works because the
                    ' chosen values are read from set_data, not from frm.
                    frm.Dispose()
                    ' A code_v1 above zero means a subsidiary was chosen. Its code goes into cell
                    ' 15 and its parts into cells 23 and 24.
                    If DataGridView1.CurrentCell.ColumnIndex = 15 And CDbl(set_data.code_v1) > 0 Then
                        DataGridView1.CurrentRow.Cells(15).Value = set_data.code_v
                        DataGridView1.CurrentRow.Cells(23).Value = set_data.code_v1
                        DataGridView1.CurrentRow.Cells(24).Value = set_data.code_v2
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 17 And CDbl(set_data.code_v1) > 0 Then
                        DataGridView1.CurrentRow.Cells(17).Value = set_data.code_v
                        DataGridView1.CurrentRow.Cells(30).Value = set_data.code_v1
                        DataGridView1.CurrentRow.Cells(31).Value = set_data.code_v2
                    End If
                    set_data.code_v1 = 0
                    set_data.code_v2 = 0
                    set_data.code_v = ""
                    set_data.name_v = ""
                    frm.shart = ""
                    ' Unlike the main account path, sabt2 runs here even when nothing was chosen.
                    sabt2()
                End If
            End If
            ' The function keys work regardless of the row count or ReadOnly, and each routine is
            ' called with no argument.
            If e.KeyCode = Keys.F4 Then

                sabt_a()
            End If

            If e.KeyCode = Keys.F5 Then

                del()
            End If
            If e.KeyCode = Keys.F2 Then

                ne()
            End If
            If e.KeyCode = Keys.F8 Then

                b_sabt()
            End If
            If e.KeyCode = Keys.F6 Then

                print()
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' These fields keep the last result of each of the four queries in enter_moshkhat after it
    ''' returns.
    ''' </summary>
    Public dtab1, dtab3, dtab4, dtab5 As DataTable
''' <summary>
''' The current row must exist and its cells 18–31 must be non-null; otherwise the Catch clears all
''' four ListBoxes.
''' </summary>
Public Sub enter_moshkhat()
        Try
            ' This looks up the first account's name from cells 18–22. Single quotes in the cell
            ' text are doubled before they are placed in the SQL, and salmali is compared as a
            ' number through Val. Only the row whose code_a, code_sh, code_b, code_da and code_dy
            ' are all '0' matches.
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where  salmali  =" & Val(codesalmali) & " and code_g='" & Trim(Me.DataGridView1.CurrentRow.Cells(18).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(Me.DataGridView1.CurrentRow.Cells(20).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(Me.DataGridView1.CurrentRow.Cells(21).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(Me.DataGridView1.CurrentRow.Cells(22).Value.ToString).Replace("'", "''") & "' and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                ListBox1.Text = ""
                ListBox1.Text = Microsoft.VisualBasic.Trim(dtab1.Rows(0).Item(0).ToString)
            Else
                ListBox1.Text = ""
            End If
            ' This looks up the name of the first account's subsidiary, adding the group code from
            ' cell 23 and the subgroup code from cell 24.
            dtab3 = objDbfunctions.FunQry(" select name_m from ertabat_zirgroh_vabaste_show where salmali=" & Val(codesalmali) & " and code_g='" & Trim(Me.DataGridView1.CurrentRow.Cells(18).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(Me.DataGridView1.CurrentRow.Cells(20).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(Me.DataGridView1.CurrentRow.Cells(21).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(Me.DataGridView1.CurrentRow.Cells(22).Value.ToString).Replace("'", "''") & "' and code_groh='" & Val(Me.DataGridView1.CurrentRow.Cells(23).Value.ToString) & "' and code_zirgroh='" & Val(Me.DataGridView1.CurrentRow.Cells(24).Value.ToString) & "'   and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
            If dtab3.Rows.Count > 0 Then
                ListBox2.Text = ""
                ListBox2.Text = Microsoft.VisualBasic.Trim(dtab3.Rows(0).Item(0).ToString)
            Else
                ListBox2.Text = ""
            End If
            ' The second account's name comes from cells 25–29 in the same way as ListBox1.
            dtab4 = objDbfunctions.FunQry(" select name_h from  hasab_kol where  salmali  =" & Val(codesalmali) & " and code_g='" & Trim(Me.DataGridView1.CurrentRow.Cells(25).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(Me.DataGridView1.CurrentRow.Cells(26).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(Me.DataGridView1.CurrentRow.Cells(27).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(Me.DataGridView1.CurrentRow.Cells(28).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(Me.DataGridView1.CurrentRow.Cells(29).Value.ToString).Replace("'", "''") & "' and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
            If dtab4.Rows.Count > 0 Then
                ListBox3.Text = ""
                ListBox3.Text = Microsoft.VisualBasic.Trim(dtab4.Rows(0).Item(0).ToString)
            Else
                ListBox3.Text = ""
            End If
            ' The second account's subsidiary name uses cells 30 and 31 as the group and subgroup
            ' codes.
            dtab5 = objDbfunctions.FunQry(" select name_m from ertabat_zirgroh_vabaste_show where salmali=" & Val(codesalmali) & " and code_g='" & Trim(Me.DataGridView1.CurrentRow.Cells(25).Value.ToString).Replace("'", "''") & "'and code_k='" & Trim(Me.DataGridView1.CurrentRow.Cells(26).Value.ToString).Replace("'", "''") & "'and code_m='" & Trim(Me.DataGridView1.CurrentRow.Cells(27).Value.ToString).Replace("'", "''") & "'and code_t='" & Trim(Me.DataGridView1.CurrentRow.Cells(28).Value.ToString).Replace("'", "''") & "' and code_t2='" & Trim(Me.DataGridView1.CurrentRow.Cells(29).Value.ToString).Replace("'", "''") & "' and code_groh='" & Val(Me.DataGridView1.CurrentRow.Cells(30).Value.ToString) & "' and code_zirgroh='" & Val(Me.DataGridView1.CurrentRow.Cells(31).Value.ToString) & "'   and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'", ClsFunction.DataType.DataTable)
            If dtab5.Rows.Count > 0 Then
                ListBox4.Text = ""
                ListBox4.Text = Microsoft.VisualBasic.Trim(dtab5.Rows(0).Item(0).ToString)
            Else
                ListBox4.Text = ""
            End If
        Catch ex As Exception
            ' On any failure all four boxes are cleared, so a partial set of names from this call
            ' is not left showing.
            ListBox1.Text = ""
            ListBox2.Text = ""
            ListBox3.Text = ""
            ListBox4.Text = ""

        End Try

    End Sub
End Class
