' Handles line editing for the voucher shown in DataGridView1: function-key shortcuts, locking the
' grid through CheckBox2, splitting the clicked line's code into two boxes, and context-menu
' actions that insert a blank line, delete a line, and copy and paste a line. Lines are stored in
' table sanad2 under code_s (TextBox1), salmali and line number r, and grid column 0 shows r. Each
' structural edit renumbers r with one UPDATE per line through Form_voroda.con, writes its change,
' then reloads the grid and restores the cursor. Copy and paste share state between calls: copy
' holds the copied r (-1 when nothing is copied) and copy_sanad holds its voucher, so a paste
' needs a copy first. Each of the four menu actions first commits the pending cell edit and
' refuses to run when karbar is 1 or CheckBox2 is checked.
Imports System.Data.Sql
Imports System.Data.SqlClient


Partial Public Class Form_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Voucher number (TextBox1 text) the copied line came from. The copy handler sets it and the
    ''' paste handler reads it and then clears it to empty, so a line can be pasted into another
    ''' voucher loaded later in this form.
    ''' </summary>
    Dim copy_sanad As String

    ''' <summary>
    ''' Each KeyUp is tested against every branch, but at most one key matches, so the early exit
    ''' for F3 when karbar is 1 skips no other shortcut.
    ''' </summary>
    Private Sub me_KeyUp(ByVal sender As Object, _
                        ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
    TextBox2.KeyUp, TextBox3.KeyUp, CheckBox1.KeyUp, _
    CheckBox2.KeyUp, CheckBox3.KeyUp, BindingNavigator1.KeyUp, _
    TextBox5.KeyUp, TextBox4.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, Button10.KeyUp

        If e.KeyCode = Keys.F4 Then Call sabt_sanad()
        'sabt snad
        If e.KeyCode = Keys.F5 Then Call del()
        'delete 
        If e.KeyCode = Keys.F8 Then Call bargasht_sabt()
        'bargasht
        If e.KeyCode = Keys.F3 Then
            If karbar = 1 Then Exit Sub
            Form_search_sanad_a.ShowDialog()
        End If
        If e.KeyCode = Keys.F2 Then Call ne()
        'NE
        If e.KeyCode = Keys.F6 Then Call print2()

    End Sub

    ''' <summary>
    ''' Locks or unlocks the open voucher. When it is unchecked, the grid becomes editable again
    ''' except columns 0, 5 and 6. Column 0 is the r that the insert, delete and paste handlers
    ''' renumber, and columns 5 and 6 are the values those handlers test to decide whether a line
    ''' may be deleted or copied.
    ''' </summary>
    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        If CheckBox2.Checked = True Then
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox3.Enabled = False
            TextBox3.BackColor = Color.White
        Else
            DataGridView1.ReadOnly = False
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True

            TextBox2.Enabled = True
            TextBox3.Enabled = True
        End If

    End Sub

    ''' <summary>
    ''' Splits the trimmed column 1 value of the clicked line: its first three characters go to
    ''' TextBox7 and the rest to TextBox8. For example, "1234567" gives "123" and "4567", and a
    ''' value of three characters or fewer leaves TextBox8 empty. Both boxes are emptied when the
    ''' value is DBNull or the current cell is not selected.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        If DataGridView1.DisplayedRowCount(True) > 0 Then
            ' Clicking the line-number column selects the whole row.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 0 Then
                Me.DataGridView1.CurrentRow.Selected = True
            End If
            If DataGridView1.CurrentCell.Selected = True Then
                If Not IsDBNull(DataGridView1.CurrentRow.Cells(1).Value) Then

                    Me.TextBox7.Clear()
                    Me.TextBox8.Clear()

                    Me.TextBox7.Text = Mid(Trim(DataGridView1.CurrentRow.Cells(1).Value), 1, 3)
                    Me.TextBox8.Text = Mid(Trim(DataGridView1.CurrentRow.Cells(1).Value), 4)


                Else
                    Me.TextBox7.Text = ""
                    Me.TextBox8.Text = ""
                End If
            Else
                Me.TextBox7.Text = ""
                Me.TextBox8.Text = ""

            End If
        End If

    End Sub
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click, ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Inserts an empty line above the current one. Lines from r = Rows.Count down to the current r
    ''' move up by one, then a new line is written at the freed r with zero amounts, sh_atf 0 and an
    ''' empty noe_atf. Example: with 5 lines and the cursor on r = 3, the updates run 5→6, 4→5, 3→4,
    ''' and the new line takes r = 3.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles ToolStripMenuItem1.Click
        Try
            ' Commits the cell being edited before the grid is read; if committing throws, the
            ' action is abandoned without a message.
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try


        If karbar = 1 Then
            Call Pmsgbox.ShowMessage(1, " سند شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Nothing happens unless TextBox1 holds a voucher number.
        If Not Trim(Me.TextBox1.Text) = "" Then

            Dim ds As Integer

            Dim last_r, last_r_update As Integer
            If Not CheckBox2.Checked Then
                If Not DataGridView1.Rows.Count <= 0 Then

                    Dim jadid As Integer = Me.DataGridView1.Rows.Count
                    last_r = Me.DataGridView1.CurrentRow.Cells(0).Value
                    ' Runs from the highest r downward so each line moves into a number already
                    ' vacated. Going upward, 3→4 would land on the existing 4, and the next step
                    ' would then move both. The loop assumes r runs from 1 to Rows.Count without
                    ' gaps.
                    For last_r_update = jadid To last_r Step -1
                        Dim cc_round_update3 As New SqlClient.SqlCommand
                        cc_round_update3.Connection = Form_voroda.con
                        cc_round_update3.CommandText = " update sanad2 set r=@r  where code_s=@code_s and salmali=@salmali and r=@r_old"
                        cc_round_update3.CommandType = CommandType.Text
                        cc_round_update3.Parameters.AddWithValue("@r", last_r_update + 1)
                        cc_round_update3.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
                        cc_round_update3.Parameters.AddWithValue("@salmali", codesalmali)
                        cc_round_update3.Parameters.AddWithValue("@r_old", CStr(last_r_update))
                        cc_round_update3.ExecuteNonQuery()

                    Next

                    Dim kk As Integer = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    Dim cc_round_inset_r As New SqlClient.SqlCommand
                    cc_round_inset_r.Connection = Form_voroda.con
                    cc_round_inset_r.CommandText = "insert into sanad2(salmali,code_s,r,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    ' The new line's salmali comes from Form_main.TextBox5, while the renumbering
                    ' matches on codesalmali. The line only joins this voucher's numbering when
                    ' both hold the same value.
                    cc_round_inset_r.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cc_round_inset_r.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
                    cc_round_inset_r.Parameters.AddWithValue("@r", (Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)))
                    cc_round_inset_r.Parameters.AddWithValue("@mablag_bad", 0)
                    cc_round_inset_r.Parameters.AddWithValue("@mablag_bas", 0)
                    cc_round_inset_r.Parameters.AddWithValue("@sh_atf", 0)
                    cc_round_inset_r.Parameters.AddWithValue("@noe_atf", "")
                    cc_round_inset_r.ExecuteNonQuery()

                    ' The row index is kept across the reload in data_show3 so the cursor returns
                    ' to the same index, which is now the new empty line, at column 1.
                    ds = Me.DataGridView1.CurrentCell.RowIndex
                    Call data_show3()

                    Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(ds).Cells(1)
                    If DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentCell.Selected = True

                End If
            Else
                Call Pmsgbox.ShowMessage(1, "سند شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' j is reset whenever TextBox1 is non-empty, even when CheckBox2 blocked the insert.
            j = -1
        End If

    End Sub

    ''' <summary>
    ''' Deletes the current line after a Yes/No confirmation, then closes the gap in the numbering.
    ''' Only lines whose column 5 is 0 and column 6 is blank may be deleted; any other line gets an
    ''' error message. Any exception along the way is shown as a message.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        If karbar = 1 Then
            Call Pmsgbox.ShowMessage(1, " سند شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Dim del_r, last_r_update As Integer

        Try
            If Not CheckBox2.Checked Then
                If DataGridView1.Rows.Count > 0 Then
                    If Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 And Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" Then
                        If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                            Dim con_del As New SqlClient.SqlCommand
                            con_del.Connection = Form_voroda.con
                            con_del.CommandText = " delete from sanad2 where r=@r_old and code_s=@code_s and salmali=@salmali"
                            con_del.Parameters.AddWithValue("@r_old", Convert.ToString(DataGridView1.CurrentRow.Cells(0).Value))
                            con_del.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
                            con_del.Parameters.AddWithValue("@salmali", codesalmali)
                            con_del.CommandType = CommandType.Text
                            con_del.ExecuteNonQuery()

                            ' The grid still shows the deleted line until data_show3 reloads it,
                            ' so Cells(0) still holds the deleted r. Renumbering runs upward here
                            ' because the gap is below: deleting r = 2 of 5 gives 3→2, 4→3, 5→4,
                            ' each move into a number just freed.
                            For last_r_update = DataGridView1.CurrentRow.Cells(0).Value + 1 To Me.DataGridView1.Rows.Count
                                Dim cc_round_update3 As New SqlClient.SqlCommand
                                cc_round_update3.Connection = Form_voroda.con
                                cc_round_update3.CommandText = " update sanad2 set r=@r  where code_s=@code_s and salmali=@salmali and r=@r_old"
                                cc_round_update3.CommandType = CommandType.Text
                                cc_round_update3.Parameters.AddWithValue("@r", last_r_update - 1)
                                cc_round_update3.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
                                cc_round_update3.Parameters.AddWithValue("@salmali", codesalmali)
                                cc_round_update3.Parameters.AddWithValue("@r_old", CStr(last_r_update))
                                cc_round_update3.ExecuteNonQuery()

                            Next

                            ' If the last row was deleted, the cursor steps back one row because
                            ' that index is gone after the reload. Otherwise the following line
                            ' slides into the same index.
                            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                                del_r = DataGridView1.CurrentCell.RowIndex - 1
                            Else
                                del_r = DataGridView1.CurrentCell.RowIndex
                            End If
                            Call data_show3()

                            ' Setting the cell can throw, for example when the only line was
                            ' deleted and del_r is -1; that error is ignored.
                            Try
                                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(del_r).Cells(1)
                            Catch ex As Exception

                            End Try
                            If DataGridView1.DisplayedRowCount(True) > 0 Then DataGridView1.CurrentCell.Selected = True
                        End If
                    Else
                        Call Pmsgbox.ShowMessage(1, "سطر مورد نظر به صورت اتوماتیک ایجاد شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End If
            Else
                Call Pmsgbox.ShowMessage(1, "سند شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

    ''' <summary>
    ''' Remembers the current line's r in copy and the voucher number in copy_sanad for a later
    ''' paste; nothing is written to the database. A line with a non-zero column 5 or a non-blank
    ''' column 6 is refused, and copy is set to -1 so that a later paste does nothing.
    ''' </summary>
    Private Sub کپیسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کپیسطرToolStripMenuItem.Click

        Try
            DataGridView1.EndEdit()
        Catch ex As Exception


            Exit Sub
        End Try

        If karbar = 1 Then
            Call Pmsgbox.ShowMessage(1, " سند شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Me.DataGridView1.Rows.Count > 0 Then

            Try
                ' CurrentCell can be Nothing, which throws here; the catch then shows the same
                ' please-select message.
                If Me.DataGridView1.CurrentCell.Selected = False Then
                    Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            Catch ex As Exception
                Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End Try
            If CheckBox2.Checked = False Then
                If Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 And Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" Then
                    ' copy holds the line number r from column 0, not the grid row index.
                    copy = Me.DataGridView1.CurrentRow.Cells(0).Value
                    copy_sanad = Me.TextBox1.Text

                    DataGridView1.CurrentRow.Selected = True
                Else

                    Call Pmsgbox.ShowMessage(1, "سطر مورد نظر به صورت اتوماتیک ایجاد شده و قابل کپی نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    copy = -1
                End If

            Else
                Call Pmsgbox.ShowMessage(1, "سند شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Inserts a copy of the remembered line above the current line of the open voucher. The source
    ''' line is read from the database first. Lines from the last down to the current r then move up
    ''' by one, the copy is written at the freed r, and the grid is reloaded through data_show2. The
    ''' copy state is cleared after every attempt that passes the selection and lock checks,
    ''' including failed ones, so each copy pastes at most once.
    ''' </summary>
    Private Sub جایگذاریسطرToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسطرToolStripMenuItem.Click
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
            Exit Sub
        End Try

        Dim last_r_update As Integer

        ' copy = -1 means nothing is copied, so the paste exits silently.
        If copy = -1 Then
            Exit Sub
        End If
        If karbar = 1 Then
            Call Pmsgbox.ShowMessage(1, " سند شماره " & Me.TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        Try
            If Not CheckBox2.Checked Then

                Try
                    If Me.DataGridView1.CurrentCell.Selected = False Then

                        Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Call Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' When the copy came from the open voucher, the grid row at index copy - 1 is
                ' treated as the copied line, which assumes line number r sits at index r - 1 in
                ' the grid.
                If copy_sanad = Me.TextBox1.Text AndAlso copy <= DataGridView1.Rows.Count AndAlso Not Val(DataGridView1.Rows(copy - 1).Cells(5).Value.ToString) = 0 Then
                    copy = -1
                End If

                ' copy_sanad is empty before any copy and after each paste, which blocks a second
                ' paste of the same copy.
                If Not CheckBox2.Checked And copy > 0 And Not copy_sanad = "" Then
                    Dim da As New SqlDataAdapter
                    Dim dss As New DataSet

                    da.SelectCommand = New SqlCommand
                    da.SelectCommand.Connection = Form_voroda.con
                    ' The copied line is read from the voucher held in copy_sanad, not from the voucher
                    ' that is open now.
                    da.SelectCommand.CommandText = "SELECT * FROM  sanad2 where code_s=@code_s and salmali=@salmali and r=@r"
                    da.SelectCommand.Parameters.AddWithValue("@code_s", copy_sanad)
                    da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
                    da.SelectCommand.Parameters.AddWithValue("@r", CStr(copy))
                    da.SelectCommand.CommandType = CommandType.Text
                    ' The source fields are captured before any renumbering, so a source line in
                    ' this voucher at or after the current r is still read correctly even though
                    ' its r then shifts by one. If no row matches, Rows(0) below throws and the
                    ' catch clears the copy state.
                    da.Fill(dss, "sanad755")

                    Dim last_r2 As Integer = Me.DataGridView1.Rows.Count
                    Dim shoro As Integer = Me.DataGridView1.CurrentRow.Cells(0).Value
                    ' Same top-down shift as the insert handler: with 4 lines and the cursor on r
                    ' = 2, the updates run 4→5, 3→4, 2→3, and the copy then takes r = 2.
                    For last_r_update = last_r2 To shoro Step -1
                        Dim cc_round_update3 As New SqlClient.SqlCommand
                        cc_round_update3.Connection = Form_voroda.con
                        cc_round_update3.CommandText = " update sanad2 set r=@r  where code_s=@code_s and salmali=@salmali and r=@r_old"
                        cc_round_update3.CommandType = CommandType.Text
                        cc_round_update3.Parameters.AddWithValue("@r", last_r_update + 1)
                        cc_round_update3.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
                        cc_round_update3.Parameters.AddWithValue("@salmali", codesalmali)
                        cc_round_update3.Parameters.AddWithValue("@r_old", CStr(last_r_update))
                        cc_round_update3.ExecuteNonQuery()

                    Next

                    Dim con2 As New SqlClient.SqlCommand
                    con2.Connection = Form_voroda.con
                    con2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    con2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    con2.Parameters.AddWithValue("@code_s", Me.TextBox1.Text)
                    con2.Parameters.AddWithValue("@r", Me.DataGridView1.CurrentRow.Cells(0).Value)
                    ' Fields are taken by position from SELECT *, so ordinals 3 to 10 must match
                    ' code_hasab through noe_atf in sanad2's column order.
                    con2.Parameters.AddWithValue("@code_hasab", dss.Tables("sanad755").Rows(0).Item(3))
                    con2.Parameters.AddWithValue("@code", dss.Tables("sanad755").Rows(0).Item(4))
                    con2.Parameters.AddWithValue("@code2", dss.Tables("sanad755").Rows(0).Item(5))
                    con2.Parameters.AddWithValue("@sharh_artical", dss.Tables("sanad755").Rows(0).Item(6))
                    con2.Parameters.AddWithValue("@mablag_bad", Val(dss.Tables("sanad755").Rows(0).Item(7).ToString))
                    con2.Parameters.AddWithValue("@mablag_bas", Val(dss.Tables("sanad755").Rows(0).Item(8)))
                    con2.Parameters.AddWithValue("@sh_atf", dss.Tables("sanad755").Rows(0).Item(9))
                    con2.Parameters.AddWithValue("@noe_atf", dss.Tables("sanad755").Rows(0).Item(10))
                    con2.ExecuteNonQuery()
                    Call data_show2()

                    Me.DataGridView1.CurrentCell.Selected = False
                    dss = Nothing
                End If


                ' Moves the cursor to grid index copy - 1, relying on the same assumption that
                ' line r sits at index r - 1.
                If copy > 0 AndAlso copy <= Me.DataGridView1.Rows.Count Then Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(copy - 1).Cells(0)
                copy = -1
                copy_sanad = ""
            Else
                Call Pmsgbox.ShowMessage(1, "سند شماره " & Me.TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        Catch ex As Exception
            ' Clearing the state here too means a failed paste also uses up the copy.
            copy = -1
            copy_sanad = ""
            Call Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
End Class
