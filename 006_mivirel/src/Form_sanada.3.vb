' Drives an entry form built on a header row in sanad1 and its numbered lines in sanad2, both
' matched on code_s together with codesalmali. Every change to TextBox1 runs form_show. It first
' tidies and releases the code this form held in TextBox6, then either claims falag on the new
' code and loads it through data_show1 and data_show2, or clears the form. Totals are then summed
' into TextBox4, TextBox5 and TextBox11. min and max only move TextBox1, so navigation takes the
' same path, and karbar records whether the shown code could not be claimed. All database work
' uses the shared connection Form_voroda.con.
Imports System.Data.SqlClient
Partial Public Class Form_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set just before sabt2 on Enter: 0 when the current cell is on the grid's last row, 1
    ''' otherwise.
    ''' </summary>
    Dim i As Integer
    ''' <summary>
    ''' Reset to -1 whenever form_show clears the form for a code it does not load.
    ''' </summary>
    Dim copy As Integer

    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Runs only while the grid has rows, so none of these keys act on an empty grid. Each key is
    ''' tested in its own If rather than ElseIf, so Enter passes through both Enter blocks below in
    ''' order.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If DataGridView1.Rows.Count > 0 Then

            ' VB's And evaluates every operand, so cell 6 of the current row is read on each key
            ' press, not only on F1. The picker opens only on column 1 when CheckBox2 is unchecked
            ' and cell 6 is blank, and noe is put back to 0 once ShowDialog returns.
            If e.KeyCode = Keys.F1 And CheckBox2.Checked = False And Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" And DataGridView1.CurrentCell.ColumnIndex = 1 Then

                Form_entakhab_hasab_a.noe = 1
                Form_entakhab_hasab_a.ShowDialog()
                Form_entakhab_hasab_a.noe = 0
            End If
            If e.KeyCode = Keys.End Then

            End If

            If e.KeyCode = Keys.Home Then

            End If

            If e.KeyCode = Keys.Enter Then
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' Example: with 5 rows, Enter on row index 4 sets i to 0, and Enter on row index 2
                ' sets i to 1.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    i = 0
                Else
                    i = 1
                End If

                If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    code_hasab()

                End If
                sabt2()

            End If


            If e.KeyCode = Keys.F4 Then

                sabt_sanad()

            End If
            If e.KeyCode = Keys.F5 Then
                del()

            End If

            If e.KeyCode = Keys.F8 Then
                bargasht_sabt()
            End If

            If e.KeyCode = Keys.F3 Then
                ' karbar is 1 when form_show could not claim the shown code, and then F3 does
                ' nothing.
                If karbar = 1 Then Exit Sub
                Form_search_sanad_a.ShowDialog()
            End If

            If e.KeyCode = Keys.F2 Then
                ne()
            End If
            If e.KeyCode = Keys.F6 Then
                print2()
            End If
            If e.KeyCode = Keys.Delete Then
                If DataGridView1.CurrentCell.ColumnIndex = 1 Then

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 3 Then

                End If
                If DataGridView1.CurrentCell.ColumnIndex = 4 Then

                End If

            End If

            If e.KeyCode = Keys.Enter Then
                ' Reached after the first Enter block has already called sabt2. The message shows
                ' only for Enter in column 4 of the last row while CheckBox2 is checked.
                If DataGridView1.CurrentCell.ColumnIndex = 4 And DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                    If CheckBox2.Checked = True Then
                        Pmsgbox.ShowMessage(1, "سند فوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    End If

                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps TextBox1 to the largest code_s below the current one in the same codesalmali, starting
    ''' from code_max() when the box is blank. Example: with codes 3, 7 and 12 and TextBox1 at 7,
    ''' the result is 3. When nothing is lower, MAX returns NULL and TextBox1 is left as it is.
    ''' </summary>
    Private Sub min()
        Dim da As New SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        If Trim(TextBox1.Text) = "" Then
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where  code_s < @code_s and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_s", CStr(code_max()))
        Else
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where  code_s < @code_s and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        End If
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            ' Assigning TextBox1 fires TextBox1_TextChanged, which reloads the whole form before
            ' the boxes below are cleared.
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
        ds = Nothing

        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If

        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""

    End Sub
    ''' <summary>
    ''' Mirror of min that finds the smallest code_s above TextBox1. With codes 3, 7 and 12, a value
    ''' of 7 gives 12, and 12 gives NULL, so the box stays at 12.
    ''' </summary>
    Private Sub max()
        Dim da As New SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT min(code_s)  FROM  sanad1  where  code_s > @code_s and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        If Not IsDBNull(ds.Tables("sanad").Rows(0).Item(0)) Then
            TextBox1.Text = ds.Tables("sanad").Rows(0).Item(0)
        End If
        ds = Nothing
        If DataGridView1.Rows.Count > 0 Then
            DataGridView1.CurrentRow.Selected = False
        End If
        TextBox7.Text = ""
        TextBox8.Text = ""
        TextBox9.Text = ""
        TextBox10.Text = ""

    End Sub

    ''' <summary>
    ''' Loads the header row for TextBox1 by column position. Items 2 and 3 go to TextBox2 and
    ''' TextBox3, and items 4 to 6 go to the three checkboxes through VB's conversion of the trimmed
    ''' value to Boolean. A code with no header row goes to ne instead.
    ''' </summary>
    Private Sub data_show1()
        Dim da As New SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  sanad1  where code_s=@code_s and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad555")
        If ds.Tables("sanad555").Rows.Count > 0 Then


            TextBox2.Text = Trim(ds.Tables("sanad555").Rows(0).Item(2))

            TextBox3.Text = Trim(ds.Tables("sanad555").Rows(0).Item(3))
            CheckBox1.Checked = Trim(ds.Tables("sanad555").Rows(0).Item(4))
            CheckBox2.Checked = Trim(ds.Tables("sanad555").Rows(0).Item(5))
            CheckBox3.Checked = Trim(ds.Tables("sanad555").Rows(0).Item(6))
        Else
            ne()
        End If

        ds = Nothing


        ' TextBox2 is locked whenever atf() returns True, whether or not a header row was found.
        If atf() = True Then
            TextBox2.ReadOnly = True
        Else
            TextBox2.ReadOnly = False
        End If


    End Sub
    ''' <summary>
    ''' Loads the lines of TextBox1 sorted by r, rewrites r in the database as 1..n, then reloads
    ''' through data_show3 so the grid shows the new numbers. When the code has no lines, nothing is
    ''' renumbered or reloaded and the grid stays unbound.
    ''' </summary>
    Private Sub data_show2()
        Try
            Dim da As New SqlDataAdapter()
            Dim ds As New DataSet()
            Dim dv As DataView
            da.SelectCommand = New SqlCommand()
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.CommandText = "SELECT * FROM  sanad2  where code_s=@code_s and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)


            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad55")
            ' Unbinding first means an empty result leaves no lines from the previous code on
            ' screen.
            DataGridView1.DataSource = Nothing
            If ds.Tables("sanad55").Rows.Count > 0 Then

                DataGridView1.AutoGenerateColumns = False
                dv = New DataView(ds.Tables("sanad55"))
                dv.Sort = "r"

                DataGridView1.DataSource = dv
                DataGridView1.Columns(0).DataPropertyName = "r"
                DataGridView1.Columns(1).DataPropertyName = "code_hasab"
                DataGridView1.Columns(2).DataPropertyName = "sharh_artical"
                DataGridView1.Columns(3).DataPropertyName = "mablag_bad"
                DataGridView1.Columns(4).DataPropertyName = "mablag_bas"
                DataGridView1.Columns(5).DataPropertyName = "sh_atf"
                DataGridView1.Columns(6).DataPropertyName = "noe_atf"
                DataGridView1.Columns(7).DataPropertyName = "code_chek"

                If DataGridView1.Rows.Count > 0 Then
                    ' The loop walks grid rows in view order, which is the r sort set above, so
                    ' row x receives number x + 1.
                    For x = 0 To DataGridView1.Rows.Count - 1
                        Dim cmd1 As New SqlCommand()
                        cmd1.Connection = Form_voroda.con
                        ' The lines are renumbered 1..n in ascending r order, closing the gaps
                        ' left by deleted lines. For example, r = 2, 5, 9 becomes 1, 2, 3. Each
                        ' update sets one row to the negative of its new number, so no row already
                        ' renumbered matches a later WHERE and lines that share an r value get
                        ' separate numbers. The signs are turned back after the loop.
                        cmd1.CommandText = " update top (1) sanad2 set r=@r  where code_s=@code_s and salmali=@salmali and r=" & Val(DataGridView1.Rows(x).Cells(0).Value.ToString)
                        cmd1.CommandType = CommandType.Text
                        cmd1.Parameters.AddWithValue("@r", -(x + 1))
                        cmd1.Parameters.AddWithValue("@code_s", TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@salmali", codesalmali)
                        cmd1.ExecuteNonQuery()
                    Next
                    Dim cmd2 As New SqlCommand()
                    cmd2.Connection = Form_voroda.con
                    ' One statement flips every negative r back, and it runs only after all rows
                    ' have received their negative numbers.
                    cmd2.CommandText = " update sanad2 set r=-r  where code_s=@code_s and salmali=@salmali and r<0"
                    cmd2.CommandType = CommandType.Text
                    cmd2.Parameters.AddWithValue("@code_s", TextBox1.Text)
                    cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd2.ExecuteNonQuery()
                End If
                data_show3()



            End If

            ds = Nothing

            Try
                ' Clears the grid's default selection of the first cell; the Try covers a grid
                ' with no rows.
                DataGridView1.Rows(0).Cells(0).Selected = False
            Catch ex As Exception

            End Try
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Try
                data_show3()
            Catch ex2 As Exception

            End Try
        End Try


    End Sub
    ''' <summary>
    ''' Same load as data_show2 but without renumbering, so r values are shown exactly as stored.
    ''' </summary>
    Private Sub data_show3()
        Dim da As New SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT * FROM  sanad2  where code_s=@code_s and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)


        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad55")
        DataGridView1.DataSource = Nothing
        If ds.Tables("sanad55").Rows.Count > 0 Then
            DataGridView1.AutoGenerateColumns = False
            Dim dv As DataView

            dv = New DataView(ds.Tables("sanad55"))
            dv.Sort = "r"
            DataGridView1.DataSource = dv


            DataGridView1.Columns(0).DataPropertyName = "r"
            DataGridView1.Columns(1).DataPropertyName = "code_hasab"
            DataGridView1.Columns(2).DataPropertyName = "sharh_artical"
            DataGridView1.Columns(3).DataPropertyName = "mablag_bad"
            DataGridView1.Columns(4).DataPropertyName = "mablag_bas"
            DataGridView1.Columns(5).DataPropertyName = "sh_atf"
            DataGridView1.Columns(6).DataPropertyName = "noe_atf"
            DataGridView1.Columns(7).DataPropertyName = "code_chek"

        End If

        ds = Nothing

        Try
            DataGridView1.Rows(0).Cells(0).Selected = False
        Catch ex As Exception

        End Try

        Try
            ' When Form_gozarsh_cotrol_asnada validates and its current cell is in column 5, the
            ' grid jumps to the line numbered in that form's cell 6. After renumbering, r equals
            ' row index plus one, so a value of 4 selects row index 3. An empty cell or a missing
            ' row is swallowed by the Catch.
            If Form_gozarsh_cotrol_asnada.Validate And Form_gozarsh_cotrol_asnada.DataGridView1.CurrentCell.ColumnIndex = 5 Then
                DataGridView1.CurrentCell = DataGridView1.Rows(Val(Form_gozarsh_cotrol_asnada.DataGridView1.CurrentRow.Cells(6).Value.ToString) - 1).Cells(0)
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when this single UPDATE changed a row, meaning the header for code exists
    ''' in the current codesalmali and was not yet flagged. A missing header also gives False.
    ''' </summary>
    Private Function claim_lock(ByVal code As String) As Boolean
        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        cmd.CommandText = " update sanad1 set falag='1' where code_s=@code and salmali=@salmali and (falag<>'1' or falag is null)"
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code", code)
        cmd.Parameters.AddWithValue("@salmali", codesalmali)
        Return cmd.ExecuteNonQuery() > 0
    End Function

    ''' <summary>
    ''' Switches the form to the code in TextBox1. TextBox6 holds the code this form last claimed,
    ''' and when it differs, that code is tidied and released before the new one is looked up.
    ''' </summary>
    Private Sub form_show()
        Try
            ' Commits a pending cell edit before the grid is unbound.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        DataGridView1.DataSource = Nothing

        If Trim(TextBox1.Text) <> Trim(TextBox6.Text) Then
            Dim cmd2 As New SqlCommand()
            cmd2.Connection = Form_voroda.con
            ' Removes the old code's lines that have both amounts zero or no code_hasab. This runs
            ' before the header delete, so a header left with only such lines is removed as well.
            cmd2.CommandText = " delete from  sanad2  where code_s=@code_s and ((mablag_bad=0 and mablag_bas=0) or (code_hasab=0 or code_hasab is null )) and salmali=@salmali"
            cmd2.CommandType = CommandType.Text
            cmd2.Parameters.AddWithValue("@code_s", Trim(TextBox6.Text))
            cmd2.Parameters.AddWithValue("@salmali", codesalmali)
            cmd2.ExecuteNonQuery()

            Dim cmd As New SqlCommand()
            cmd.Connection = Form_voroda.con
            ' Deletes the old header only when no sanad2 row in this codesalmali carries its
            ' code_s.
            cmd.CommandText = " delete from  sanad1 where code_s=@code_s and code_s not in (select  code_s from sanad2 where  salmali=@salmali) and salmali=@salmali"
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@code_s", Trim(TextBox6.Text))
            cmd.Parameters.AddWithValue("@salmali", codesalmali)
            cmd.ExecuteNonQuery()

            Dim cmd1 As New SqlCommand()
            cmd1.Connection = Form_voroda.con
            ' Releases the flag that claim_lock set; if the header was just deleted, this matches
            ' no row.
            cmd1.CommandText = " update sanad1 set falag='0' where code_s=@code_s and salmali=@salmali"
            cmd1.CommandType = CommandType.Text
            cmd1.Parameters.AddWithValue("@code_s", TextBox6.Text)
            cmd1.Parameters.AddWithValue("@salmali", codesalmali)
            cmd1.ExecuteNonQuery()

            TextBox6.Clear()
        End If
        Dim da As New SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlCommand()
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.CommandText = "SELECT falag  FROM  sanad1  where code_s=@code_s and salmali=@salmali"
        da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandType = CommandType.Text
        ' Only whether a header row exists is used here; the flag value itself is checked and set
        ' by claim_lock.
        da.Fill(ds, "sanad_f")
        If ds.Tables("sanad_f").Rows.Count > 0 Then
            ' falag '1' means the voucher is already open elsewhere. Otherwise it is flagged '1'
            ' (only where it is not '1' already, so of two forms opening it at once only one gets
            ' it) and then loaded, so this form holds the lock until form_show releases it
            ' through TextBox6.
            If claim_lock(TextBox1.Text) Then
                data_show1()
                data_show2()

                TextBox6.Text = Trim(TextBox1.Text)
                karbar = 0
            Else
                ' karbar 1 keeps TextBox1_TextChanged from summing totals and blocks F3 in the
                ' grid. TextBox6 is not set, so form_show will release nothing for this code
                ' later.
                karbar = 1
                Pmsgbox.ShowMessage(1, " سند شماره " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TextBox2.Text = RTrim(Form_main.data1)
                TextBox3.Text = ""
                TextBox4.Text = ""
                TextBox5.Text = ""
                TextBox11.Text = ""
                TextBox7.Text = ""
                TextBox8.Text = ""
                TextBox9.Text = ""
                TextBox10.Text = ""
                Try
                    DataGridView1.Rows.Clear()
                Catch ex As Exception

                End Try
                CheckBox1.Checked = False
                CheckBox2.Checked = False
                CheckBox3.Checked = False
                copy = -1
                DataGridView1.DataSource = Nothing
                TextBox2.ReadOnly = False
            End If


        Else
            ' A code with no header is shown as a blank form, with TextBox2 taken from
            ' Form_main.data1.
            TextBox2.Text = RTrim(Form_main.data1)
            TextBox3.Text = ""
            TextBox4.Text = ""
            TextBox5.Text = ""
            TextBox11.Text = ""
            TextBox7.Text = ""
            TextBox8.Text = ""
            TextBox9.Text = ""
            TextBox10.Text = ""
            Try
                DataGridView1.Rows.Clear()
            Catch ex As Exception

            End Try
            CheckBox1.Checked = False
            CheckBox2.Checked = False
            CheckBox3.Checked = False
            copy = -1
            DataGridView1.DataSource = Nothing
            TextBox2.ReadOnly = False
            karbar = 0
        End If
        ' Codes above code_max() are refused, and "1" is exempt from this check. Example: with
        ' code_max() at 40, typing 41 shows the message and blanks TextBox1, which fires
        ' TextChanged again and reruns form_show on an empty code.
        If Trim(TextBox1.Text) <> "" And Trim(TextBox1.Text) <> "1" Then
            If Val(TextBox1.Text) > code_max() Then
                Pmsgbox.ShowMessage(1, "شماره سند مورد نظر بزرگتر از آخرین سند می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TextBox1.Text = ""

            End If
        End If
        ' Val gives 0 for text that does not start with a number, so "0", "-3" and "abc" are all
        ' refused here.
        If Val(TextBox1.Text) <= 0 And Trim(TextBox1.Text) <> "" Then
            TextBox1.Text = ""
            Pmsgbox.ShowMessage(1, "شماره سند کوچکتر از یک مورد قبول نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        End If
    End Sub

    ''' <summary>
    ''' Runs on every change. Typing 12 therefore opens code 1 first and then code 12, and moving to
    ''' 12 releases code 1 through TextBox6 in form_show.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        CheckBox1.Checked = False
        form_show()

        If karbar = 1 Then
        Else

            If Trim(TextBox1.Text) <> "" Then

                Dim da As New SqlDataAdapter()
                Dim ds As New DataSet()
                da.SelectCommand = New SqlCommand()
                da.SelectCommand.Connection = Form_voroda.con
                da.SelectCommand.CommandText = "SELECT sum(mablag_bad),sum(mablag_bas)  FROM sanad2 where code_s=@code_s and  salmali=@salmali"
                da.SelectCommand.Parameters.AddWithValue("@code_s", TextBox1.Text)
                da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                da.SelectCommand.CommandType = CommandType.Text
                da.Fill(ds, "sanad2")
                ' SUM returns NULL when the code has no lines, and the three total boxes are then
                ' blanked.
                If Not IsDBNull(ds.Tables("sanad2").Rows(0).Item(0)) And Not IsDBNull(ds.Tables("sanad2").Rows(0).Item(0)) Then
                    ' TextBox4 gets the mablag_bas total and TextBox5 the mablag_bad total, and
                    ' TextBox11 is their difference after commas are stripped. Example: mablag_bad
                    ' 500 and mablag_bas 300 give TextBox4 300, TextBox5 500 and TextBox11 -200.
                    TextBox4.Text = ds.Tables("sanad2").Rows(0).Item(1).ToString
                    TextBox5.Text = ds.Tables("sanad2").Rows(0).Item(0).ToString
                    TextBox11.Text = Val(Replace(TextBox4.Text, ",", "")) - Val(Replace(TextBox5.Text, ",", ""))
                Else
                    TextBox4.Text = ""
                    TextBox5.Text = ""
                    TextBox11.Text = ""
                End If

                ds = Nothing
            Else
                TextBox2.ReadOnly = False
            End If

            ' Focus returns to TextBox1 with the caret at the end, so the next keystroke appends
            ' to the code being typed.
            Me.ActiveControl = TextBox1
            TextBox1.SelectionStart = Len(TextBox1.Text)
        End If
    End Sub

End Class
