' A grid editor for the lines of the record whose code is in TextBox1, stored in table
' factor_b_forosh2 under a salmali value. On a finished cell edit or an Enter key it checks the
' entered codes and numbers, fills lookup columns from the kala table and computes the line total
' in column 9. It then re-reads the summed totals into TextBox5 and TextBox4, derives TextBox10
' and TextBox11 from the percentage in TextBox12, and persists through sabt2 and sabt1.
' CellEndEdit and KeyDown run before KeyUp on the same Enter press and hand it the shared fields
' i, j and k, which KeyUp uses to choose the next cell. When the last line is complete, KeyUp
' appends a new database line.
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports excel = Microsoft.Office.Interop.Excel
Imports DevComponents.DotNetBar

Partial Public Class Form_factor_b_forosh_a
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox

    Dim con As SqlConnection
    ''' <summary>
    ''' i is 0 when the cell being left is on the grid's last row and 1 otherwise. j and k hold the
    ''' row and column of a cell that failed a check, and KeyUp sends focus back there while j is
    ''' above -1.
    ''' </summary>
    Dim i, j, k As Integer
    ''' <summary>
    ''' Runs when a cell edit is committed. It validates the cell by column, recomputes the row
    ''' total and the invoice-wide totals, and saves both. Any column-specific failure only records
    ''' j and k, so the actual move back to the cell happens later in KeyUp.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        ' Negative entries in columns 7 and 8 are made positive. A value Math.Abs cannot take
        ' throws, and the exception is swallowed so the remaining checks still run.
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.CurrentCell.ColumnIndex = 8 Then
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)

            End If
        Catch ex As Exception

        End Try
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' On Enter the grid itself moves down a row unless it is already on the last one. KeyUp
        ' reads i to know whether it must step back up.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else : i = 1
        End If

        ' Column 7 triggers both lookups because a changed column 7 value is re-checked against
        ' the code in column 2 and the entry in column 4.
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            cheke_factor()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 2 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            test_code_kala()
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then
            test_code_anbar()

        End If

        ' A zero in column 7 or 8 is reported, and that cell is recorded in j and k so KeyUp
        ' returns the user to it.
        If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

        If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' TextBox25 is emptied before check_tadad runs, so any value that method writes there
        ' starts fresh on every edit.
        TextBox25.Clear()
        check_tadad()

        ' The adapter created here is reused further down. Its command text is replaced for the
        ' totals query, and that query is run again in the over-12-digit branch.
        Dim adapter As New SqlDataAdapter
        Dim ds As New DataSet
        adapter.SelectCommand = New SqlCommand()
        adapter.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 Then
            adapter.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
            adapter.SelectCommand.CommandType = CommandType.Text
            adapter.Fill(ds, "anbar")
            If ds.Tables("anbar").Rows(0).Item(0).ToString = "False" And Val(Replace(TextBox25.Text, ",", "")) < 0 Then

            End If

        End If
        Try
            ' Caps column 8 at 99999999999.99, which is eleven integer digits. An over-limit value
            ' zeroes both the cell and the row total. The Try absorbs a Nothing cell value.
            If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If
        Catch ex As Exception

        End Try

        Try
            ' Same cap for column 7 at 9999999.99, which is seven integer digits.
            If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If
        Catch ex As Exception

        End Try
        ' Both factors are rounded to 2 decimals, and the product is rounded to a whole number
        ' with Math.Round's default to-even rule. For example, 1500.5 × 3 = 4501.5, which becomes
        ' 4502.
        DataGridView1.CurrentRow.Cells(9).Value = Math.Round(Math.Round(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString), 2) * Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2))
        sabt2()
        ' SUM over no matching lines still returns one row of NULLs. Val of the empty text gives
        ' 0, so the totals fall to 0 rather than failing.
        adapter.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  factor_b_forosh2 where code_f_b_f='" & Val(TextBox1.Text) & "' and salmali=@salmali"
        adapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

        adapter.SelectCommand.CommandType = CommandType.Text
        adapter.Fill(ds, "factor_kh92")
        If ds.Tables("factor_kh92").Rows.Count > 0 Then
            TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)
            TextBox4.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(1).ToString)
        End If
        ' The "#"-only pattern drops decimals and inserts thousands separators. A zero total
        ' formats as an empty string, which later Val calls read as 0.
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###")
        TextBox4.SelectionStart = Len(TextBox4.Text)
        ' TextBox12 is treated as a percentage of the grand total. With a total of 200,000 and
        ' TextBox12 = 9, TextBox10 becomes 18000 and TextBox11 becomes 182000.
        TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
        ds = Nothing
        TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
        TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
        sabt1()


        ' A grand total wider than 12 digits, such as 1,234,567,890,123 (13 digits), undoes the
        ' current line. It zeroes the edited cell, column 8 and column 9, saves again and rebuilds
        ' the totals.
        If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(8).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            sabt2()
            Dim ds2 As New DataSet
            ' A new DataSet is needed because ds was set to Nothing above. The adapter still
            ' carries the sum query and its @salmali parameter from earlier.
            adapter.Fill(ds2, "factor_kh92")
            TextBox5.Text = Val(ds2.Tables("factor_kh92").Rows(0).Item(0).ToString)
            TextBox4.Text = Format(Val(ds2.Tables("factor_kh92").Rows(0).Item(1).ToString), "###,###,###,###,###,###")
            TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
            TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox10.Text, ",", ""))
            sabt1()
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
        ' A nonzero column 8 on a row whose column 1 is 0 opens Form_bahay_b_f_a modally before
        ' the handler returns.
        If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 And Not Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
            Form_bahay_b_f_a.ShowDialog()

        End If
    End Sub

    ''' <summary>
    ''' Appends a blank database line after the grid's last line has been fully filled in. KeyUp
    ''' calls it after every Enter.
    ''' </summary>
    Private Sub insert()

        If DataGridView1.Rows.Count > 0 Then

            ' All of these must hold: TextBox9 is 0, the cursor is on the last row in column 8,
            ' columns 2, 4 and 6 are non-blank, and columns 7 and 8 are nonzero. Leaving column 8
            ' of a complete last line is therefore the only trigger.
            If Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 8 And Not (Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "") And Not (Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) = "") And Not (Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "") And Not Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 And Not Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then

                Dim adapter As New SqlDataAdapter
                Dim ds As New DataSet
                adapter.SelectCommand = New SqlCommand()
                adapter.SelectCommand.Connection = Form_voroda.con
                ' r for the new line is MAX(r)+1. On an invoice with no lines MAX is NULL, Val
                ' gives 0, and the first line gets r = 1.
                adapter.SelectCommand.CommandText = "SELECT max(r) FROM  factor_b_forosh2 where code_f_b_f=" & Val(TextBox1.Text) & " and salmali=" & Val(Form_main.TextBox5.Text)

                adapter.SelectCommand.CommandType = CommandType.Text
                adapter.Fill(ds, "factor_kh929")
                ' MAX always yields one row, so this check passes even on an invoice that has no
                ' lines yet.
                If ds.Tables("factor_kh929").Rows.Count > 0 Then
                    Dim cmd As SqlCommand
                    cmd = New SqlCommand
                    cmd.Connection = Form_voroda.con
                    ' The new line is written with every code and amount set to 0. The user fills
                    ' it in afterwards, and sabt2 saves the edits.
                    cmd.CommandText = "insert into factor_b_forosh2(salmali,code_f_b_f,r,code_f,code_k,code_a,tadad,mablag_v)values(@salmali,@code_f_b_f,@r,@code_f,@code_k,@code_a,@tadad,@mablag_v)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_f_b_f", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@r", Val(ds.Tables("factor_kh929").Rows(0).Item(0).ToString) + 1)
                    cmd.Parameters.AddWithValue("@code_f", 0)
                    cmd.Parameters.AddWithValue("@code_k", 0)
                    cmd.Parameters.AddWithValue("@code_a", 0)
                    cmd.Parameters.AddWithValue("@tadad", 0)
                    cmd.Parameters.AddWithValue("@mablag_v", 0)
                    cmd.ExecuteNonQuery()
                    db_show()
                    Me.ActiveControl = DataGridView1
                    ' Focus moves to column 1 of the last grid row once db_show has run, so typing
                    ' continues on the next line.
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)
                    DataGridView1.CurrentCell.Selected = True


                End If


            End If


        End If
    End Sub

    ''' <summary>
    ''' Dispatches function keys to the form's commands and runs the Enter-time checks. Any
    ''' exception is swallowed, so a failing command leaves the grid usable.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        Try

            If DataGridView1.Rows.Count > 0 Then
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
                If e.KeyCode = Keys.End Then

                End If
                If e.KeyCode = Keys.Home Then

                End If
                ' The F1 picker for column 1 opens only while TextBox9 is blank.
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 And Trim(TextBox9.Text) = "" Then

                    Form_entakhab_factor_moshtary_a.ShowDialog()


                End If

            End If

            ' Enter repeats the CellEndEdit checks for cells the user passes over without editing.
            ' The lookups run only when a code cell still holds "0".
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    ' A nonzero TextBox9 blocks insert from adding lines. Here the user is told
                    ' why Enter on the last column adds nothing.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 8 Then
                        If Val(TextBox9.Text) = 0 Then

                        Else
                            Pmsgbox.ShowMessage(1, "فاکتور فوق ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                        End If
                    End If

                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    ' Sets i the same way CellEndEdit does, because Enter on an unedited cell does
                    ' not raise CellEndEdit.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "0" Then
                        test_code_kala()
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) = "0" Then
                        test_code_anbar()
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                    End If
                    ' A zero total in column 9 keeps the cursor on column 8 of that row, even when
                    ' column 8 itself is nonzero.
                    If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If

                End If
                ' sabt2 runs on every Enter, including when the grid has no rows.
                sabt2()
            End If

            ' The F1 pickers for columns 2 and 4 are offered only while TextBox9 is 0. The column
            ' 2 picker also requires column 1 of the row to be "0".
            If DataGridView1.Rows.Count > 0 And Val(TextBox9.Text) = 0 Then
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0" Then

                    Form_entakhab_goroh_kala_a.ShowDialog()


                End If
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 4 Then

                    Form_entakhab_anbar_a1.ShowDialog()


                End If

            End If
            If e.KeyCode = Keys.Space Then
                If Not CheckBox1.Checked Then

                End If

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs after the grid has handled Enter, so CurrentCell may already be one row below the cell
    ''' just left. It computes the intended next cell, lets a remembered error cell in j and k
    ''' override it, and then tries to append a new line.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then


                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' When i is 0 (last row) or the row index is 0, the cursor moves right on the
                    ' same row. Column 8 is the last column it will step into.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)


                    End If
                    ' When i is 1, the grid has moved down a row, so the cursor steps back up and
                    ' one column right. From column 8 it instead goes to column 1 of the row
                    ' below, wrapping to the next line.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)


                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 9 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)

                    End If

                    ' Column 3 is never a stop. Enter moves from it straight to column 4.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)


                    End If
                    ' Columns 5 and 6 are skipped, landing on column 7. Column 6 is filled by the
                    ' item lookup.
                    If DataGridView1.CurrentCell.ColumnIndex = 5 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)


                    End If

                    ' Resetting j to -1 ensures the error cell overrides navigation only once.
                    If j > -1 Then

                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                        j = -1
                    End If

                    If Not e.KeyCode = Keys.Tab Then
                        insert()
                    End If

                End If

            End If
            ' Re-runs check_tadad after every key release while any row is displayed, not only
            ' after Enter.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                TextBox25.Clear()
                check_tadad()
            End If
            ' Tab takes focus out of the grid to TextBox12.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = TextBox12

            End If


        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Looks up the code in column 2 against the kala rows for the current salmali. It returns True
    ''' only when exactly one row matches, and any exception returns False.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try

            Dim adapter As New SqlDataAdapter
            Dim ds As New DataSet
            adapter.SelectCommand = New SqlCommand()
            adapter.SelectCommand.Connection = Form_voroda.con
            adapter.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            adapter.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))


            adapter.SelectCommand.CommandType = CommandType.Text
            adapter.Fill(ds, "kala")
            Dim found As Integer = 0
            Dim satr As Integer
            Dim tread As Integer = 0
            ' Each kala row's first two columns are trimmed and joined before comparing. For
            ' example, "12" + "05" and "1" + "205" both give "1205", which is why tread can exceed
            ' 1.
            For x As Integer = 0 To ds.Tables("kala").Rows.Count - 1

                If Trim(Trim(ds.Tables("kala").Rows(x).Item(0).ToString) + Trim(ds.Tables("kala").Rows(x).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) Then

                    found = 1
                    satr = x
                    tread += 1
                End If

            Next
            ' An unknown code clears the lookup-filled cells 3, 6, 10 and 11, sets column 2 to 0,
            ' and records the cell for KeyUp.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(2).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(10).Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0

                test_code_kala = False
            ElseIf tread = 1 Then

                ' On a single match, columns 3 and 6 come from the kala row's third and fourth
                ' columns. Columns 10 and 11 keep the two code parts separately.
                DataGridView1.CurrentRow.Cells(3).Value = Trim(ds.Tables("kala").Rows(satr).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(6).Value = Trim(ds.Tables("kala").Rows(satr).Item(3).ToString)
                DataGridView1.CurrentRow.Cells(10).Value = Trim(ds.Tables("kala").Rows(satr).Item(0).ToString)
                DataGridView1.CurrentRow.Cells(11).Value = Trim(ds.Tables("kala").Rows(satr).Item(1).ToString)

                test_code_kala = True
            ElseIf DataGridView1.CurrentCell.ColumnIndex = 2 Then

                ' With several matches while editing column 2, Form_select_kalaa is given a code_k
                ' filter from Val of the entry. The row is cleared and the dialog is shown so one
                ' item can be chosen. With several matches from column 7, nothing changes and the
                ' function returns False.
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & " "

                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

                test_code_kala = False
                DataGridView1.CurrentRow.Cells(2).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(10).Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0
                ' The row cells are cleared before the modal dialog opens, so whatever the dialog
                ' sets is not overwritten afterwards.
                Form_select_kalaa.ShowDialog()
            End If
            ds = Nothing

        Catch ex As Exception

        End Try
    End Function

End Class
