' Drives keyboard entry in the line grid DataGridView1 and keeps it in step with several SQL
' tables over the shared connection Form_voroda.con. KeyDown checks the cell being left, looking
' codes up in the kala and anbar tables and flagging zero quantity or amount columns, and
' dispatches function keys to the form's actions. KeyUp then moves the current cell along the row
' and calls insert. Any cell that must be revisited is stored in j and k, which KeyUp consumes.
' cheke_factor copies the lines of a matching factor_kharid2 record into factor_b_kharid2 for the
' factor number in TextBox1.
Imports System.Data.SqlClient

Partial Public Class Form_factor_b_kharid_A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by KeyDown on Enter and read by KeyUp: 0 when Enter was pressed on the grid's last row,
    ''' 1 otherwise, which picks how KeyUp repositions the current cell.
    ''' </summary>
    Dim i As Integer
    Dim anbar, kala As Double
    ''' <summary>
    ''' Runs before KeyUp for the same key. The Enter branch validates the cell being left, may
    ''' record a return cell in j and k, and calls sabt2. Function keys are dispatched even when the
    ''' grid has no rows. Any exception from the helpers, including test_code_anbar, which has no
    ''' handler of its own, reaches the outer Catch and is shown in a message box.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If DataGridView1.Rows.Count > 0 Then

                If e.KeyCode = Keys.End Then
                End If
                If e.KeyCode = Keys.Home Then


                End If
                If DataGridView1.DisplayedRowCount(True) > 0 Then
                    ' VB's And evaluates every operand, so CurrentCell is read here even when the
                    ' key is not F1.
                    If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 And Trim(TextBox9.Text) = "" Then
                        Form_entakhab_f_kharid_a.ShowDialog()
                    End If
                End If
                ' On a row other than the last, the grid itself moves down a row on Enter before
                ' KeyUp runs. Recording that case in i lets KeyUp step back to the row the user
                ' was editing.
                If e.KeyCode = Keys.Enter Then
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    ' Only Enter in column 8 of the last row is checked. A nonzero TextBox9
                    ' triggers the error box; zero does nothing.
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 8 Then
                        If Val(TextBox9.Text) = 0 Then
                        Else
                            Pmsgbox.ShowMessage(1, "فاکتور فوق ثبت شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        End If
                    End If
                    ' White selection hides the highlight while checks and dialogs run. KeyUp
                    ' restores LightSkyBlue.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

                    ' The lookup runs only while column 2 holds exactly "0" after trimming.
                    ' Because And is not short-circuit, Cells(2).Value.ToString is evaluated in
                    ' every column, and a Nothing value throws into the outer Catch.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "0" Then
                        test_code_kala()
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) = "0" Then
                        test_code_anbar()
                    End If

                    ' A zero count in column 7 records that cell in j and k, so KeyUp returns the
                    ' cursor there after the message.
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
                    ' Column 9 being zero when leaving column 8 records the cell silently, with no
                    ' message, so KeyUp also returns to it.
                    If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then

                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If
                    ' Called on every Enter, after the checks above, whether or not any of them
                    ' failed.
                    sabt2()
                End If
                ' These lookup dialogs are offered only while TextBox9 is zero. Column 2
                ' additionally requires column 1 to hold "0".
                If DataGridView1.Rows.Count > 0 And Val(TextBox9.Text) = 0 Then
                    If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 2 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0" Then
                        Form_entakhab_goroh_kala_a.ShowDialog()
                    End If
                    If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 4 Then
                        Form_entakhab_anbar_a1.ShowDialog()
                    End If
                End If

            End If

            ' The function-key actions below sit outside the row-count check, so they also fire on
            ' an empty grid.
            If e.KeyCode = Keys.F4 Then
                sabt_a()
            End If

            If e.KeyCode = Keys.F5 Then
                del()
            End If
            If e.KeyCode = Keys.F8 Then

                bargasht_sabt()

            End If
            If e.KeyCode = Keys.F2 Then

                ne()
            End If
            If e.KeyCode = Keys.F6 Then

                print()
            End If

            If e.KeyCode = Keys.Space Then
                If CheckBox1.Checked = False Then

                End If
            End If
            Try
                Dim Dataad_sanad As New SqlClient.SqlDataAdapter
                Dim DataSetad_sanad As New DataSet
                Dataad_sanad.SelectCommand = New SqlCommand
                Dataad_sanad.SelectCommand.Connection = Form_voroda.con
                Dataad_sanad.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "
                Dataad_sanad.SelectCommand.CommandType = CommandType.Text
                Dataad_sanad.Fill(DataSetad_sanad, "anbar")
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' Catches failures from any check or helper above and shows only the exception
            ' message.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End Try

    End Sub
    ''' <summary>
    ''' Completes an Enter started in KeyDown. It restores the selection colour, picks the next cell
    ''' from i, skips columns 3 and 6, honours a return cell stored in j and k, and then calls
    ''' insert. Exceptions are swallowed, and focus always goes back to the form.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp

        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' Last row (i = 0) or first row: the grid did not move down, so step right in
                    ' the same row, stopping before column 9. Example: Enter in column 7 moves to
                    ' 8; Enter in column 8 stays put, since 9 is not less than 9.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' i = 1: the grid already moved down one row, so go back to RowIndex - 1 and
                    ' step right. Leaving column 8 instead wraps to column 1 of the row the grid
                    ' moved to, which is the next line.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 9 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    ' Column 3 is never a stop. Entry from column 2 lands on 3 and is pushed on to
                    ' 4.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' Column 5 jumps two places to 7, so column 6 is skipped as well.
                    If DataGridView1.CurrentCell.ColumnIndex = 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If
                    ' A return cell recorded by KeyDown or a lookup overrides the moves above.
                    ' Resetting j to -1 makes it apply once.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                    If e.KeyCode <> Keys.Tab Then
                        insert()
                    End If
                End If
            End If
            ' Runs after every key release while the grid has rows, not only after Enter.
            If DataGridView1.Rows.Count > 0 Then
                TextBox21.Clear()
                check_tadad()
            End If
            ' Tab leaves the grid: the current cell is deselected and focus moves to TextBox12.
            If e.KeyCode = Keys.Tab Then

                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = TextBox12
            End If
        Catch ex As Exception

        End Try

        Me.Focus()
    End Sub
    ''' <summary>
    ''' Works only when TextBox1 and TextBox22 hold the same non-empty text and the current row's
    ''' column 9 is zero; otherwise it assigns nothing and returns False, VB's default. It finds a
    ''' factor_kharid1 record matching the current row's column 1 and, if one exists, replaces the
    ''' factor_b_kharid2 lines for TextBox1 with copies of that record's factor_kharid2 lines.
    ''' </summary>
    Private Function cheke_factor() As Boolean
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then

            If Trim(TextBox1.Text) <> "" And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) = 0 Then

                Dim count As Integer = DataGridView1.RowCount
                Dim DataSAL_MALI As New SqlClient.SqlDataAdapter
                Dim DataSetsal_mali As New DataSet
                DataSAL_MALI.SelectCommand = New SqlCommand
                DataSAL_MALI.SelectCommand.Connection = Form_voroda.con
                ' Resolves the code for the name in ComboBox1. Rows(0) is read below without a
                ' count check, so an unknown name throws out of this function.
                DataSAL_MALI.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
                DataSAL_MALI.SelectCommand.Parameters.AddWithValue("@name", Trim(ComboBox1.Text))
                DataSAL_MALI.Fill(DataSetsal_mali, "sal_mali")

                ' Unchecked CheckBox1 matches a record with nagde false, the same code_k and
                ' code_m as TextBox6 and TextBox7, and a nonzero, non-null sh_sanad. Checked
                ' matches nagde true with a non-empty sh_sanad. Both forms require date <=
                ' TextBox2.
                If CheckBox1.Checked = False Then
                    DataSAL_MALI.SelectCommand.CommandText = "SELECT code_f  FROM factor_kharid1  where  code_f=" & Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())) & _
                      " and   ( salmali='" & DataSetsal_mali.Tables("sal_mali").Rows(0).Item(0) & "' )and nagde='false' and code_k=" & Val(TextBox6.Text) & " and code_m=" & Val(TextBox7.Text) & "  and sh_sanad <> 0  and sh_sanad is not null  and date<=@date "
                Else
                    DataSAL_MALI.SelectCommand.CommandText = "SELECT code_f  FROM factor_kharid1  where code_f=" & Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString())) & _
                      " and  ( salmali='" & DataSetsal_mali.Tables("sal_mali").Rows(0).Item(0) & "' ) and nagde='true' and sh_sanad <>''" & _
                     " and date<=@date  "
                End If
                ' @date is added after the command text is replaced. @name stays in the
                ' collection, unused, for this and every later query on this adapter.
                DataSAL_MALI.SelectCommand.Parameters.AddWithValue("@date", Trim(TextBox2.Text))
                DataSAL_MALI.SelectCommand.CommandType = CommandType.Text
                DataSAL_MALI.Fill(DataSetsal_mali, "factor_kh1")
                ' The first matching code_f drives everything below; any further matches are
                ' ignored.
                If DataSetsal_mali.Tables("factor_kh1").Rows.Count > 0 Then
                    DataSAL_MALI.SelectCommand.Connection = Form_voroda.con
                    ' Source lines are loaded ordered by r, so the copies below keep the source
                    ' order.
                    DataSAL_MALI.SelectCommand.CommandText = "SELECT * FROM  factor_kharid2 where code_f='" & _
                        Val(DataSetsal_mali.Tables("factor_kh1").Rows(0).Item(0).ToString) & "' and salmali='" & _
                        Val(DataSetsal_mali.Tables("sal_mali").Rows(0).Item(0).ToString) & "' order by r "
                    DataSAL_MALI.SelectCommand.CommandType = CommandType.Text
                    DataSAL_MALI.Fill(DataSetsal_mali, "factor_kh221")

                    DataSAL_MALI.SelectCommand.CommandText = "SELECT * FROM  factor_b_kharid2 where code_f_b=@code_f_b and salmali='" & DataSetsal_mali.Tables("sal_mali").Rows(0).Item(0) & "'"
                    DataSAL_MALI.SelectCommand.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                    DataSAL_MALI.SelectCommand.CommandType = CommandType.Text
                    DataSAL_MALI.Fill(DataSetsal_mali, "code_f_b")

                    ' Rows(0) column 0 of this result, darsad, supplies the percentage written to
                    ' factor_b_kharid1 when TextBox12 is zero.
                    DataSAL_MALI.SelectCommand.CommandText = "SELECT  darsad,tachphiph FROM  factor_kharid1 where code_f='" & _
                        DataSetsal_mali.Tables("factor_kh1").Rows(0).Item(0) & "' and salmali='" & _
                      DataSetsal_mali.Tables("sal_mali").Rows(0).Item(0) & "'"
                    DataSAL_MALI.SelectCommand.CommandType = CommandType.Text
                    DataSAL_MALI.Fill(DataSetsal_mali, "code_f1")
                    Dim cmd1 As New SqlClient.SqlCommand
                    cmd1.Connection = Form_voroda.con
                    ' Deletes existing lines for this factor whose mablag_k is zero or null or
                    ' whose code_f is not '0', leaving only lines with a nonzero mablag_k and
                    ' code_f '0' before the copies are added.
                    cmd1.CommandText = " delete from  factor_b_kharid2  where code_f_b=" & Val(TextBox1.Text) & " and( mablag_k=0 or mablag_k is null or mablag_k=0 or mablag_k is null or  code_f <> '0' )  and salmali='" & codesalmali & "'  "
                    cmd1.CommandType = CommandType.Text
                    cmd1.ExecuteNonQuery()

                    ' This loop declares its own i, so the form-level i used by KeyUp is not
                    ' changed.
                    For i As Integer = 0 To DataSetsal_mali.Tables("factor_kh221").Rows.Count - 1
                        Dim cmd5 As New SqlClient.SqlCommand
                        cmd5.Connection = Form_voroda.con
                        cmd5.CommandText = "insert into factor_b_kharid2  ( salmali,code_f_b,r,code_f,code_k,name_k,code_a,name_a,vahad,tadad,mablag_v,mablag_k,code_k_g,code_k_k )values( @salmali,@code_f_b,@r,@code_f,@code_k,@name_k,@code_a,@name_a,@vahad,@tadad,@mablag_v,@mablag_k,@code_k_g,@code_k_k )"


                        ' The year is taken from Form_main.TextBox5 here, while the delete and
                        ' update use codesalmali.
                        cmd5.Parameters.AddWithValue("@salmali", Val(Form_main.TextBox5.Text))

                        If Trim(TextBox1.Text) = "" Then
                            cmd5.Parameters.AddWithValue("@code_f_b", 0)
                        Else
                            cmd5.Parameters.AddWithValue("@code_f_b", TextBox1.Text)

                        End If
                        ' Row numbers continue after the grid's current row count. With 4 grid
                        ' rows, copies get r = 5, 6, 7, … Count and amount start at 0 so the user
                        ' fills them in.
                        cmd5.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + i + 1)
                        cmd5.Parameters.AddWithValue("@code_f", Val(DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(1).ToString))

                        cmd5.Parameters.AddWithValue("@code_k", Trim(DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(3).ToString))
                        cmd5.Parameters.AddWithValue("@name_k", DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(9).ToString)

                        cmd5.Parameters.AddWithValue("@code_a", Val(DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(4).ToString))
                        cmd5.Parameters.AddWithValue("@name_a", DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(5).ToString)
                        cmd5.Parameters.AddWithValue("@vahad", DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(10).ToString)

                        cmd5.Parameters.AddWithValue("@tadad", 0)
                        cmd5.Parameters.AddWithValue("@mablag_v", Val(DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(7).ToString))
                        cmd5.Parameters.AddWithValue("@mablag_k", 0)
                        cmd5.Parameters.AddWithValue("@code_k_g", Val(DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(11).ToString))
                        cmd5.Parameters.AddWithValue("@code_k_k", Val(DataSetsal_mali.Tables("factor_kh221").Rows(i).Item(12).ToString))
                        cmd5.ExecuteNonQuery()
                    Next
                    ' The percentage is taken from the source invoice only when TextBox12 is still
                    ' zero, so a value already entered is kept.
                    If Val(Me.TextBox12.Text) = 0 Then
                        Dim cmd11 As New SqlClient.SqlCommand
                        cmd11.Connection = Form_voroda.con
                        cmd11.CommandText = " update factor_b_kharid1 set darsad=@darsad where code_f_b=@code_f_b and salmali='" & codesalmali & "'"
                        cmd11.CommandType = CommandType.Text
                        cmd11.Parameters.AddWithValue("@code_f_b", TextBox1.Text)
                        cmd11.Parameters.AddWithValue("@darsad", Val(DataSetsal_mali.Tables("code_f1").Rows(0).Item(0).ToString))
                        cmd11.ExecuteNonQuery()
                        TextBox12.Text = Trim(DataSetsal_mali.Tables("code_f1").Rows(0).Item(0).ToString)
                    End If

                    Dim satr As Integer = DataGridView1.CurrentCell.RowIndex
                    db_show()

                    cheke_factor = True
                    ' After db_show reloads the grid, the copied lines are assumed to be last.
                    ' Example: 7 rows with 3 copied puts the cursor on row 4, column 6.
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - DataSetsal_mali.Tables("factor_kh221").Rows.Count).Cells(6)

                Else
                    ' Not found: j and k keep the cell so KeyUp returns to it, and the entered
                    ' number is reset to 0.
                    cheke_factor = False
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "فاکتور مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.Rows(j).Cells(k).Value = 0

                End If
                DataSetsal_mali = Nothing

            End If

        End If
    End Function
    ''' <summary>
    ''' Called from KeyDown when column 2 holds "0". A single match fills the name-related cells; no
    ''' match or several matches clear the row's item cells. Exceptions are swallowed, and the
    ''' function then returns False by default.
    ''' </summary>
    Private Function test_code_kala() As Boolean


        Try
            Dim DataKALa As New SqlClient.SqlDataAdapter
            Dim DataSetkala As New DataSet
            DataKALa.SelectCommand = New SqlCommand
            DataKALa.SelectCommand.Connection = Form_voroda.con
            ' Loads every kala row for the year and matches in memory rather than filtering in
            ' SQL.
            DataKALa.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali='" & codesalmali & "')"
            DataKALa.SelectCommand.CommandType = CommandType.Text
            DataKALa.Fill(DataSetkala, "kala")
            Dim tedad_satr, i, IND2, tedad As Integer
            tedad_satr = 0
            tedad = 0
            For i = 0 To DataSetkala.Tables("kala").Rows.Count - 1
                ' A row matches when its first two columns, trimmed and joined, equal the cell
                ' text. Example: "12" and "05" match the cell value "1205". Every match is
                ' counted, and IND2 keeps the last one.
                If Trim(Trim(DataSetkala.Tables("kala").Rows(i)(0).ToString) & Trim(DataSetkala.Tables("kala").Rows(i)(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) Then
                    tedad_satr = 1
                    IND2 = i
                    tedad = tedad + 1
                End If
            Next
            ' No match: the row's item cells 2, 3, 6, 10 and 11 are reset, and j and k are set so
            ' KeyUp returns the cursor to this cell.
            If tedad_satr = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

                Pmsgbox.ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(2).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(10).Value = 0
                DataGridView1.CurrentRow.Cells(11).Value = 0

                Return False

            Else
                ' Exactly one match copies kala columns 2 and 3 into cells 3 and 6, and columns 0
                ' and 1 into the hidden key cells 10 and 11.
                If tedad = 1 Then

                    DataGridView1.CurrentRow.Cells(3).Value = Trim(DataSetkala.Tables("kala").Rows(IND2)(2).ToString)
                    DataGridView1.CurrentRow.Cells(6).Value = Trim(DataSetkala.Tables("kala").Rows(IND2)(3).ToString)
                    DataGridView1.CurrentRow.Cells(10).Value = Trim(DataSetkala.Tables("kala").Rows(IND2)(0).ToString)
                    DataGridView1.CurrentRow.Cells(11).Value = Trim(DataSetkala.Tables("kala").Rows(IND2)(1).ToString)
                    Return True
                Else

                    ' Several matches: the filter string for Form_select_kalaa is built from cell
                    ' 2 before that cell is cleared, then the dialog lets the user choose.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) & " "
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        test_code_kala = False
                        DataGridView1.CurrentRow.Cells(2).Value = 0
                        DataGridView1.CurrentRow.Cells(6).Value = ""
                        DataGridView1.CurrentRow.Cells(3).Value = ""
                        DataGridView1.CurrentRow.Cells(10).Value = 0
                        DataGridView1.CurrentRow.Cells(11).Value = 0
                        Form_select_kalaa.ShowDialog()
                    End If
                End If


            End If
            DataSetkala = Nothing
        Catch ex As Exception

        End Try


    End Function
    ''' <summary>
    ''' Called from KeyDown when column 4 holds "0". It looks up the anbar row whose code equals
    ''' that cell and writes its column 1 into cell 5, or clears the pair and shows an error. It has
    ''' no Try, so database errors reach KeyDown's Catch.
    ''' </summary>
    Private Function test_code_anbar() As Boolean


        Dim DataANBAR As New SqlClient.SqlDataAdapter
        Dim DataSetanbar As New DataSet
        DataANBAR.SelectCommand = New SqlCommand
        DataANBAR.SelectCommand.Connection = Form_voroda.con
        Dim DataSAL_MALI As New SqlClient.SqlDataAdapter
        Dim DataSetsal_mali As New DataSet
        DataSAL_MALI.SelectCommand = New SqlCommand
        DataSAL_MALI.SelectCommand.Connection = Form_voroda.con
        DataSAL_MALI.SelectCommand.CommandText = "SELECT code FROM sal_mali  where  name=@name"
        DataSAL_MALI.SelectCommand.Parameters.AddWithValue("@name", Trim(ComboBox1.Text))
        DataSAL_MALI.Fill(DataSetsal_mali, "sal_mali")

        ' The code is passed as a parameter, while the year comes from codesalmali, not from the
        ' sal_mali lookup just above.
        DataANBAR.SelectCommand.CommandText = "SELECT *  FROM anbar where code=@code and  salmali='" & codesalmali & "'"
        DataANBAR.SelectCommand.Parameters.AddWithValue("@code", Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))

        DataANBAR.SelectCommand.CommandType = CommandType.Text
        DataANBAR.Fill(DataSetanbar, "anbar")
        ' No row: cell 4 is reset to 0 and cell 5 is emptied. j and k are set so KeyUp brings the
        ' cursor back here.
        If DataSetanbar.Tables("anbar").Rows.Count < 1 Then

            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            j = DataGridView1.CurrentCell.RowIndex
            DataGridView1.CurrentRow.Cells(5).Value = ""
            DataGridView1.CurrentRow.Cells(4).Value = 0
            Pmsgbox.ShowMessage(1, "انبار موجود نمی باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            test_code_anbar = False
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex

        Else
            ' Only the first returned row is used if the code matches more than one.
            DataGridView1.CurrentRow.Cells(5).Value = Trim(DataSetanbar.Tables("anbar").Rows(0)(1).ToString)
            test_code_anbar = True


        End If
        DataSetanbar = Nothing

    End Function
End Class
