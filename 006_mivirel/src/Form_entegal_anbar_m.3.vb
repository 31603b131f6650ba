' Edits a warehouse-transfer document stored as rows of entegal_anbar_m, one row per item line,
' all sharing the document code in TextBox1 and the current salmali. Typing a warehouse code in
' TextBox6 or TextBox8 looks up its name. Grid edits flow through CellEndEdit or the Enter key
' into test_code_kala for the item lookup, check_tadad for stock, and sabt2, which writes the
' current line and refreshes the quantity total in TextBox5. Writes and deletes run only while
' TextBox1 and TextBox22 hold the same code. The variables i, j and k carry state from KeyDown and
' CellEndEdit to KeyUp, which uses them to steer the current cell after Enter.
Imports System.Data.SqlClient

Partial Public Class Form_entegal_anbar_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 0 when Enter or a finished edit happens on the last grid row and to 1 otherwise;
    ''' KeyUp reads it to know whether the grid has already moved the cursor down a row.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Read by CellEndEdit right after check_tadad; any row in it triggers the message that the
    ''' entered quantity would make warehouse stock negative.
    ''' </summary>
    Dim mojo As DataTable
    ''' <summary>
    ''' Quantity written back into column 4 when negative stock is not allowed; like mojo, it is
    ''' read straight after check_tadad.
    ''' </summary>
    Dim mojode As Long

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Val keeps only the leading number of the typed text, so "12a" queries code 12 and empty
        ' text queries code 0; the lookup runs on every keystroke.
        da.SelectCommand.CommandText = "SELECT * FROM anbar where code= " & Val(TextBox6.Text) & " and ( salmali=@salmali)"
        ' If falls back to an empty string when codesalmali is Nothing, so the parameter is never
        ' null.
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_kol")

        ' Column 1 of the first matching anbar row is taken as the name; no match blanks TextBox7
        ' so a stale name never stays beside a new code.
        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox7.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))
        Else
            TextBox7.Text = ""
        End If

        ds = Nothing
    End Sub
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet

        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Same lookup as for TextBox6, but the name goes to TextBox3, which sabt1 stores as
        ' name_a2.
        da.SelectCommand.CommandText = "SELECT * FROM anbar where code= " & Val(TextBox8.Text) & " and ( salmali=@salmali)"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "hasab_kol")

        If ds.Tables("hasab_kol").Rows.Count > 0 Then
            TextBox3.Text = Trim(ds.Tables("hasab_kol").Rows(0).Item(1))
        Else
            TextBox3.Text = ""
        End If
        ds = Nothing
    End Sub
    Private Sub sabt1()
        ' Header changes are written only while TextBox1 matches TextBox22; del reports a mismatch
        ' as the code being open by another user.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        If TextBox1.Text <> "" Then
            Dim com As New SqlCommand
            com.Connection = Form_voroda.con
            ' Updates every line row of the document at once, since each row carries its own copy
            ' of the date and of both warehouse codes and names.
            com.CommandText = " update entegal_anbar_m set date=@date,code_a1=@code_a1,code_a2=@code_a2,name_a1=@name_a1,name_a2=@name_a2 where code=@code and salmali=@salmali"
            com.CommandType = CommandType.Text
            com.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
            com.Parameters.AddWithValue("@code_a1", Val(TextBox6.Text))
            com.Parameters.AddWithValue("@code_a2", Val(TextBox8.Text))
            com.Parameters.AddWithValue("@name_a1", Trim(TextBox7.Text))
            com.Parameters.AddWithValue("@name_a2", Trim(TextBox3.Text))
            com.Parameters.AddWithValue("@code", TextBox1.Text)
            com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ' ExecuteNonQuery needs Form_voroda.con to be open already; unlike Fill, it does not
            ' open a closed connection.
            com.ExecuteNonQuery()
        End If
    End Sub
    Private Sub sabt2()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then Exit Sub
        ' Only the current grid row is written; it is matched by the line number in column 0 on
        ' top of the document code and salmali.
        If DataGridView1.DisplayedColumnCount(True) > 0 Then
            Dim com As New SqlCommand
            com.Connection = Form_voroda.con
            com.CommandText = " update entegal_anbar_m set code_k=@code_k,name_k=@name_k,vahad=@vahad,tadad=@tadad,code_k_g=@code_k_g,code_k_k=@code_k_k   where code=@code and salmali=@salmali and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
            com.CommandType = CommandType.Text
            com.Parameters.AddWithValue("@code_k", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
            com.Parameters.AddWithValue("@name_k", Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString))
            com.Parameters.AddWithValue("@vahad", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
            ' Quantity goes through Val, so non-numeric text is stored as 0, the same condition
            ' del_k uses to delete a line.
            com.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))
            ' Columns 5 and 6 hold the two code parts that test_code_kala copies from the matched
            ' kala row.
            com.Parameters.AddWithValue("@code_k_g", Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString))
            com.Parameters.AddWithValue("@code_k_k", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
            com.Parameters.AddWithValue("@code", TextBox1.Text)
            com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            com.ExecuteNonQuery()
        End If
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The total is recomputed from the database after the update, so it covers every saved
        ' line, not just the grid; writing TextBox5 triggers its thousands-separator formatting.
        da.SelectCommand.CommandText = "SELECT sum(tadad) FROM  entegal_anbar_m where code=" & Val(TextBox1.Text) & " and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "factor_kh921")
        ' SUM always returns one row; with no lines its value is NULL, which ToString turns into
        ' an empty TextBox5.
        If ds.Tables("factor_kh921").Rows.Count > 0 Then
            TextBox5.Text = Trim(ds.Tables("factor_kh921").Rows(0).Item(0).ToString)
        End If
        ds = Nothing
    End Sub

    Private Sub DataGridView1_CellMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseMove

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' F1 on the item-code column opens the item group picker, but only while the grid is
        ' editable and has rows.
        If DataGridView1.Rows.Count > 0 And Not DataGridView1.ReadOnly Then
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then Form_entakhab_goroh_kala_a.ShowDialog()
        End If

        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' Remembers whether Enter was pressed on the last row: the grid moves the cursor
                ' down on Enter except there, and KeyUp uses i to undo that move.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If
                ' An empty or "0" item code is resolved through test_code_kala before saving; And
                ' does not short-circuit, so the cell value is read even when another column is
                ' current.
                If DataGridView1.CurrentCell.ColumnIndex = 1 And (Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "" Or Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0") Then test_code_kala()
                sabt2()
                ' A new line is added only when Enter leaves the quantity column of the last row
                ' of an editable grid with a named item and a non-zero quantity; db_show reloads
                ' the grid and the cursor lands on the first cell of the new last row.
                If DataGridView1.ReadOnly = False And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> 0 Then
                    insert1()
                    db_show()
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
                End If

                If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
                    ' j and k mark the cell that KeyUp returns focus to after the message is
                    ' closed.
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
        End If
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' On the last row or the first row the cursor did not move down, so it just
                    ' steps one column right while the target is before column 4.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' Worked case on a non-last row: Enter in row 2, column 1 lets the grid drop
                    ' to row 3; with i = 1 this branch moves back to row 2, column 2, and the
                    ' column-2 rule below then jumps to column 4.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    Else
                        ' If the cursor ended up in column 3 after dropping a row, it goes to the
                        ' item-code column of that lower row, starting the next line.
                        If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 4 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                        End If
                    End If

                    ' Columns 2 and 3 are never left current because test_code_kala fills them, so
                    ' the cursor skips on to the quantity column 4.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If

                    ' A pending error cell recorded in j and k overrides all moves above;
                    ' resetting j to -1 marks that nothing is pending.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If
        Catch ex As Exception

        End Try
        ' Function keys are handled outside the Try, so their errors are not swallowed; F5 runs
        ' del, while F4, F8, F2 and F6 run sabt, b_sabt, ne and print.
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F6 Then print()
        Me.Focus()
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                ' Clicking the line-number column selects the whole row.
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    DataGridView1.CurrentRow.Selected = True
                End If
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then check_tadad()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when exactly one item matches. On an error the line's item is cleared,
    ''' the error is shown and the result is False.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Dim s_row As Integer
        Try

            Dim da_kala As New SqlDataAdapter
            Dim ds_kala As New DataSet
            da_kala.SelectCommand = New SqlCommand
            da_kala.SelectCommand.Connection = Form_voroda.con
            ' All items of the current salmali are loaded and matched in memory rather than
            ' filtered by the query.
            da_kala.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            da_kala.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da_kala.SelectCommand.CommandType = CommandType.Text
            da_kala.Fill(ds_kala, "kala")

            Dim found, cont As Integer
            found = 0
            cont = 0
            For c As Integer = 0 To ds_kala.Tables("kala").Rows.Count - 1
                ' The code typed in column 1 is compared with the item's column 0 and column 1
                ' joined together, so an item with "12" and "005" matches "12005".
                If Trim(Trim(ds_kala.Tables("kala").Rows(c).Item(0).ToString) & Trim(ds_kala.Tables("kala").Rows(c).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    ' s_row keeps the last match and cont counts all matches; found only records
                    ' that at least one matched.
                    found = 1 : s_row = c : cont += 1
                End If
            Next
            ' No match: the line is reset so the bad code cannot be saved, and j, k send focus
            ' back to the cell.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = 0
                test_code_kala = False
            Else
                If cont = 1 Then
                    ' A single match fills name and unit from kala columns 2 and 3 and stores the
                    ' two code parts in columns 5 and 6 for sabt2.
                    DataGridView1.CurrentRow.Cells(2).Value = Trim(ds_kala.Tables("kala").Rows(s_row).Item(2).ToString)
                    DataGridView1.CurrentRow.Cells(3).Value = Trim(ds_kala.Tables("kala").Rows(s_row).Item(3).ToString)
                    DataGridView1.CurrentRow.Cells(5).Value = Trim(ds_kala.Tables("kala").Rows(s_row).Item(0).ToString)
                    DataGridView1.CurrentRow.Cells(6).Value = Trim(ds_kala.Tables("kala").Rows(s_row).Item(1).ToString)
                    test_code_kala = True
                Else
                    ' Several matches: the filter for the selection dialog is built from the typed
                    ' code before column 1 is reset to 0, so these steps must stay in this order.
                    Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " "
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    test_code_kala = False
                    DataGridView1.CurrentRow.Cells(2).Value = ""
                    DataGridView1.CurrentRow.Cells(3).Value = ""
                    DataGridView1.CurrentRow.Cells(1).Value = 0
                    DataGridView1.CurrentRow.Cells(5).Value = 0
                    DataGridView1.CurrentRow.Cells(6).Value = 0
                    Form_select_kalaa.ShowDialog()
                End If
            End If
            ds_kala = Nothing
        Catch ex As Exception
            ' On any error the line is cleared the same way, guarded because there may be no
            ' current row.
            If DataGridView1.CurrentRow IsNot Nothing Then
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = 0
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            test_code_kala = False
        End Try
    End Function

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Columns 4 and 5 are made non-negative numbers, so "-3.5" becomes 3.5 and "abc" becomes
        ' 0; if conversion fails the value is left unchanged.
        If DataGridView1.CurrentCell.ColumnIndex = 5 Or DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' Same last-row flag as in KeyDown, read by KeyUp.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then test_code_kala()
        If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        check_tadad()
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            ' Reads the negative-stock setting; Rows(0) below expects sabt_asnad to hold at least
            ' one row.
            da.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")
            check_tadad()
            If mojo.Rows.Count > 0 Then
                ' A Boolean column prints as "False"; in that case the quantity is replaced by
                ' mojode and an error is shown, otherwise the user is only informed.
                If ds.Tables("anbar").Rows(0).Item(0).ToString = "False" Then
                    DataGridView1.CurrentRow.Cells(4).Value = mojode
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check_tadad()
                Else
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
            ds = Nothing
        End If
        Try
            ' Quantities above 9999999.99 are rejected: 10000000 resets the cell to 0 and marks it
            ' for refocus, while 9999999 passes.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try
        ' The line is saved after all checks, so the stored quantity is the corrected one.
        sabt2()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped before Val, which would otherwise stop at the first comma; "1,234"
        ' plus a typed "5" becomes 12345 and shows as "12,345".
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Rewriting Text moves the caret, so it is put back at the end for continued typing.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub

    Private Sub del_k()
        Dim com As New SqlCommand
        com.Connection = Form_voroda.con
        ' Removes only lines of the document with no quantity or no item code, leaving complete
        ' lines in place.
        com.CommandText = " delete from  entegal_anbar_m  where code=" & Val(TextBox1.Text) & " and  (tadad=0 or tadad is null or code_k='' or code_k is null) and salmali=@salmali"
        com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        com.CommandType = CommandType.Text
        com.ExecuteNonQuery()
    End Sub
    Private Sub del()
        ' Deleting is refused when TextBox1 and TextBox22 differ, with a message that the code is
        ' open by another user.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' A read-only grid blocks deletion; the else branch reports the document as already
            ' registered.
            If DataGridView1.ReadOnly = False Then
                Dim da As New SqlDataAdapter
                Dim ds As New DataSet

                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                ' Existence is checked first so a missing document gets its own message instead of
                ' a delete that silently removes nothing.
                da.SelectCommand.CommandText = "SELECT * FROM  entegal_anbar_m  where code=@code and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
                da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "factor_kh1")

                If ds.Tables("factor_kh1").Rows.Count > 0 Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim com As New SqlCommand
                        com.Connection = Form_voroda.con
                        ' All line rows of the document are removed at once, then TextBox1 is
                        ' cleared before ne runs.
                        com.CommandText = " delete from entegal_anbar_m where code=@code and salmali=@salmali"
                        com.Parameters.AddWithValue("@code", TextBox1.Text)
                        com.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        com.CommandType = CommandType.Text
                        com.ExecuteNonQuery()
                        TextBox1.Text = ""
                        ne()
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

                ds = Nothing
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The toolbar delete button runs the same path as F5.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        Call del()
    End Sub
End Class
