' Handlers for a form that edits an opening-balance list of asset items (table
' mojode_aval_dore_amval), keyed by the code in TextBox1 and ordered by a row number r. Every
' data-changing action first checks that TextBox1 still matches TextBox22, the code this form
' holds open. Closing the form clears that code's falag and resets both boxes. Inserting and
' deleting rows renumber r in the database so the sequence stays gap-free. TextBox10 decides
' whether the list is editable or locked.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Fensaro
Partial Public Class Form_mojode_aval_dore_amval
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared here so its KeyUp can be wired into the shared function-key handler below.
    ''' </summary>
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Inserts a blank item above the selected row by shifting every later r up by one, then
    ''' writing a new row that takes the freed number.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' A mismatch means the code shown is not the one this form holds open, so the edit is
        ' refused with a message naming the user held in namekarbar.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            PMsgbox.showmessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' Commits any pending cell edit before row values are read; an edit that cannot be
            ' committed is ignored here.
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            ' A read-only grid means the form is already registered (see TextBox10_TextChanged),
            ' so only a notice is shown.
            If DataGridView1.ReadOnly = False Then
                If DataGridView1.Rows.Count > 0 Then
                    Try
                        ' The Catch covers the case with no CurrentRow at all, which would
                        ' otherwise throw on .Selected.
                        If DataGridView1.CurrentRow.Selected = False Then
                            PMsgbox.showmessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        PMsgbox.showmessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                    ' Assumes r runs 1..N without gaps, so the grid's row count equals the largest
                    ' r in use.
                    Dim radif_akhar As Integer = DataGridView1.Rows.Count
                    Dim radif_jari As Integer = DataGridView1.CurrentRow.Cells(0).Value

                    ' Runs from the top down so each row moves into a number already vacated.
                    ' Example: 5 rows, current r=3: 5→6, 4→5, 3→4, leaving 3 free. Going upward
                    ' would merge rows with equal r.
                    For i As Integer = radif_akhar To radif_jari Step -1
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = Form_voroda.con

                        ' shartsalmalideh is spliced in front of the code condition. It must be
                        ' empty or end in a connective for the WHERE clause to parse.
                        cmd1.CommandText = " update mojode_aval_dore_amval set r=@r " & " where   " & shartsalmalideh & "  code=@code  and r='" & i & "'"
                        cmd1.CommandType = CommandType.Text
                        cmd1.Parameters.AddWithValue("@r", i + 1)
                        cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd1.ExecuteNonQuery()

                    Next
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.CommandText = "insert into mojode_aval_dore_amval(salmali,code,date,code_a,r,tadad)values(@salmali,@code,@date,@code_a,@r,@tadad)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                    cmd.Parameters.AddWithValue("@date", TextBox2.Text)
                    cmd.Parameters.AddWithValue("@code_a", TextBox6.Text)
                    ' The grid is not reloaded until db_show, so this cell still shows the
                    ' pre-shift number (3 in the example), which is the slot just freed.
                    cmd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    ' A new row always starts with a quantity of 1.
                    cmd.Parameters.AddWithValue("@tadad", 1)


                    cmd.ExecuteNonQuery()

                    ' Runs only after all shifts and the insert, so the grid values read above
                    ' stay consistent during the loop.
                    db_show()
                End If
            Else
                PMsgbox.showmessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected row after confirmation, then closes the gap by moving every later r
    ''' down by one.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            PMsgbox.showmessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Try
                DataGridView1.EndEdit()
            Catch ex As Exception
            End Try
            If DataGridView1.ReadOnly = False Then
                If DataGridView1.Rows.Count > 0 Then
                    Try
                        If DataGridView1.CurrentRow.Selected = False Then
                            PMsgbox.showmessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    Catch ex As Exception
                        PMsgbox.showmessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                    ' The prompt names the row number from cell 0. Anything other than Yes leaves
                    ' the data untouched.
                    If PMsgbox.showmessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                        Dim cmd As New SqlCommand
                        Dim da2 As New SqlDataAdapter
                        da2.SelectCommand = New SqlCommand
                        da2.SelectCommand.Connection = Form_voroda.con
                        Dim dts2 As New DataSet

                        cmd.Connection = Form_voroda.con
                        ' The row is removed before renumbering, so its number is free when row
                        ' c+1 moves down into it.
                        cmd.CommandText = " delete from mojode_aval_dore_amval where   " & shartsalmalideh & "  r='" & DataGridView1.CurrentRow.Cells(0).Value & "'and code=@code "
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@code", TextBox1.Text)
                        cmd.ExecuteNonQuery()
                        Dim dts1 As New DataSet
                        ' Cell 0 still holds the deleted row's number, because the grid has not
                        ' been reloaded yet.
                        Dim radif_aval As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1
                        Dim radif_akhar As Integer = DataGridView1.Rows.Count

                        ' Runs in ascending order so each row moves into the slot just vacated.
                        ' Example: 5 rows, r=2 deleted: 3→2, 4→3, 5→4.
                        For i As Integer = radif_aval To radif_akhar

                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = Form_voroda.con

                            cmd1.CommandText = " update mojode_aval_dore_amval set r=@r " & " where   " & shartsalmalideh & "  code=@code  and r='" & i & "'"
                            cmd1.CommandType = CommandType.Text
                            cmd1.Parameters.AddWithValue("@r", i - 1)
                            cmd1.Parameters.AddWithValue("@code", TextBox1.Text)
                            cmd1.ExecuteNonQuery()

                        Next
                        db_show()
                    End If
                End If
            Else
                PMsgbox.showmessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a definition dialog modally, only when the shown code matches the held one.
    ''' </summary>
    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            PMsgbox.showmessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_tarif_kala_a.ShowDialog()

        End If
    End Sub


    ''' <summary>
    ''' Same guard as above before opening the unit dialog modally.
    ''' </summary>
    Private Sub جایگذاریسندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسندToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            PMsgbox.showmessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_vahad_kala_a.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Shared function-key map for most input controls: F4 sabt, F5 del, F2 ne, F8 b_sabt, F6
    ''' print. TextBox1 and TextBox6 have their own handlers with the same mapping.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox7.KeyUp, TextBox10.KeyUp, TextBox22.KeyUp, Button7.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Windows.Forms.Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            del()
        End If
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Windows.Forms.Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            print()
        End If
    End Sub


    ''' <summary>
    ''' Same key mapping, applied to TextBox1 alone.
    ''' </summary>
    Private Sub TextBox1_KeyUp_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            del()
        End If

        If e.KeyCode = Windows.Forms.Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            print()
        End If

    End Sub

    ''' <summary>
    ''' Blocks closing while a non-empty, unregistered list is open: TextBox10 zero, TextBox1
    ''' non-blank and at least one grid row. Otherwise it releases the held code.
    ''' </summary>
    Private Sub Form_mojode_aval_dore_amval_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' All three conditions are checked. Any one being true allows the close, and the empty
        ' Then branch falls through to the release below.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then

        Else
            PMsgbox.showmessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Cancelling keeps the form open and skips the release, so the code stays held.
            e.Cancel = True
            Exit Sub
        End If

        Dim cmd As New SqlCommand
        cmd.Connection = Form_voroda.con
        ' Clears falag for the code in TextBox22, the one this form held, not whatever TextBox1
        ' currently shows.
        cmd.CommandText = " update mojode_aval_dore_amval set falag='" & "0" & "' where   " & shartsalmalideh & "  code=@code "
        cmd.CommandType = CommandType.Text
        cmd.Parameters.AddWithValue("@code", TextBox22.Text)
        cmd.ExecuteNonQuery()
        TextBox22.Clear()
        ' TextBox22 is cleared first, then TextBox1 gets "-1", leaving the form with no held code.
        TextBox1.Text = "-1"

    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' TextBox6 gets the same function-key mapping.
    ''' </summary>
    Private Sub TextBox6_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp
        If e.KeyCode = Windows.Forms.Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F5 Then
            del()
        End If

        If e.KeyCode = Windows.Forms.Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            ne()
        End If
        If e.KeyCode = Windows.Forms.Keys.F6 Then
            print()
        End If
    End Sub


    ''' <summary>
    ''' Any cell value the grid cannot accept is treated as non-numeric input: a message is shown
    ''' and the edit is rolled back to the old value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            PMsgbox.showmessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Button7_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' TextBox10 zero means editable: columns 0, 2, 4 and 7 stay locked and column 5 is explicitly
    ''' editable. Nonzero locks the whole grid and enables the filter button. Both branches clear
    ''' the filter string and keep TextBox2 disabled.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Val(TextBox10.Text) = 0 Then
            Me.DataGridView1.ReadOnly = False
            Me.DataGridView1.Columns(0).ReadOnly = True

            Me.DataGridView1.Columns(2).ReadOnly = True
            Me.DataGridView1.Columns(4).ReadOnly = True
            Me.DataGridView1.Columns(7).ReadOnly = True

            Me.DataGridView1.Columns(5).ReadOnly = False
            TextBox2.Enabled = False
            Me.TextBox6.Enabled = True
            Form_filter_MojodiavaldoreAmval.s = ""
            ToolStripButton3.Enabled = False
        Else
            Me.DataGridView1.ReadOnly = True
            Me.TextBox2.Enabled = False
            Me.TextBox6.Enabled = False
            Form_filter_MojodiavaldoreAmval.s = ""
            ToolStripButton3.Enabled = True

        End If
    End Sub

    ''' <summary>
    ''' Jumps to the smallest code, under the same held-code and unsaved-list checks as closing.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            PMsgbox.showmessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Else
                PMsgbox.showmessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Try
                ' Any failure in the lookup or conversion clears TextBox1 instead of showing an
                ' error.
                TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM  mojode_aval_dore_amval where   " & shartsalmalideh & "   1=1  ", ClsFunction.DataType.Int16).ToString())
            Catch ex As Exception
                TextBox1.Clear()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Mirror of the previous handler, jumping to the largest code.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            PMsgbox.showmessage(1, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
            Else
                PMsgbox.showmessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Try
                TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  mojode_aval_dore_amval where   " & shartsalmalideh & "  1=1 ", ClsFunction.DataType.Int16).ToString())
            Catch ex As Exception
                TextBox1.Clear()
            End Try
        End If

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()

    End Sub

    ''' <summary>
    ''' Unlike the other dialog openers, this one skips the held-code check.
    ''' </summary>
    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        Form_tarif_anbar_a1.ShowDialog()

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' The help page is started as a separate process from the application directory, and failures
    ''' are ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(Form_voroda.directory & "\help\Page2098.exe")
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Opens the item card for the selected row. It resets the card form with new1, copies TextBox6
    ''' and cells 1, 8 and 9, calls BazsaziAmval and shows it.
    ''' </summary>
    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 1
            Form_kardaks_kalaa1.TextBox6.Text = Me.TextBox6.Text
            Form_kardaks_kalaa1.TextBox7.Text = Me.DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim
            ' Cells 8 and 9 must hold integers. A blank or non-numeric value throws, and the Catch
            ' then skips the dialog silently.
            Form_kardaks_kalaa1.c_g_k = CInt(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim)
            Form_kardaks_kalaa1.c_m_k = CInt(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString.Trim)
            Form_kardaks_kalaa1.BazsaziAmval()
            Form_kardaks_kalaa1.showprint = True
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the filter string before reloading, so the list shows without any filter.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Form_filter_MojodiavaldoreAmval.s = ""
        db_show()
    End Sub

    ''' <summary>
    ''' This button is enabled only when TextBox10 is nonzero, so filtering is offered only for
    ''' locked lists.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_filter_MojodiavaldoreAmval.ShowDialog()

    End Sub
End Class
