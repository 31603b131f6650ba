' Edits a document stored as one header row in havala_masraf_dakhali1 and numbered line rows in
' havala_masraf_dakhali2, both keyed by code_h and salmali. Every command runs on the shared
' connection Form_voroda.con. Pressing Enter in TextBox3 creates the header and the first line.
' Enter keys in DataGridView1 check the cells, move the cursor and append lines, and function keys
' and toolbar buttons lead to save (sabt_a) and delete (del). Before any write, TextBox1 must
' match TextBox22. KeyDown passes i, j and k to KeyUp, and Timer1 keeps the totals in TextBox5 and
' TextBox4 up to date.
Imports System.Data.SqlClient
Partial Public Class Form_havala_masraf_dakhalia
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' KeyUp sends focus to this navigator when Tab is pressed, and a click on SaveToolStripButton
    ''' runs sabt_a through Button11_Click.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Does nothing while TextBox1 and TextBox22 differ, so totals are only refreshed for the code
    ''' this form last wrote or claimed.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Trim(TextBox1.Text) = Trim(TextBox22.Text) Then
            Try

                If Trim(TextBox1.Text) <> "-1" Then
                    Dim da As New SqlDataAdapter
                    Dim ds As New DataSet
                    da.SelectCommand = New SqlCommand
                    da.SelectCommand.Connection = Form_voroda.con
                    ' An aggregate with no GROUP BY always returns exactly one row. When no lines
                    ' match, both sums are DBNull, ToString gives an empty string, and Val turns
                    ' that into 0 in both boxes.
                    da.SelectCommand.CommandText = "SELECT sum(tadad),sum(mablag_k) FROM  havala_masraf_dakhali2 where code_h=@code_h and salmali=@salmali"
                    ' Val then CStr normalises the code, so "  007" is sent as "7". Any query
                    ' error is swallowed, and the boxes keep their previous values.
                    da.SelectCommand.Parameters.AddWithValue("@code_h", CStr(Val(TextBox1.Text)))
                    da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    da.SelectCommand.CommandType = CommandType.Text
                    da.Fill(ds, "factor_kh92")
                    If ds.Tables("factor_kh92").Rows.Count > 0 Then
                        TextBox5.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(0).ToString)
                        TextBox4.Text = Val(ds.Tables("factor_kh92").Rows(0).Item(1).ToString)
                    End If
                    ds = Nothing
                End If
            Catch ex As Exception
            End Try
            ' TextBox1 stays editable while TextBox9 has text, while it is blank, or while the
            ' grid has no rows. Once a code has lines and TextBox9 is empty, the code is locked.
            If Trim(TextBox9.Text) <> "" Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
                TextBox1.Enabled = True
            Else
                TextBox1.Enabled = False
            End If
        End If
    End Sub
    ''' <summary>
    ''' Appends an empty line only when TextBox9 is 0, the cursor is in column 6 of the last row,
    ''' columns 1, 3 and 5 are non-blank, and columns 6 and 7 are non-zero.
    ''' </summary>
    Private Sub insert1()
        If Val(TextBox9.Text) = 0 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 6 And Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) <> "" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "" And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) <> 0 And Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into havala_masraf_dakhali2 (salmali,code_h,r,tadad,mablag_v)values(@salmali,@code_h,@r,@tadad,@mablag_v)"
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
            ' The new row number is the grid row count plus one. For example, with 3 rows shown
            ' the new line gets r = 4. Its salmali comes from Form_main.TextBox5 rather than
            ' codesalmali.
            cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
            cmd.Parameters.AddWithValue("@tadad", 0)
            cmd.Parameters.AddWithValue("@mablag_v", 0)
            cmd.ExecuteNonQuery()
            ' Reloads the grid so the new row appears, then puts the cursor on column 0 of that
            ' last row.
            db_show()
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
        End If
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                ' The selection colour is blanked here and set back to LightSkyBlue in KeyUp, so
                ' the grid's own Enter move is not highlighted before KeyUp fixes the cursor.
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' i tells KeyUp whether the grid will move the cursor down a row on Enter (i = 1)
                ' or stay put because the cursor is on the last row (i = 0).
                If (DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1) Then
                    i = 0
                Else
                    i = 1
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 3 Then

                    test_code_kala1()
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    test_code_anbar()
                End If
                ' Records the cell in j and k so KeyUp returns the cursor there after the error
                ' message, rather than leaving the blank column 6 value behind.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                ' Column 7 is checked against the value in column 8. On a zero it records the
                ' position only, with no message.
                If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 0 Then

                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                End If
                ' sabt2 runs on every Enter, before insert1 decides whether to append a new line.
                sabt2()
                If e.KeyCode <> Keys.Tab Then
                    insert1()
                End If
            End If
        End If
        ' F1 opens a picker for column 3 or column 1, and only while the grid has rows and is
        ' editable.
        If DataGridView1.Rows.Count > 0 And DataGridView1.ReadOnly = False Then
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 3 Then
                Form_entakhab_goroh_kala_a.ShowDialog()
            End If
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                Form_entakhab_anbar_a1.ShowDialog()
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

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' Undoes the grid's own Enter move so the cursor goes right instead of down.
                    ' For example, at row 2 column 3 (not the last row), the grid lands on row 3
                    ' and this puts it on row 2 column 4. On the last row or row 0, the cursor
                    ' simply moves right in the same row.
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex()).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex() - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    ElseIf i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 7 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex()).Cells(1)
                    End If
                    ' Column 2 is skipped to 3, and column 4 jumps to 6, so columns 2 and 5 are
                    ' never stopped on by Enter.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex()).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex()).Cells(DataGridView1.CurrentCell.ColumnIndex + 2)
                    End If

                    ' A position recorded in KeyDown overrides every move above. j is then reset
                    ' to -1, which means nothing is pending.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If
            End If
            ' Tab leaves the grid, clears the cell selection and puts focus on the save button.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            ' check_tadad runs after every key release while at least one row is shown. Any
            ' exception in this handler is swallowed.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If
        Catch ex As Exception

        End Try
        Me.Focus()
    End Sub
    ''' <summary>
    ''' Does nothing once the grid has rows. With a blank code it creates a new document. With a
    ''' typed code it adds the first line, and the header too if no line exists yet.
    ''' </summary>
    Private Sub insert()
        If Trim(TextBox1.Text) = "" And DataGridView1.Rows.Count < 1 Then
            Dim cmd As New SqlCommand
            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into havala_masraf_dakhali2(salmali,code_h,r,tadad,mablag_v)values(@salmali,@code_h,@r,@tadad,@mablag_v)"
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            ' max_code() is called separately for the line, the header and TextBox1, and each call
            ' runs after the inserts before it. TextBox22 is not updated in this branch.
            cmd.Parameters.AddWithValue("@code_h", max_code())
            cmd.Parameters.AddWithValue("@r", 1)
            cmd.Parameters.AddWithValue("@tadad", 0)
            cmd.Parameters.AddWithValue("@mablag_v", 0)
            cmd.ExecuteNonQuery()
            Dim cmd1 As New SqlCommand
            cmd1.Connection = Form_voroda.con
            cmd1.CommandText = "insert into havala_masraf_dakhali1(salmali,code_h,date,code1,sharh)values(@salmali,@code_h,@date,@code1,@sharh)"
            cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd1.Parameters.AddWithValue("@code_h", max_code())
            cmd1.Parameters.AddWithValue("@date", TextBox2.Text)
            cmd1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
            cmd1.Parameters.AddWithValue("@sharh", TextBox3.Text)
            cmd1.ExecuteNonQuery()
            TextBox1.Text = max_code() - 1
        ElseIf DataGridView1.Rows.Count < 1 And Trim(TextBox1.Text) <> "" Then

            Dim myDb As ClsFunction = objDbfunctions
            ' An existing line for this code counts as proof that the header exists, so the header
            ' insert is skipped. A failed header insert is ignored.
            Dim dt = CType(myDb.FunQry(" SELECT code_h FROM  havala_masraf_dakhali2 where code_h='" & Val(TextBox1.Text) & "' and salmali='" & codesalmali & "' ", ClsFunction.DataType.DataTable), DataTable)
            If dt.Rows.Count < 1 Then
                Dim cmd1 As New SqlCommand
                cmd1.Connection = Form_voroda.con
                cmd1.CommandText = "insert into havala_masraf_dakhali1(salmali,code_h,date,code1,sharh)values(@salmali,@code_h,@date,@code1,@sharh)"
                cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd1.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
                cmd1.Parameters.AddWithValue("@date", TextBox2.Text)
                cmd1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
                cmd1.Parameters.AddWithValue("@sharh", TextBox3.Text)
                Try
                    cmd1.ExecuteNonQuery()
                Catch ex As Exception

                End Try
            End If
            Dim cmd As New SqlCommand

            cmd.Connection = Form_voroda.con
            cmd.CommandText = "insert into havala_masraf_dakhali2(salmali,code_h,r,tadad,mablag_v)values(@salmali,@code_h,@r,@tadad,@mablag_v)"
            cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmd.Parameters.AddWithValue("@code_h", Trim(TextBox1.Text))
            ' The first line always gets r = 1, with both values set to 0.
            cmd.Parameters.AddWithValue("@r", 1)
            cmd.Parameters.AddWithValue("@tadad", 0)
            cmd.Parameters.AddWithValue("@mablag_v", 0)
            Try
                cmd.ExecuteNonQuery()
                db_show()
                ' TextBox22 is copied from TextBox1 only when the line insert succeeds. That lets
                ' the timer and the guards in del and sabt_a accept this code afterwards.
                TextBox22.Text = Trim(TextBox1.Text)
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Writes a header with falag = 1. On success it sets TextBox22, as insert does. Errors leave
    ''' TextBox22 unchanged.
    ''' </summary>
    Private Sub insert_aval()
        Dim cmd1 As New SqlCommand
        cmd1.Connection = Form_voroda.con
        cmd1.CommandText = "insert into havala_masraf_dakhali1 (salmali,code_h,date,code1,sharh,falag)values(@salmali,@code_h,@date,@code1,@sharh,@falag)"
        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        cmd1.Parameters.AddWithValue("@code_h", Val(TextBox1.Text))
        cmd1.Parameters.AddWithValue("@date", TextBox2.Text)
        cmd1.Parameters.AddWithValue("@code1", Val(TextBox6.Text))
        cmd1.Parameters.AddWithValue("@sharh", TextBox3.Text)
        cmd1.Parameters.AddWithValue("@falag", 1)
        Try
            cmd1.ExecuteNonQuery()
            TextBox22.Text = Trim(TextBox1.Text)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = TextBox6
        End If
        If e.KeyCode = Keys.Enter Then
            ' The same TextBox1 and TextBox22 guard used in del and sabt_a. It blocks writes while
            ' the two differ.
            If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
                Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                insert()
                ' insert must run first so that sabt1 and the grid focus below see the lines it
                ' just created. Focus moves into the grid only if at least one row exists.
                sabt1()
                If DataGridView1.Rows.Count > 0 Then
                    Me.ActiveControl = DataGridView1
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Focus()
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Deletion is allowed only while TextBox9 is empty and a header exists for the code and
    ''' codesalmali. The code is sent as the raw text, not through Val.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TextBox9.Text = "" Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT * FROM  havala_masraf_dakhali1  where code_h=@code_h and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_h", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh1")
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Parameters.AddWithValue("@code_h", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    ' One command object with the same two parameters deletes the header first and
                    ' then all its lines. Afterwards TextBox1 is cleared and ne is called.
                    cmd.CommandText = " delete from havala_masraf_dakhali1 where code_h=@code_h and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
                    cmd.CommandText = " delete from havala_masraf_dakhali2 where code_h=@code_h and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()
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
    End Sub
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub sabt_a()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox9.Text) = "" Then
            ' Thousands separators are removed before counting digits. For example,
            ' "1,234,567,890,123" leaves 13 digits and is rejected.
            If Len(Trim(Replace(TextBox4.Text, ",", ""))) > 12 Then
                Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            ElseIf Trim(TextBox8.Text) = "" Then
                Pmsgbox.ShowMessage(1, " لطفا محل مصرف را مشخص کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                ' sabt1 runs before the defaults lookup, so it runs even when the lookup below
                ' fails.
                sabt1()

                Dim da As New SqlDataAdapter
                Dim ds As New DataSet
                da.SelectCommand = New SqlCommand
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT code2 FROM pish_farz where (code1=701 ) and salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "pish_farz")
                ' Saving needs the pish_farz row with code1 701 for this codesalmali and a
                ' non-blank code2. Only the first returned row is checked.
                If ds.Tables("pish_farz").Rows.Count = 0 OrElse Trim(ds.Tables("pish_farz").Rows(0).Item(0).ToString) = "" Then
                    Pmsgbox.ShowMessage(1, " مقادیر پیش فرض تعریف نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ElseIf Trim(TextBox4.Text) <> "" And (Trim(TextBox8.Text <> "")) Then
                    ' del_k and db_show run before Form_sabt_sanada opens as a modal dialog, so
                    ' the dialog opens after the grid is reloaded.
                    del_k()
                    db_show()
                    Form_sabt_sanada.ShowDialog()
                Else
                    Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد کنید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If

        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub


End Class
