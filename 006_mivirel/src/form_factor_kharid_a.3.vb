' Handles editing in DataGridView1, a grid of line rows. When a cell edit ends, the code typed in
' column 1 is looked up in kala and the code in column 3 in anbar, both filtered by codesalmali,
' and descriptive cells are filled from the match. Columns 6 and 7 are then checked, column 8 is
' set to their product, and TextBox5 and TextBox4 are reloaded from factor_kharid2. Validators
' store the grid position to return to in the fields j/k, p and m/n, and set i; KeyUp reads these
' on the next Enter to move the current cell, resets them to -1, and then calls insert.
Imports System.Data.SqlClient
Imports System.Drawing.Drawing2D
Partial Public Class Form_factor_kharid_a
    Inherits System.Windows.Forms.Form

    Dim n As Integer
    Public anbar, kala As Integer
#Region "function control"
    ''' <summary>
    ''' Resets the selection colour, since the validators set it to White. Selects the whole row
    ''' when column 0 is clicked. Then clears TextBox21 and calls check_tadad. Any exception is
    ''' swallowed.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
            ' DisplayedRowCount(True) also counts partly visible rows, so this guard only skips
            ' the work when no row is shown at all.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                    DataGridView1.CurrentRow.Selected = True
                End If
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                TextBox21.Clear()
                check_tadad()
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Loads every kala row for codesalmali and matches it in memory against the current row's
    ''' column 1. There are three outcomes, decided by how many rows match: none, exactly one, or
    ''' several. Only the single-match case returns True.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim i, j, l, row As Integer
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = ("SELECT *FROM kala where  ( salmali=@salmali)")
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "kala")
        j = 0
        l = 0
        For i = 0 To ds.Tables("kala").Rows.Count - 1
            ' A row matches when its trimmed columns 0 and 1, joined, equal the trimmed cell text.
            ' For example, "12" and "5" give "125". Because "1" and "25" also give "125", more
            ' than one row can match, which is why matches are counted in l.
            If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                j = 1
                row = i
                l = l + 1
            End If
        Next
        ' The locals j and l shadow the form's fields here. j is only a found flag, and l counts
        ' the matches.
        If j = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            ' Me.j and Me.k are needed to reach the fields past the local j. KeyUp later returns
            ' the current cell to this row and column.
            Me.j = DataGridView1.CurrentCell.RowIndex
            Me.k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentRow.Cells(2).Value = ""
            DataGridView1.CurrentRow.Cells(5).Value = ""
            ' On a failed lookup, column 1 and the split-code cells 9 and 10 are reset to 0, while
            ' the text cells 2 and 5 are emptied.
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            DataGridView1.CurrentRow.Cells(10).Value = 0
            Return False
        ElseIf l = 1 Then
            ' Copies kala columns 2 and 3 into cells 2 and 5, and the two code parts (columns 0
            ' and 1) into cells 9 and 10.
            DataGridView1.CurrentRow.Cells(2).Value = Trim(ds.Tables("kala").Rows(row).Item(2).ToString)
            DataGridView1.CurrentRow.Cells(5).Value = Trim(ds.Tables("kala").Rows(row).Item(3).ToString)
            DataGridView1.CurrentRow.Cells(9).Value = Trim(ds.Tables("kala").Rows(row).Item(0).ToString)
            DataGridView1.CurrentRow.Cells(10).Value = Trim(ds.Tables("kala").Rows(row).Item(1).ToString)
            Return True
        Else
            ' Val reads only the leading number of the cell. For example, "125" yields the
            ' fragment " and code_k=125 ", which is stored in Form_select_kalaa.s before that form
            ' is opened.
            Form_select_kalaa.s = (" and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " ")
            Me.j = DataGridView1.CurrentCell.RowIndex
            Me.k = DataGridView1.CurrentCell.ColumnIndex
            ' Assigning to the function name sets the result to False without leaving. The cells
            ' are cleared and the dialog runs first.
            test_code_kala = False
            DataGridView1.CurrentRow.Cells(2).Value = ""
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = 0
            DataGridView1.CurrentRow.Cells(10).Value = 0
            ' ShowDialog is modal, so this function returns only after Form_select_kalaa closes.
            Form_select_kalaa.ShowDialog()
        End If
    End Function
    ''' <summary>
    ''' Looks up the code in column 3 in anbar for codesalmali. On a hit, column 1 of the first
    ''' returned row goes into cell 4 and the result is True. On a miss, cells 3 and 4 are reset, j
    ''' and k are stored, an error is shown, and the result is False.
    ''' </summary>
    Private Function test_code_anbar() As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = ("SELECT * FROM anbar where code=@code and  salmali=@salmali")
        ' CStr(Val(...)) normalises the typed code. For example, " 007 " becomes 7 and is sent as
        ' "7".
        da.SelectCommand.Parameters.AddWithValue("@code", CStr(Val(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))))
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "anbar")
        If ds.Tables("anbar").Rows.Count < 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.CurrentRow.Cells(3).Value = 0
            DataGridView1.CurrentRow.Cells(4).Value = ""
            Pmsgbox.ShowMessage(1, "انبار موجود نمی باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return False
        Else
            DataGridView1.CurrentRow.Cells(4).Value = Trim(ds.Tables("anbar").Rows(0).Item(1).ToString)
            Return True
        End If
    End Function
    ''' <summary>
    ''' Uses the same in-memory match as test_code_kala but reports nothing and stores no position.
    ''' When there is no match or there are several matches, it clears cells 1, 2 and 5, and sets 9
    ''' and 10 to "" rather than 0. When exactly one row matches, the grid is left untouched.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim i, j, l, row As Integer
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = ("SELECT *FROM kala where  ( salmali=@salmali)")
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "kala")
        j = 0
        l = 0
        For i = 0 To ds.Tables("kala").Rows.Count - 1
            If Trim(Trim(ds.Tables("kala").Rows(i).Item(0).ToString) & Trim(ds.Tables("kala").Rows(i).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                j = 1
                row = i
                l = l + 1
            End If
        Next
        If j = 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            DataGridView1.CurrentRow.Cells(2).Value = ""
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = ""
            DataGridView1.CurrentRow.Cells(10).Value = ""
        ElseIf l = 1 Then
        Else
            DataGridView1.CurrentRow.Cells(2).Value = ""
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(1).Value = 0
            DataGridView1.CurrentRow.Cells(9).Value = ""
            DataGridView1.CurrentRow.Cells(10).Value = ""
        End If

    End Function
    ''' <summary>
    ''' Unlike test_code_anbar, sends the trimmed cell text without Val normalisation. On a miss it
    ''' silently resets cells 3 and 4 and stores j and k. On a hit nothing changes.
    ''' </summary>
    Private Function test_code_anbar1() As Boolean
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = ("SELECT * FROM anbar where code=@code and  salmali=@salmali")
        da.SelectCommand.Parameters.AddWithValue("@code", Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString))
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "anbar")
        If ds.Tables("anbar").Rows.Count < 1 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            DataGridView1.CurrentRow.Cells(3).Value = 0
            DataGridView1.CurrentRow.Cells(4).Value = ""
        Else

        End If
    End Function
#End Region

#Region " cellenderit"
    ''' <summary>
    ''' Runs after any cell edit. It normalises columns 6 and 7, runs the lookup for the edited
    ''' column, recomputes column 8, calls sabt1 and sabt2, applies the size limits, then refreshes
    ''' the totals. Any exception sets the edited cell to 0.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 7 Then

                ' Makes quantity and price non-negative, so -3 becomes 3. Text that cannot convert
                ' throws, and the outer Catch then stores 0.
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
            End If
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            ' i is 0 when the edited row is the last grid row and 1 otherwise. KeyUp uses it to
            ' choose between advancing within the row and stepping back to the previous row.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                i = 0
            Else
                i = 1
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                test_code_kala()
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                test_code_anbar()
            End If
            ' A zero or empty quantity stores the row in p, so the next Enter returns to column 6
            ' of that row.
            If DataGridView1.CurrentCell.ColumnIndex = 6 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)) = 0 Then
                p = DataGridView1.CurrentCell.RowIndex
                Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 7 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(7).Value)) = 0 Then
                Me.j = DataGridView1.CurrentCell.RowIndex
                Me.k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            check_tadad()
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                da.SelectCommand.CommandText = ("SELECT forosh_ba_mojode_manfi FROM sabt_asnad ")
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "anbar")
                If Val(Replace(Me.TextBox21.Text, ",", "")) - Val(mojode) < Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) Then
                    If (ds.Tables("anbar").Rows(0).Item(0).ToString) = "False" Then
                    Else
                    End If
                End If
            End If
            ' Each factor is rounded to 2 decimals before multiplying, but the product itself is
            ' not rounded. For example, 2.456 and 1000 give 2.46 × 1000 = 2460.
            DataGridView1.CurrentRow.Cells(8).Value = Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)), 2) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(7).Value)), 2)
            Call sabt1()
            Call sabt2()
            ' TextBox10 is the TextBox4 total without commas, times TextBox12, divided by 100. For
            ' example, "1,500,000" with 9 gives 135000. It uses TextBox4 as it stands before the
            ' totals are reloaded at the end of this handler.
            TextBox10.Text = Val(Replace(TextBox4.Text, ",", "")) * Val(TextBox12.Text) / 100
            Try
                ' And evaluates both sides, so Val runs on the current cell whatever the column. A
                ' Nothing value then throws, and the inner Try absorbs it. Prices above
                ' 99999999999.99 are reset along with column 8.
                If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                    Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentCell.Value = 0
                    DataGridView1.CurrentRow.Cells(8).Value = 0
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Call sabt2()
                End If
                ' Counts the characters of the total after removing commas. For example,
                ' "1,234,567,890,123" is 13 characters and triggers the reset.
                If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 And DataGridView1.CurrentCell.ColumnIndex = 7 Then
                    Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentCell.Value = 0
                    DataGridView1.CurrentRow.Cells(8).Value = 0
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception

            End Try
            Try
                ' Quantities above 9999999.99 are reset to 0, and the row and column are stored
                ' for KeyUp.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                    Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentCell.Value = 0
                    DataGridView1.CurrentRow.Cells(8).Value = 0
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                End If
            Catch ex As Exception
            End Try
            Call sabt2()
            ' Reuses da and ds. SUM always returns one row, so the Count check passes even for an
            ' invoice with no lines. In that case the NULL sums turn into empty text in TextBox5
            ' and TextBox4.
            da.SelectCommand.CommandText = ("SELECT sum(tadad),sum(mablag_kol) FROM  factor_kharid2 where code_f=@code_f and salmali=@salmali")
            da.SelectCommand.Parameters.AddWithValue("@code_f", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_kh92")
            If ds.Tables("factor_kh92").Rows.Count > 0 Then
                TextBox5.Text = Trim(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)
                TextBox4.Text = Trim(ds.Tables("factor_kh92").Rows(0).Item(1).ToString)
            End If

        Catch ex As Exception
            DataGridView1.CurrentCell.Value = 0
        End Try
    End Sub
#End Region
#Region "keyup"
    ''' <summary>
    ''' On Enter, moves the current cell to compensate for the grid's own move down after editing.
    ''' It skips columns 2, 4 and 5, then applies any pending return positions in the order m/n,
    ''' j/k, p, so a later one overrides an earlier one. It also handles End, Tab and the TextBox21
    ''' refresh.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' On the last row (i = 0) or the first row, steps one column right within the
                    ' same row, up to column 7.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If

                    ' Otherwise Enter has already moved down one row, so this goes back up and one
                    ' column right. For example, row 2 column 3 becomes row 3 column 3 after
                    ' Enter, then row 2 column 4. When column 7 is passed, it goes to column 1
                    ' instead.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                End If
                ' Columns 2, 4 and 5 are filled by the lookups, so Enter jumps over them: column 2
                ' goes to 3, and column 4 goes to 6.
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                End If
                ' When m holds a row, the cell after column n is chosen: n = 1 goes to column 3,
                ' and n = 3 goes to column 6. m is then cleared to -1.
                If m > -1 Then
                    If n = 1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(n + 2)
                    End If
                    If n = 3 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(m).Cells(n + 3)
                    End If
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    m = -1
                End If
                If j > -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    j = -1
                End If
                If p > -1 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(p).Cells(6)
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    p = -1
                End If
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                TextBox21.Clear()
                check_tadad()
            End If
            ' End jumps to column 7 of the last grid row.
            If e.KeyCode = Keys.End Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(7)
            End If
            ' Tab leaves the grid and moves to TextBox12.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = TextBox12
            End If
        Catch ex As Exception
        End Try
        ' insert runs for every key except Tab. It sits outside the Try block, so exceptions it
        ' raises are not swallowed here.
        If e.KeyCode <> Keys.Tab Then
            insert()
        End If
        Try
            ' An item code in column 1 that parses to 0 clears TextBox21. Errors such as a missing
            ' current row are ignored.
            If Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)) = 0 Then
                Me.TextBox21.Clear()
            End If
        Catch ex As Exception
        End Try

        ' Returns focus to the form after each key is handled.
        Me.Focus()
    End Sub
#End Region
End Class
