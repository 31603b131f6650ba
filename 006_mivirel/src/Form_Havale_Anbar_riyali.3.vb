' Handles entry for a form whose header rows go to havale_a1 and whose numbered line rows go to
' havale_a2, all keyed by salmali, code_h, code_a and noe = 'a'. Pressing Enter in TextBox3 runs
' insert, which makes sure a header and a first line with r = 1 exist, then runs sabt1 and hands
' focus to DataGridView1. Inside the grid, KeyDown runs the lookup or check for the cell being
' left and may call insert1 to append an empty line. KeyUp then moves the current cell to the next
' column to be filled, using the fields i, j and k shared with KeyDown. Every command runs on the
' shared connection Form_voroda.con, and many failures are caught and ignored.
Imports System.Data.SqlClient

Partial Public Class Form_Havale_Anbar_riyali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Hosts SaveToolStripButton; a Tab released in the grid sends focus here and selects that
    ''' button.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Set by KeyDown on Enter: 0 when the current cell is in the last row, 1 otherwise. KeyUp
    ''' reads it to tell whether the grid's own Enter handling has already moved the cursor down a
    ''' row, which does not happen from the last row.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Gates the second branch of insert1, which appends a line on the strength of cell 10 instead
    ''' of cell 12; while False only the first branch can add a row.
    ''' </summary>
    Dim test_insert_row_bamojodemanfi As Boolean

    ''' <summary>
    ''' Appends an empty line once the user finishes the last row. TextBox9 must be 0, the current
    ''' cell must be column 10 of the last row, and column 3 must be non-blank. The first branch
    ''' also needs cell 12 non-zero; the second needs cell 10 non-zero and
    ''' test_insert_row_bamojodemanfi True. Both branches run the same insert, copy and reload. A
    ''' cell holding Nothing makes ToString throw, and the outer Catch then ends the method with
    ''' nothing inserted.
    ''' </summary>
    Private Sub insert1()
        Try

            If Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 10 And Not (Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "") And Not (Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) = 0) Then

                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into havale_a2 (salmali,code_h,r,tadad,mab_v,code_a,noe)values(@salmali,@code_h,@r,@tadad,@mab_v,@code_a,@noe)"
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                ' The new line number follows the grid count: with 3 rows loaded, r = 4. tadad and
                ' mab_v start at 0 for the user to fill in.
                cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                cmd.Parameters.AddWithValue("@tadad", 0)
                cmd.Parameters.AddWithValue("@mab_v", 0)
                cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                cmd.Parameters.AddWithValue("@noe", "a")
                cmd.ExecuteNonQuery()

                ' With CopyTMH set, cells 15 to 18 of the row just finished are copied onto the
                ' new line, which is found by the same r. The grid is not reloaded until db_show,
                ' so Rows.Count + 1 is still 4 in the example. A failure here is ignored and the
                ' new line stays without those codes.
                If CopyTMH = True Then

                    Try
                        Dim cmd2 As New SqlClient.SqlCommand
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = " update havale_a2 set code_k_m=@code_k_m,code_m_m=@code_m_m ,code_k_t=@code_k_t,code_m_t=@code_m_t  where noe='a' and code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali and noe='a' and  r='" & DataGridView1.Rows.Count + 1 & "'"
                        cmd2.CommandType = CommandType.Text
                        cmd2.Parameters.AddWithValue("@code_k_m", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_m_m", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_k_t", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_m_t", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                        ' The line is matched on codesalmali, while the insert above stored
                        ' Form_main.TextBox5.Text; the update reaches the new line only when the
                        ' two agree.
                        cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd2.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                ' Reloading brings the new empty line into the grid; the cursor then goes to
                ' column 0 of the last row so typing continues there.
                db_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

            ElseIf Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 10 And Not (Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) = "") And Not (Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0) And test_insert_row_bamojodemanfi = True Then

                ' Same insert, copy and reload as the branch above, reached when cell 12 is 0 but
                ' the quantity in cell 10 is set.
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = "insert into havale_a2 (salmali,code_h,r,tadad,mab_v,code_a,noe)values(@salmali,@code_h,@r,@tadad,@mab_v,@code_a,@noe)"
                cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
                cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                cmd.Parameters.AddWithValue("@tadad", 0)
                cmd.Parameters.AddWithValue("@mab_v", 0)
                cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                cmd.Parameters.AddWithValue("@noe", "a")
                cmd.ExecuteNonQuery()

                If CopyTMH = True Then

                    Try
                        Dim cmd2 As New SqlClient.SqlCommand
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = " update havale_a2 set code_k_m=@code_k_m,code_m_m=@code_m_m ,code_k_t=@code_k_t,code_m_t=@code_m_t  where noe='a' and code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali and noe='a' and  r='" & DataGridView1.Rows.Count + 1 & "'"
                        cmd2.CommandType = CommandType.Text
                        cmd2.Parameters.AddWithValue("@code_k_m", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_m_m", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_k_t", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                        cmd2.Parameters.AddWithValue("@code_m_t", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                        cmd2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd2.ExecuteNonQuery()
                    Catch ex As Exception
                    End Try
                End If
                db_show()
                DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

            End If
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' For Enter, records in i whether the cell is in the last row, runs the check for the column
    ''' being left, calls sabt2 and may append a line through insert1. F1 opens a picker dialog for
    ''' the current column; F2, F4, F5, F6 and F8 call ne, sabt_a, del, print and b_sabt. Any
    ''' exception is swallowed.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then

                If DataGridView1.Rows.Count > 0 Then
                    ' The selection color is made white here and set back to LightSkyBlue in
                    ' KeyUp, so the highlight does not flash on the cell the grid passes through
                    ' between the two events.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                        i = 0
                    Else
                        i = 1
                    End If
                    ' Column 3 is checked by test_code_kala1 only while cell 19 of the row is 0; a
                    ' non-zero cell 19 skips the check.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 And Val(DataGridView1.CurrentRow.Cells(19).Value.ToString) = 0 Then
                        test_code_kala1()
                    End If

                    ' Columns 7 and 5 are resolved on Enter by code_hasab_t and code_hasab_m;
                    ' these are the same columns F1 serves through Form_entakhab_hasab_a.
                    If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                        code_hasab_t()
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 5 Then
                        code_hasab_m()
                    End If

                    ' Leaving column 10 with a 0 in it stores the cell's position in j and k and
                    ' shows an error; KeyUp then returns the cursor to that cell instead of moving
                    ' on, and resets j to -1.
                    If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                        Call Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If

                    ' Column 11 with 0 in cell 12 also records j and k, so KeyUp returns to column
                    ' 11, but no message is shown.
                    If DataGridView1.CurrentCell.ColumnIndex = 11 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) = 0 Then
                        j = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    End If
                    ' sabt2 runs before insert1, so it sees the grid as it stands before insert1
                    ' adds a line and reloads it through db_show.
                    sabt2() 'baraye jam kori
                    ' insert1 is tried only while TextBox6 holds 0; insert1 then applies its own
                    ' checks on TextBox9 and the current cell.
                    If Not (e.KeyCode = Keys.Tab) And Val(TextBox6.Text) = 0 Then
                        insert1()    'baraye in ke 1 satr vared konad
                    End If

                End If
            End If
            ' F1 pickers work only while the grid has rows and TextBox9 holds 0. The column 3 and
            ' column 1 pickers also need the grid to be editable; the column 5 and 7 pickers do
            ' not.
            If DataGridView1.Rows.Count > 0 And Val(TextBox9.Text) = 0 Then

                If DataGridView1.Rows.Count > 0 And Not (DataGridView1.ReadOnly = True) Then
                    If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 Then


                        ' The column 3 picker opens only when cell 13 is 0.
                        ' ClsFunction.test_NomayeshKala decides the dialog:
                        ' Form_entakhab_goroh_kala_a when it returns False, Form_entakhab_kala1
                        ' otherwise.
                        If Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) = 0 Then
                            If ClsFunction.test_NomayeshKala() = False Then
                                Form_entakhab_goroh_kala_a.ShowDialog()
                            Else
                                Form_entakhab_kala1.ShowDialog()
                            End If
                        End If

                    End If

                    If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                        Form_entakhab_DarkhatA.ShowDialog()
                    End If
                End If
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 5 Then

                    ' The shared dialog Form_entakhab_hasab_a gets noe = 10 from column 5 and noe
                    ' = 20 from column 7.
                    Form_entakhab_hasab_a.noe = 10
                    Form_entakhab_hasab_a.ShowDialog()
                End If
                If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 7 Then

                    Form_entakhab_hasab_a.noe = 20
                    Form_entakhab_hasab_a.ShowDialog()
                End If
            End If
            ' These keys act from any column, whatever TextBox9 holds and whether or not the grid
            ' is read-only.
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

            Exit Sub
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Runs after the grid has handled Enter itself. Outside the last row (i = 1) the grid has
    ''' already moved down a row, so the cursor goes back up one row and one column right; in the
    ''' last row (i = 0) it just moves right. Columns 2, 4 and 6 are skipped, and column 8 jumps to
    ''' 10. Example: Enter on row 1, column 5 of a four-row grid lands on row 2, column 5, then row
    ''' 1, column 6, then row 1, column 7.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' After insert1 has added a line and put the cursor on column 0 of the new
                    ' last row, i is 0, so this step moves the cursor to column 1 of that row.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 11 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 11 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 11 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If

                    If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If
                    ' A cell recorded in j and k by KeyDown overrides every move above, sending
                    ' the cursor back to the entry that still needs a value.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If
            End If
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            ' check_tadad runs after every key release while at least one row is displayed, partly
            ' visible rows included.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If
        Catch ex As Exception
        End Try
        ' Focus returns to the form after every key release, even when an exception was caught
        ' above.
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Makes sure the entry shown in the form exists in the database before lines are typed, and
    ''' does nothing once the grid has rows. With TextBox1 blank it takes a new code from max_code;
    ''' with a code already in TextBox1 it adds only the rows that are missing.
    ''' </summary>
    Private Sub insert()
        If Trim(TextBox1.Text) = "" And DataGridView1.Rows.Count < 1 Then

            ' New entry: the first line (r = 1) is written before the header row in havale_a1,
            ' both under the code from max_code.
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into havale_a2(salmali,code_h,r,code_a,noe)values(@salmali,@code_h,@r,@code_a,@noe)"
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd.Parameters.AddWithValue("@code_h", max_code)
            cmd.Parameters.AddWithValue("@r", 1)
            cmd.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            cmd.Parameters.AddWithValue("@noe", "a")

            cmd.ExecuteNonQuery()
            Dim cmd2 As New SqlClient.SqlCommand
            cmd2.Connection = Form_voroda.con
            cmd2.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,noe,masrafkonande,shobe,mahal)values(@salmali,@code_h,@date,@sharh,@code_a,@noe,@masrafkonande,@shobe,@mahal)"
            cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd2.Parameters.AddWithValue("@code_h", max_code)
            cmd2.Parameters.AddWithValue("@date", TextBox2.Text)
            cmd2.Parameters.AddWithValue("@sharh", TextBox3.Text)

            cmd2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
            cmd2.Parameters.AddWithValue("@noe", "a")
            cmd2.Parameters.AddWithValue("@masrafkonande", tt1.Text)
            cmd2.Parameters.AddWithValue("@shobe", tt2.Text)
            cmd2.Parameters.AddWithValue("@mahal", tt3.Text)
            Try
                cmd2.ExecuteNonQuery()

            Catch ex As Exception
                ' If the header insert fails, cmd is reused with its parameters still bound to
                ' delete the line just written, so no line is left without a header; the error is
                ' then shown and the method stops.
                cmd.CommandText = "delete from havale_a2 where salmali=@salmali and code_h=@code_h and r=@r and code_a=@code_a and noe=@noe"
                cmd.ExecuteNonQuery()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Try
                ' TextBox1 gets one less than what max_code returns at this point; an error here
                ' is ignored and leaves TextBox1 as it was.
                TextBox1.Text = Val(max_code()) - 1
            Catch ex As Exception

            End Try
        ElseIf DataGridView1.Rows.Count < 1 And Not (Trim(TextBox1.Text) = "") Then
            ' Existing code: the header is looked up by code_a, code_h and codesalmali and
            ' inserted with falag1 = 1 only when missing. A failed header insert is ignored, and
            ' the line check below still runs.
            Dim dt As New DataTable
            Dim cmdSel As New SqlClient.SqlCommand(" SELECT code_h FROM  havale_a1 where code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali ", Form_voroda.con)
            cmdSel.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            Using da As New SqlDataAdapter(cmdSel)
                da.Fill(dt)
            End Using
            If dt.Rows.Count < 1 Then
                Dim Cmd2 As New SqlClient.SqlCommand
                Cmd2.Connection = Form_voroda.con
                Cmd2.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag1,noe,masrafkonande,shobe,mahal)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@noe,@masrafkonande,@shobe,@mahal)"
                Cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                Cmd2.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                Cmd2.Parameters.AddWithValue("@date", TextBox2.Text)
                Cmd2.Parameters.AddWithValue("@sharh", TextBox3.Text)
                Cmd2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
                Cmd2.Parameters.AddWithValue("@falag", 1) 'baraye inke anbar nadarad
                Cmd2.Parameters.AddWithValue("@noe", "a")
                Cmd2.Parameters.AddWithValue("@masrafkonande", tt1.Text)
                Cmd2.Parameters.AddWithValue("@shobe", tt2.Text)
                Cmd2.Parameters.AddWithValue("@mahal", tt3.Text)
                Try
                    Cmd2.ExecuteNonQuery()

                Catch ex As Exception
                End Try
            End If
            Dim dt2 As New DataTable
            Dim cmdSel2 As New SqlClient.SqlCommand(" SELECT code_h FROM  havale_a2 where noe='a' and code_a=" & Val(TextBox7.Text) & " and code_h='" & Val(TextBox1.Text) & "' and salmali=@salmali ", Form_voroda.con)
            cmdSel2.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            Using da2 As New SqlDataAdapter(cmdSel2)
                da2.Fill(dt2)
            End Using
            ' The first line, with r = 1, is added only if the voucher has no lines. TextBox22 is
            ' set once that insert succeeds; a failure is shown.
            If dt2.Rows.Count < 1 Then
                Dim cmd2 As New SqlClient.SqlCommand
                cmd2.Connection = Form_voroda.con
                cmd2.CommandText = "insert into havale_a2(salmali,code_h,r,code_a,noe)values(@salmali,@code_h,@r,@code_a,@noe)"
                cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd2.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                cmd2.Parameters.AddWithValue("@r", 1)

                cmd2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))

                cmd2.Parameters.AddWithValue("@noe", "a")
                Try
                    cmd2.ExecuteNonQuery()
                    TextBox22.Text = Trim(TextBox1.Text)
                    db_show()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        End If


    End Sub
    ''' <summary>
    ''' Writes only the header row for the code in TextBox1, with falag = 1, and on success copies
    ''' that code into TextBox22, which the TextBox3 Enter handler compares with TextBox1. On
    ''' failure TextBox22 keeps its old value.
    ''' </summary>
    Private Sub insert_aval()
        Dim Cmd2 As New SqlClient.SqlCommand
        Cmd2.Connection = Form_voroda.con
        Cmd2.CommandText = "insert into havale_a1(salmali,code_h,date,sharh,code_a,falag,noe,masrafkonande,shobe,mahal)values(@salmali,@code_h,@date,@sharh,@code_a,@falag,@noe,@masrafkonande,@shobe,@mahal)"
        Cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        Cmd2.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
        Cmd2.Parameters.AddWithValue("@date", TextBox2.Text)
        Cmd2.Parameters.AddWithValue("@sharh", TextBox3.Text)
        Cmd2.Parameters.AddWithValue("@code_a", Val(TextBox7.Text))
        Cmd2.Parameters.AddWithValue("@falag", 1)
        Cmd2.Parameters.AddWithValue("@noe", "a")
        Cmd2.Parameters.AddWithValue("@masrafkonande", tt1.Text)
        Cmd2.Parameters.AddWithValue("@shobe", tt2.Text)
        Cmd2.Parameters.AddWithValue("@mahal", tt3.Text)
        Try
            Cmd2.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Up moves focus to tt3. Enter proceeds only when TextBox1 matches TextBox22; otherwise an
    ''' error naming namekarbar is shown and nothing is written.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown


        If e.KeyCode = Keys.Up Then
            tt3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then

            ' Both sides are trimmed, so surrounding spaces do not count: " 12" matches "12".
            If Not (Trim(TextBox1.Text) = Trim(TextBox22.Text)) Then

                Call Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Else

                ' insert creates any missing rows before sabt1 runs; when the grid has rows
                ' afterwards, the cursor goes to its first cell so line entry can start, and with
                ' an empty grid focus stays on TextBox3.
                insert()
                sabt1()
                If DataGridView1.Rows.Count > 0 Then
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Focus()

                End If

            End If
        End If
    End Sub
End Class
