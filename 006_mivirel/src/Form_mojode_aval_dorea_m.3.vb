' Manages a grid of opening-stock rows stored in mojode_aval_dore_m. Each row is keyed by form
' code (TextBox1) and fiscal year (codesalmali). Cell edits and key events check the item code
' against the kala table, check the quantity, move the focus through the grid and call sabt2. The
' field i and the j/k pair are set during editing and read by KeyUp to decide where focus goes
' next. A form is registered by sabt (sabt=1), reverted by b_sabt (sabt=0) and removed by del.
' These run only while TextBox1 matches TextBox22, and TextBox10 mirrors the registered flag. Adad
' turns a number into Persian words.
Imports System.Data.SqlClient

Partial Public Class Form_mojode_aval_dorea_m
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 0 when the edited cell is on the last grid row and to 1 otherwise, by CellEndEdit and
    ''' the Enter branch of KeyDown. KeyUp reads it to decide whether to step back up a row.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Looks up the code typed in column 1 of the current row among the kala rows of the current
    ''' fiscal year. It returns True only when exactly one row matches. Any exception is swallowed,
    ''' and the function then returns False.
    ''' </summary>
    Private Function test_code_kala() As Boolean
        Try
            Dim my_adp As New SqlDataAdapter
            Dim my_ds As New DataSet
            my_adp.SelectCommand = New SqlCommand
            my_adp.SelectCommand.Connection = Form_voroda.con
            ' Every item of the year is fetched, and the match is done in memory, because the code
            ' being compared is built from two columns.
            my_adp.SelectCommand.CommandText = "SELECT *FROM kala where  ( salmali=@salmali)"
            my_adp.SelectCommand.CommandType = CommandType.Text
            my_adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            my_adp.Fill(my_ds, "kala")
            Dim n As Integer
            Dim found As Integer
            Dim row_k As Integer
            Dim count_k As Integer
            found = 0
            count_k = 0
            For n = 0 To my_ds.Tables("kala").Rows.Count - 1
                ' A kala row matches when its first two columns, trimmed and joined, equal the
                ' cell text. For example, "12" and "05" give "1205", which matches a cell holding
                ' "1205". count_k counts the matches, and row_k keeps the last match.
                If Trim(Trim(my_ds.Tables("kala").Rows(n).Item(0).ToString) & Trim(my_ds.Tables("kala").Rows(n).Item(1).ToString)) = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) Then
                    found = 1
                    row_k = n
                    count_k = count_k + 1

                End If
            Next

            ' On no match the row is blanked, and its position is stored in j/k so that KeyUp can
            ' return focus to this cell after the error message.
            If found = 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                j = DataGridView1.CurrentCell.RowIndex()
                k = DataGridView1.CurrentCell.ColumnIndex()
                ShowMessage(1, "کد کالا موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentRow.Cells(1).Value = 0
                DataGridView1.CurrentRow.Cells(2).Value = ""
                DataGridView1.CurrentRow.Cells(3).Value = ""
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = 0
                test_code_kala = False
            Else
                ' With a single match, the name-like columns 2 and 3 are filled in. The two key
                ' parts are copied into cells 5 and 6, and KeyDown later requires cell 6 to be
                ' non-zero before inserting.
                If count_k = 1 Then
                    DataGridView1.CurrentRow.Cells(2).Value = (Trim(my_ds.Tables("kala").Rows(row_k).Item(2).ToString))
                    DataGridView1.CurrentRow.Cells(3).Value = (Trim(my_ds.Tables("kala").Rows(row_k).Item(3).ToString))
                    DataGridView1.CurrentRow.Cells(5).Value = Trim(my_ds.Tables("kala").Rows(row_k).Item(0).ToString)
                    DataGridView1.CurrentRow.Cells(6).Value = Trim(my_ds.Tables("kala").Rows(row_k).Item(1).ToString)
                    test_code_kala = True
                Else
                    ' With several matches, the typed code is turned into a filter string for
                    ' Form_select_kalaa before cell 1 is cleared. Reversing the order would build
                    ' the filter from 0.
                    Form_select_kalaa.s = " and code_k=" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & " "
                    j = DataGridView1.CurrentCell.RowIndex()
                    k = DataGridView1.CurrentCell.ColumnIndex()
                    test_code_kala = False
                    DataGridView1.CurrentRow.Cells(1).Value = 0
                    DataGridView1.CurrentRow.Cells(2).Value = ""
                    DataGridView1.CurrentRow.Cells(3).Value = ""
                    DataGridView1.CurrentRow.Cells(5).Value = 0
                    DataGridView1.CurrentRow.Cells(6).Value = 0
                    ' Modal, so the cells cleared above stay blank until the selection dialog
                    ' closes.
                    Form_select_kalaa.ShowDialog()

                End If
            End If

            my_ds = Nothing

        Catch ex As Exception

        End Try

    End Function
    ''' <summary>
    ''' Runs after each cell edit. It normalises the quantity, records the last-row flag, checks the
    ''' item code and the quantity, and ends with sabt2.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
            Try
                ' Quantities are stored as absolute values, so "-5" becomes 5. Text that Val
                ' cannot read becomes 0.
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception

            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White


        ' The flag must be set here because the grid moves the current cell before KeyUp runs.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If

        If DataGridView1.CurrentCell.ColumnIndex = 1 Then
            test_code_kala()

        End If

        ' A zero quantity only produces a warning and stores j/k. The value is kept.
        If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex()
            k = DataGridView1.CurrentCell.ColumnIndex()
            ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Try
            ' Quantities above 9999999.99 are rejected and reset to 0, for example 12000000. The
            ' cell position is stored so that KeyUp returns focus to the quantity.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(4).Value = 0
                j = DataGridView1.CurrentCell.RowIndex()
                k = DataGridView1.CurrentCell.ColumnIndex()
            End If
        Catch ex As Exception
        End Try
        sabt2()
    End Sub

    ''' <summary>
    ''' sabt2 runs on every key press, before any key is examined. F1 in the item-code column opens
    ''' the item-group picker, but only while the grid is editable.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        sabt2()
        If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                Form_entakhab_goroh_kala_a.ShowDialog()
            End If
        End If


        If e.KeyCode = Keys.Enter Then


            If DataGridView1.Rows.Count > 0 Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' Same last-row test as in CellEndEdit, repeated because Enter can be pressed
                ' without an edit ending.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If


                ' A new row is added through insert1 only when Enter is pressed on the quantity of
                ' the last row and that row has a looked-up name and a non-zero key part in cell
                ' 6. Focus then goes to column 0 of whichever row is last after insert1.
                If DataGridView1.ReadOnly = False And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 Then
                    insert1()
                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)

                End If

                ' An empty or zero item code is run through the lookup again, which shows the
                ' not-found message and stores j/k.
                If DataGridView1.CurrentCell.ColumnIndex = 1 And (Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "" Or Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) = "0") Then
                    test_code_kala()
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 4 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex()
                    k = DataGridView1.CurrentCell.ColumnIndex()
                    ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
            ' These checks sit inside the Enter block, so they compare the same key code that was
            ' already matched as Enter.
            If e.KeyCode = Keys.F4 Then
                sabt()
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
        End If

    End Sub

    ''' <summary>
    ''' Moves the focus after Enter, working from where the grid has already placed the current cell
    ''' and from the flag i. It runs the function-key commands after that, outside the Try.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp


        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    ' The selection colour is restored here after being set to white on KeyDown
                    ' and CellEndEdit.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                    ' On the last row, or on row 0, focus moves one column right in the same row,
                    ' as long as the target column is below 4.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' Elsewhere the grid has already moved down a row, so focus goes back up one
                    ' row and one column right. For example, after editing row 3, column 1, the
                    ' grid is on row 4, column 1, and focus lands on row 3, column 2.
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    Else
                        If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 4 Then
                            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)
                        End If
                    End If
                    ' Columns 2 and 3 are filled by the lookup, so focus skips past them to the
                    ' quantity in column 4. Column 2 jumps by two columns and column 3 by one.
                    If DataGridView1.CurrentCell.ColumnIndex = 3 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If
                    ' A position stored by a failed check overrides all of the above. It is used
                    ' once, and -1 marks it as consumed.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If

                End If
            End If

        Catch ex As Exception

        End Try

        If e.KeyCode = Keys.F4 Then
            sabt()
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
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
    End Sub
    ''' <summary>
    ''' Removes the incomplete rows of the current form and year, meaning rows whose item code is
    ''' blank or null or whose quantity is zero or null. Complete rows are left alone.
    ''' </summary>
    Private Sub del_k()
        Dim cmd_del_kh_k As New SqlCommand
        cmd_del_kh_k.Connection = Form_voroda.con
        cmd_del_kh_k.CommandText = " delete from  mojode_aval_dore_m  where code=@code and ( code_k='' or code_k is null or tadad=0 or tadad is null) and  salmali=@salmali"
        cmd_del_kh_k.CommandType = CommandType.Text
        cmd_del_kh_k.Parameters.AddWithValue("@code", Val(TextBox1.Text))
        cmd_del_kh_k.Parameters.AddWithValue("@salmali", codesalmali)
        cmd_del_kh_k.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Deletes a whole form, but only if TextBox1 still equals TextBox22 and TextBox10 is 0.
    ''' Otherwise it shows a message and changes nothing.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) = 0 Then
            Dim my_adp As New SqlDataAdapter
            Dim my_ds As New DataSet
            my_adp.SelectCommand = New SqlCommand
            my_adp.SelectCommand.Connection = Form_voroda.con
            my_adp.SelectCommand.CommandText = "SELECT * FROM  mojode_aval_dore_m  where code=@code and salmali=@salmali"
            my_adp.SelectCommand.CommandType = CommandType.Text
            my_adp.SelectCommand.Parameters.AddWithValue("@code", TextBox1.Text)
            my_adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            my_adp.Fill(my_ds, "factor_kh1")
            ' The form must have at least one row in this fiscal year before deletion is offered.
            ' The user must then answer Yes to the confirmation.
            If my_ds.Tables("factor_kh1").Rows.Count > 0 Then
                If ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim Cmd_delf As New SqlCommand
                    Cmd_delf.Connection = Form_voroda.con
                    Cmd_delf.CommandText = " delete from mojode_aval_dore_m where code=@code and salmali=@salmali"
                    Cmd_delf.CommandType = CommandType.Text
                    Cmd_delf.Parameters.AddWithValue("@code", TextBox1.Text)
                    Cmd_delf.Parameters.AddWithValue("@salmali", codesalmali)
                    Cmd_delf.ExecuteNonQuery()
                    ' TextBox1 is cleared before ne runs.
                    TextBox1.Text = ""
                    ne()
                End If

            Else
                ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

            my_ds = Nothing
        Else
            ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        End If
    End Sub
    ''' <summary>
    ''' Wired to ToolStripButton4, whatever its name says.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped and the value is regrouped on every change without a decimal point,
        ' so typing "12345" shows "12,345". Val stops at the first non-numeric character.
        ' Once a decimal point is typed the text is left as entered, so fractions can be typed.
        If TextBox5.Text.Contains(".") Then Exit Sub
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Assigning Text moves the caret, so it is put back at the end to allow typing to
        ' continue.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        ' A result of "0" is cleared so the box shows empty rather than zero.
        If TextBox5.Text = "0" Then TextBox5.Clear()
    End Sub
    ''' <summary>
    ''' Runs on every cell value change, so a single edit can reach sabt2 several times along with
    ''' CellEndEdit and KeyDown.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        sabt2()
    End Sub

    ''' <summary>
    ''' Registers the current form. It does nothing at all unless Form_moro_asnad_a.b_hasab is True,
    ''' and it needs TextBox10 to be 0 (not yet registered).
    ''' </summary>
    Private Sub sabt()

        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab = True Then
            If Val(TextBox10.Text) = 0 Then
                ' The order is sabt1, then del_k to drop incomplete rows, then db_show, all before
                ' the header fields are checked and the user confirms.
                sabt1()
                del_k()
                db_show()
                ' The form code, TextBox7 and TextBox5 must all be non-blank. If any is blank, the
                ' rows saved above stay unregistered.
                If Not TextBox1.Text = "" And Not Trim(TextBox7.Text) = "" And Not Trim(TextBox5.Text) = "" Then

                    If ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmds As New SqlCommand
                        cmds.Connection = Form_voroda.con
                        cmds.CommandText = " update mojode_aval_dore_m set sabt=@sabt where code=@code and salmali=@salmali"
                        cmds.CommandType = CommandType.Text
                        cmds.Parameters.AddWithValue("@sabt", 1)
                        cmds.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmds.Parameters.AddWithValue("@salmali", codesalmali)
                        cmds.ExecuteNonQuery()
                        ' TextBox10 is kept in step with the stored flag, so a second F4 reports
                        ' the form as already registered.
                        TextBox10.Text = "1"
                    End If
                Else
                    ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            Else
                ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reverses sabt. It runs only when b_hasab is True and TextBox10 holds a value other than 0
    ''' and -1. For other TextBox10 values it returns without a message.
    ''' </summary>
    Private Sub b_sabt()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Form_moro_asnad_a.b_hasab = True Then
            If Not Val(TextBox10.Text) = 0 And Not Val(TextBox10.Text) = -1 Then
                If Not TextBox1.Text = "" Then
                    If ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        ' Here incomplete rows are deleted and the grid redisplayed before the
                        ' flag is reset. sabt1 runs only after the flag is back at 0, which is the
                        ' reverse of the order used in sabt.
                        del_k()
                        db_show()

                        Dim cmds As New SqlCommand
                        cmds.Connection = Form_voroda.con
                        cmds.CommandText = " update mojode_aval_dore_m set sabt=@sabt where code=@code and salmali=@salmali"
                        cmds.CommandType = CommandType.Text
                        cmds.Parameters.AddWithValue("@sabt", 0)
                        cmds.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmds.Parameters.AddWithValue("@salmali", codesalmali)
                        cmds.ExecuteNonQuery()
                        sabt1()
                        TextBox10.Text = "0"

                    End If
                Else
                    ' Reached only when TextBox1 is empty.
                    ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        End If
    End Sub
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub
''' <summary>
''' Spells a number in Persian words, using groups of three digits from trillions down to units. 0
''' gives its own word, and any number whose Str text is longer than 15 characters gives a fixed
''' "too large" text. The local i shadows the class field, so this function leaves the grid flag
''' untouched.
''' </summary>
Function Adad(ByVal Number As Double) As String
    Dim billion As Boolean
    Dim i As Byte
    Dim MyNumber(5) As Double
    Dim MyStr As String
    Dim boundary As Byte
    Dim corrector As Byte
    If Number = 0 Then
      Adad = "صفر"
      Exit Function
    End If


    ' Str puts a leading space before positive numbers, and Trim removes it so that boundary
    ' counts the characters of the number.
    MyStr = Trim(Str(Number))
    boundary = Len(MyStr)
    If boundary > 15 Then
      Adad = "بسيار بزرگ"
    Else

      ' Left-padding to 15 characters puts every group at a fixed offset. For example, 1234567
      ' becomes "000000001234567".
      For i = 1 To (15 - boundary)
        MyStr = "0" & MyStr
      Next

      ' The groups are taken from the right, and the loop count is rounded up. For example, 7
      ' characters give Int(3.323) = 3 groups: MyNumber(5) = 567, MyNumber(4) = 234 and
      ' MyNumber(3) = 1.
      For i = 1 To Int(boundary / 3 + 0.99)
        MyNumber(5 - i + 1) = Val(Mid$(MyStr, (3 * (5 - i)) + 1, 3))
      Next

      ' The flag records that a higher group has already been written, so that " و " is placed
      ' before each later non-zero group. For 1234567 the result is Three(1) with the million
      ' word, then " و " with Three(234) and the thousand word, then " و " with Three(567).
      billion = False
      MyStr = ""
      For i = 1 To 5
        ' Zero groups are skipped entirely. For example, 1000005 gives only the million part and
        ' the units part.
        If MyNumber(i) <> 0 Then
          Select Case i
          Case 1
            MyStr = MyStr & Three(MyNumber(i)) & " تريليون"
            billion = True
          Case 2
            MyStr = MyStr & IIf(billion, " و ", "") & Three(MyNumber(i)) & " ميليارد"
            billion = True
          Case 3
            MyStr = MyStr & IIf(billion, " و ", "") & Three(MyNumber(i)) & " ميليون"
            billion = True
          Case 4
            MyStr = MyStr & IIf(billion, " و ", "") & Three(MyNumber(i)) & " هزار"
            billion = True
          Case 5
            MyStr = MyStr & IIf(billion, " و ", "") & Three(MyNumber(i))
          End Select
        End If
      Next

      Adad = MyStr
    End If

  End Function

End Class
