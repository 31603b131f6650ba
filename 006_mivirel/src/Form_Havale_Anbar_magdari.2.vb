' Drives the line grid of a voucher whose header row is in havale_a_m1 and whose lines are in
' havale_a_m2. Both are keyed by code_a from TextBox7, code_h from TextBox1 and salmali. An edit
' passes from CellEndEdit, or from Enter in KeyDown, through an item-code lookup in kala and
' quantity checks, and then sabt2 writes the current row back. CellValueChanged also calls sabt2,
' so every value the checks assign is written too. The fields i, j and k carry state to KeyUp,
' which moves the cursor. insert1 appends lines, and Timer1 refreshes the quantity total and the
' TextBox1 lock.
Imports System.Data.SqlClient
Imports Janus.Windows
Imports Janus.Windows.GridEX

Partial Public Class Form_Havale_Anbar_magdari
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Timer1_Tick writes the summed quantity of the voucher into this box.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Set to 0 when the cell being finished is on the last grid row and to 1 otherwise. KeyUp uses
    ''' it to undo or keep the grid's own move down after Enter.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' CellEndEdit reads this right after check_tadad runs. A non-empty table makes it raise the
    ''' negative-stock message.
    ''' </summary>
    Dim mojo As DataTable
    ''' <summary>
    ''' When the sabt_asnad flag text is "False", this value replaces the quantity in column 4.
    ''' </summary>
    Dim mojode As Single

    ''' <summary>
    ''' Looks up the code typed in column 1 and fills the row from the kala table. It returns True
    ''' only for exactly one match. On no match it clears the row. On several matches it clears the
    ''' row and opens Form_select_kalaa to pick one.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        ' Any exception is swallowed, and the function then returns its default value, False.
        Try
            Dim cmd2 As New SqlDataAdapter()
            Dim data2 As New DataSet

            cmd2.SelectCommand = New SqlCommand()
            cmd2.SelectCommand.Connection = Form_voroda.con
            ' Every kala row for the current codesalmali is loaded, and the match is done in
            ' memory because the code is split over two columns.
            cmd2.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            cmd2.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

            cmd2.SelectCommand.CommandType = CommandType.Text
            cmd2.Fill(data2, "kala")
            Dim found As Integer
            Dim index As Integer
            Dim row_index As Integer
            found = 0
            Dim tedad As Integer
            tedad = 0
            For index = 0 To data2.Tables("kala").Rows.Count - 1

                ' The catalogue code is the trimmed column 0 text followed by the trimmed column 1
                ' text, with no separator, so "12" and "5" give "125". "1" and "25" also give
                ' "125", so every catalogue row is scanned and tedad counts the hits.
                If Trim(Trim(data2.Tables("kala").Rows(index).Item(0).ToString) & Trim(data2.Tables("kala").Rows(index).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1
                    row_index = index
                    tedad = tedad + 1

                End If

            Next
            ' A non-zero tedad implies found = 1, so this branch means no row matched.
            If found = 0 Then

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' j and k record the cell so that KeyUp can put the cursor back on it. KeyUp
                ' resets j to -1 afterwards.
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Each assignment raises CellValueChanged, which calls sabt2, so the cleared
                ' values also reach havale_a_m2.
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                test_code_kala = False


            ElseIf tedad = 1 Then

                ' With a single match, row_index points at it. Columns 2 and 3 of kala go to grid
                ' cells 2 and 3.
                DataGridView1.CurrentRow.Cells(2).Value = Trim(data2.Tables("kala").Rows(row_index).Item(2).ToString)
                DataGridView1.CurrentRow.Cells(3).Value = Trim(data2.Tables("kala").Rows(row_index).Item(3).ToString)
                Dim kgh As String = Trim(data2.Tables("kala").Rows(row_index).Item(0).ToString)


                Dim mgh As String = Trim(data2.Tables("kala").Rows(row_index).Item(1).ToString)

                ' The two code parts are stored apart: for "12" and "5", cell 5 gets "12" and cell
                ' 8 gets "5". sabt2 later saves them as code_k_k and code_m_k.
                DataGridView1.CurrentRow.Cells(5).Value = kgh
                DataGridView1.CurrentRow.Cells(8).Value = mgh
                test_code_kala = True

                Form_kardaks_kalaa1.new1()
                Form_kardaks_kalaa1.TextBox6.Text = Val(TextBox7.Text)
                ' Val then CInt turns the stored parts into integers, so "12" gives 12 and a blank
                ' gives 0.
                Form_kardaks_kalaa1.c_g_k = CInt(Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                Form_kardaks_kalaa1.c_m_k = CInt(Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))

            Else

                ' The filter is built from cell 1 before it is cleared below. If the clearing came
                ' first, the filter would read code_k=0. Val keeps only the leading number, so
                ' "125x" gives 125.
                Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " "
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                test_code_kala = False
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                ' ShowDialog blocks until the chooser closes, and the row is already blank at that
                ' point.
                Form_select_kalaa.ShowDialog()


            End If
            data2 = Nothing

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Runs the same kala scan as test_code_kala, used on Enter. It clears the row only when
    ''' nothing matches. With one match it returns True and fills nothing. With several matches it
    ''' changes nothing and returns False.
    ''' </summary>
    Private Function test_code_kala1() As Boolean
        Try
            Dim cmd2 As New SqlDataAdapter()
            Dim data2 As New DataSet

            cmd2.SelectCommand = New SqlCommand()
            cmd2.SelectCommand.Connection = Form_voroda.con
            cmd2.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            cmd2.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

            cmd2.SelectCommand.CommandType = CommandType.Text
            cmd2.Fill(data2, "kala")
            Dim found As Integer
            Dim index As Integer
            Dim row_index As Integer
            found = 0
            Dim tedad As Integer
            tedad = 0
            For index = 0 To data2.Tables("kala").Rows.Count - 1

                If Trim(Trim(data2.Tables("kala").Rows(index).Item(0).ToString) & Trim(data2.Tables("kala").Rows(index).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1
                    row_index = index
                    tedad = tedad + 1

                End If

            Next
            If found = 0 Then

                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(8).Value = 0
                test_code_kala1 = False


            ElseIf tedad = 1 Then
                test_code_kala1 = True

            Else

            End If
            data2 = Nothing

        Catch ex As Exception
        End Try

    End Function
    ''' <summary>
    ''' Updates the voucher header in havale_a_m1. It runs only when TextBox1 equals TextBox22 and
    ''' when TextBox2, TextBox1 and TextBox8 are all non-blank.
    ''' </summary>
    Private Sub sabt1()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

        Else
            Try
                If Trim(TextBox2.Text) <> "" Then
                    If Trim(TextBox1.Text) <> "" And Trim(TextBox8.Text) <> "" Then

                        Dim cmd3 As New SqlCommand()
                        cmd3.Connection = Form_voroda.con
                        ' code_a and code_h are inserted as numbers through Val, so text such as
                        ' "7a" becomes 7 and blank text becomes 0.
                        cmd3.CommandText = " update havale_a_m1 set date=@date,code_k_m=@code_k_m,code_m_m=@code_m_m,code_h_m=@code_h_m,sharh=@sharh where code_a=" & Val(TextBox7.Text) & " and code_h=" & Val(TextBox1.Text) & " and salmali=@salmali"
                        cmd3.CommandType = CommandType.Text


                        cmd3.Parameters.AddWithValue("@date", Trim(TextBox2.Text))


                        cmd3.Parameters.AddWithValue("@code_k_m", 102)
                        cmd3.Parameters.AddWithValue("@code_m_m", Val(TextBox6.Text))
                        ' The number is joined to the Val of TextBox6 as text. For TextBox6 =
                        ' "57", code_h_m is "10257".
                        cmd3.Parameters.AddWithValue("@code_h_m", Trim(102 & Val(TextBox6.Text)))

                        cmd3.Parameters.AddWithValue("@sharh", Trim(TextBox3.Text))
                        cmd3.Parameters.AddWithValue("@salmali", codesalmali)

                        cmd3.ExecuteNonQuery()

                    End If

                End If
            Catch ex As Exception
                ' Failures are shown to the user and not raised, so the caller cannot tell whether
                ' the update ran.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try


        End If
    End Sub
    ''' <summary>
    ''' Writes the current grid row back to its havale_a_m2 line. It changes a line only if one
    ''' already exists, because lines are only created by insert1.
    ''' </summary>
    Private Sub sabt2()
        If DataGridView1.DisplayedColumnCount(True) > 0 Then
            Try

                Dim cmd3 As New SqlCommand()
                cmd3.Connection = Form_voroda.con
                ' The line is found by code_a, by code_h compared as quoted text, by salmali and
                ' by r taken from cell 0. A row whose cell 0 does not match an existing r updates
                ' nothing.
                cmd3.CommandText = " update havale_a_m2 set code_h_k=@code_h_k,tadad=@tadad,code_k_k=@code_k_k,code_m_k=@code_m_k   where code_a=" & Val(TextBox7.Text) & " and code_h=" & "'" & Val(TextBox1.Text) & "'" & " and salmali=@salmali and r='" & Val(DataGridView1.CurrentRow.Cells(0).Value) & "'"
                cmd3.CommandType = CommandType.Text


                ' Cell 1 is saved as trimmed text. The quantity and the two code parts go through
                ' Val, so blank cells are saved as 0.
                cmd3.Parameters.AddWithValue("@code_h_k", Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString))
                cmd3.Parameters.AddWithValue("@tadad", Val(DataGridView1.CurrentRow.Cells(4).Value.ToString))

                cmd3.Parameters.AddWithValue("@code_k_k", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                cmd3.Parameters.AddWithValue("@code_m_k", Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))
                cmd3.Parameters.AddWithValue("@salmali", codesalmali)

                cmd3.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Validates a finished cell, then persists the row with sabt2.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Try
                ' A negative quantity is made positive, so "-3" becomes 3.
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception
            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' This must be recorded before KeyUp runs, because by then Enter may already have moved
        ' the current cell down.
        If DataGridView1.CurrentCell.RowIndex = (DataGridView1.RowCount - 1) Then
            i = 0
        Else
            i = 1
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_kala()

        End If
        ' A zero or blank quantity only shows a prompt. The row is still saved by sabt2 at the
        ' end.
        If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
        check_tadad()


        Dim cmd2 As New SqlDataAdapter()
        Dim data2 As New DataSet
        cmd2.SelectCommand = New SqlCommand()
        cmd2.SelectCommand.Connection = Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 4 Then

            ' Only the first row of sabt_asnad is read, for its flag.
            cmd2.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "

            cmd2.SelectCommand.CommandType = CommandType.Text
            cmd2.Fill(data2, "anbar")
            check_tadad()

            If mojo.Rows.Count > 0 Then
                ' The flag is compared as text. Only "False" puts mojode back into the quantity
                ' and shows an error. Any other value, such as "True", shows an information
                ' message and keeps the typed quantity.
                If data2.Tables("anbar").Rows(0).Item(0).ToString = "False" Then

                    DataGridView1.CurrentRow.Cells(4).Value = mojode
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    check_tadad()

                Else
                    Pmsgbox.ShowMessage(1, "تعداد وارده موجودی انبار را منفی می کند ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
            data2 = Nothing

        End If
        Try
            ' The cap is 9999999.99. For example, 12345678 is rejected, the quantity is reset to
            ' 0, and the cell is recorded for KeyUp.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception

        End Try


        ' This runs for every column, after all the corrections above, so the saved row holds the
        ' corrected values.
        sabt2()

    End Sub

    ''' <summary>
    ''' Every cell value change while rows are shown triggers a save, including values that code
    ''' assigns.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            sabt2()
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' Nothing is refreshed while TextBox1 differs from TextBox22.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then

        Else
            Try
                If Trim(TextBox1.Text) <> "-1" Then
                    Dim cmd2 As New SqlDataAdapter()
                    Dim data2 As New DataSet
                    cmd2.SelectCommand = New SqlCommand()
                    cmd2.SelectCommand.Connection = Form_voroda.con
                    ' The sum comes from havale_a_m and not havale_a_m2. A SUM over no rows gives
                    ' NULL, whose text Val turns into 0.
                    cmd2.SelectCommand.CommandText = "SELECT sum(tadad) FROM  havale_a_m where code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali"
                    cmd2.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd2.SelectCommand.CommandType = CommandType.Text
                    cmd2.Fill(data2, "factor_kh92")
                    If data2.Tables("factor_kh92").Rows.Count > 0 Then
                        TextBox5.Text = Val(data2.Tables("factor_kh92").Rows(0).Item(0).ToString)
                    End If
                    data2 = Nothing
                End If
            Catch ex As Exception
            End Try
            ' TextBox1 stays editable only if TextBox9 is non-blank, TextBox1 is blank or the grid
            ' has no rows. Otherwise it is locked while lines exist.
            If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
                TextBox1.Enabled = True
            Else
                TextBox1.Enabled = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the next blank line after Enter on the quantity of the last row. It requires TextBox9
    ''' to be zero and both the code and the quantity to be positive.
    ''' </summary>
    Private Sub insert1()
        If Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = (DataGridView1.Rows.Count - 1) And DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 Then

            Dim cmd3 As New SqlCommand()
            cmd3.Connection = Form_voroda.con
            cmd3.CommandText = "insert into havale_a_m2 (salmali,code_h,r,tadad,code_a)values(@salmali,@code_h,@r,@tadad,@code_a)"
            ' salmali for the new line comes from Form_main.TextBox5, while the other queries use
            ' codesalmali.
            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd3.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
            ' r is the shown row count plus one, so a grid with three rows inserts r = 4 with
            ' tadad 0.
            cmd3.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
            cmd3.Parameters.AddWithValue("@tadad", 0)
            cmd3.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            cmd3.ExecuteNonQuery()
            ' db_show is called right after the insert, and the current cell is then set to cell 0
            ' of the grid's last row.
            db_show()
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
        End If
    End Sub

    ''' <summary>
    ''' On Enter, this runs the lighter code check, saves the row and may append a line. Function
    ''' keys call the form's commands.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                If DataGridView1.CurrentCell.RowIndex = (DataGridView1.RowCount - 1) Then
                    i = 0
                Else
                    i = 1
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    ' test_code_kala1 does not fill name cells or open the chooser. Its only
                    ' visible effect is clearing the row when no code matches.
                    test_code_kala1()

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                ' The save comes before insert1, so the current line is stored before the new line
                ' is appended.
                sabt2()
                If e.KeyCode <> Keys.Tab Then
                    insert1()
                End If

            End If

        End If


        If DataGridView1.Rows.Count > 0 And Not DataGridView1.ReadOnly Then

            ' F1 opens the group chooser only on column 1 of a non-empty, editable grid.
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then

                Form_entakhab_goroh_kala_a.ShowDialog()

            End If
        End If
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
    End Sub

    ''' <summary>
    ''' After Enter this steers the cursor through columns 1 to 4, and it returns to a cell recorded
    ''' by a failed check. Any error is swallowed.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' On the last row or on row 0, Enter moves one column right on the same row,
                    ' as long as the target column is below 4.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And (DataGridView1.CurrentCell.ColumnIndex + 1) < 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' When i is 1 the current cell has already dropped a row, so this goes back up
                    ' one row and one column right.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And (DataGridView1.CurrentCell.ColumnIndex + 1) < 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And (DataGridView1.CurrentCell.ColumnIndex + 1) = 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    ' Column 2 is skipped, so the cursor goes on to column 4: starting from column
                    ' 1, the next stop is the quantity.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If

                    ' A cell recorded by a validation message takes priority over the moves above,
                    ' and the reset to -1 makes it apply only once.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If

            End If
            ' Tab leaves the grid for the Save button on BindingNavigator1.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = Me.BindingNavigator1
                Me.SaveToolStripButton.Select()
            End If
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()

            End If
        Catch ex As Exception

        End Try
        ' Focus goes back to the form after every key release, including Tab.
        Me.Focus()
    End Sub


End Class
