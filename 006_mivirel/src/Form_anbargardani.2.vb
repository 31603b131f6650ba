' Event handlers for a Windows Forms screen that edits a multi-row document. The document lives in
' the table named by namedatabase, keyed by code and salmali, and each line is numbered in column
' r. Before changing anything, most handlers check that TextBox1 still matches the code in
' TextBox22. TextBox10 then decides whether the grid can be edited. Row insert and delete keep r
' contiguous by running one UPDATE per shifted row over Form_voroda.con, then call db_show to
' reload the grid.
Imports System.Data.SqlClient
Imports System.Data
Partial Public Class Form_anbargardani
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so the Handles clauses below can bind to it; its text is stored as
    ''' code_a on insert and copied into the kardex form.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Supplies the date column for inserted rows; enabled only while TextBox10 is zero.
    ''' </summary>
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Refuses the action when the code typed in TextBox1 differs from TextBox22 after
        ' trimming, and names namekarbar in the message.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim id As Integer = 1
            Pmsgbox.ShowMessage(id, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Commits any pending cell edit so the row values read below are current; a failed commit
        ' is ignored and the handler carries on.
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        ' The grid is writable only while TextBox10 is zero, so a read-only grid means the form is
        ' already registered and goes to the message in the Else branch.
        If DataGridView1.ReadOnly = False Then
            If DataGridView1.Rows.Count > 0 Then
                ' CurrentRow can be Nothing, which throws here; the Catch treats that the same as
                ' an unselected row.
                Try
                    If DataGridView1.CurrentRow.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' Opens a gap at the current row number by moving every row from the last one down
                ' to the current one up by one. The loop runs downward so each row moves into a
                ' number already vacated. With rows 1–5 and the current row at 3, it runs 5→6, 4→5
                ' and 3→4, leaving 3 free. An upward loop would move 3 onto the existing 4, and
                ' the next pass would move both.
                For i As Integer = DataGridView1.Rows.Count To DataGridView1.CurrentRow.Cells(0).Value Step -1
                    Dim comm3 As New SqlClient.SqlCommand
                    comm3.Connection = Form_voroda.con
                    comm3.CommandText = " update  " & namedatabase & "  set r=@r  where code=@code and salmali=@salmali and r=@r0"
                    comm3.CommandType = CommandType.Text
                    comm3.Parameters.AddWithValue("@r", i + 1)
                    comm3.Parameters.AddWithValue("@code", TextBox1.Text)
                    comm3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    comm3.Parameters.AddWithValue("@r0", i.ToString)
                    comm3.ExecuteNonQuery()
                Next
                Dim sqlcomm As New SqlClient.SqlCommand
                sqlcomm.Connection = Form_voroda.con
                ' Inserts the new empty line at the freed number. Its salmali comes from
                ' Form_main.TextBox5 rather than codesalmali.
                sqlcomm.CommandText = "insert into  " & namedatabase & " (salmali,code,date,code_a,r)values(@salmali,@code,@date,@code_a,@r)"
                sqlcomm.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                sqlcomm.Parameters.AddWithValue("@code", TextBox1.Text)
                sqlcomm.Parameters.AddWithValue("@date", TextBox2.Text)
                sqlcomm.Parameters.AddWithValue("@code_a", TextBox6.Text)
                ' Val turns a non-numeric cell into 0.
                sqlcomm.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                sqlcomm.ExecuteNonQuery()
                ' Reloads the grid so it shows the shifted numbers and the new row.
                db_show()
            End If

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim id As Integer = 1
            Pmsgbox.ShowMessage(id, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If DataGridView1.ReadOnly = False Then
            If DataGridView1.Rows.Count > 0 Then
                Try
                    If DataGridView1.CurrentRow.Selected = False Then
                        Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' Deletes only when the user answers Yes; the prompt shows the r value of the
                ' current row.
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                    Dim comm1 As New SqlDataAdapter
                    comm1.SelectCommand = New SqlClient.SqlCommand
                    comm1.SelectCommand.Connection = Form_voroda.con
                    Dim optionDataset1 As New DataSet
                    Dim sqlcomm As SqlClient.SqlCommand
                    sqlcomm = New SqlClient.SqlCommand
                    sqlcomm.Connection = Form_voroda.con
                    ' Removes the current row by its r value within this code and salmali.
                    sqlcomm.CommandText = " delete from  " & namedatabase & "  where r=@r0 and code=@code and salmali=@salmali"
                    sqlcomm.CommandType = CommandType.Text
                    sqlcomm.Parameters.AddWithValue("@r0", Convert.ToString(DataGridView1.CurrentRow.Cells(0).Value))
                    sqlcomm.Parameters.AddWithValue("@code", TextBox1.Text)
                    sqlcomm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    sqlcomm.ExecuteNonQuery()

                    Dim optionDataset As New DataSet
                    Dim sqlcomm3 As SqlClient.SqlCommand
                    ' Closes the gap by moving each later row down by one. The loop runs upward so
                    ' each row lands on the number freed by the previous step. With rows 1–5 and
                    ' row 3 deleted, it runs 4→3 and then 5→4. Rows.Count is still the grid's
                    ' count from before the delete.
                    For i As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1 To DataGridView1.Rows.Count
                        sqlcomm3 = New SqlClient.SqlCommand
                        sqlcomm3.Connection = Form_voroda.con
                        sqlcomm3.CommandText = " update  " & namedatabase & "  set r=@r  where code=@code and salmali=@salmali and r=@r0"
                        sqlcomm3.CommandType = CommandType.Text
                        sqlcomm3.Parameters.AddWithValue("@r", i - 1)
                        sqlcomm3.Parameters.AddWithValue("@code", TextBox1.Text)
                        sqlcomm3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        sqlcomm3.Parameters.AddWithValue("@r0", i.ToString)
                        sqlcomm3.ExecuteNonQuery()

                    Next

                    ' Reloads the grid from the table after renumbering.
                    db_show()

                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Opens the dialog only when TextBox1 and TextBox22 hold the same code; otherwise it shows the
    ''' same message as the other handlers.
    ''' </summary>
    Private Sub تToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim id As Integer = 1
            Pmsgbox.ShowMessage(id, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Form_tarif_kala_a.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Uses the same code-match check before showing the dialog.
    ''' </summary>
    Private Sub جایگذاریسندToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles جایگذاریسندToolStripMenuItem.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim id As Integer = 1
            Pmsgbox.ShowMessage(id, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            Form_vahad_kala_a.ShowDialog()
        End If
    End Sub


    ''' <summary>
    ''' Shared keyboard shortcuts: F4 sabt, F5 del, F2 ne, F8 b_sabt, F6 print. Each key matches at
    ''' most one If, so one key press makes one call.
    ''' </summary>
    Private Sub TextBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox4.KeyUp, TextBox7.KeyUp, TextBox2.KeyUp, TextBox10.KeyUp, TextBox22.KeyUp, Button7.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F6 Then print()


    End Sub
    ''' <summary>
    ''' Gives TextBox1 the same function-key mapping as the shared handler above.
    ''' </summary>
    Private Sub TextBox1_KeyUp_1(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F6 Then print()



    End Sub


    ''' <summary>
    ''' Allows closing when the form is registered (TextBox10 non-zero), has no code, or has no
    ''' rows. Otherwise it cancels the close and reports that the form is not registered.
    ''' </summary>
    Private Sub Form_anbargardani_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
            Exit Sub

        End If

        ' Sets falag to '0' for the code in TextBox22 under the current salmali. This runs on
        ' every close that is not cancelled, including closes through Button7.
        Dim comm3 As New SqlClient.SqlCommand
        comm3.Connection = Form_voroda.con
        comm3.CommandText = " update  " & namedatabase & "  set falag='0' where code=@code and salmali=@salmali"
        comm3.CommandType = CommandType.Text
        comm3.Parameters.AddWithValue("@code", TextBox22.Text)
        comm3.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        comm3.ExecuteNonQuery()
        ' Leaves TextBox22 empty and TextBox1 at "-1" after the flag is reset.
        TextBox22.Clear()
        TextBox1.Text = "-1"
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Gives TextBox6 the same function-key mapping as the other edit boxes.
    ''' </summary>
    Private Sub TextBox6_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F8 Then b_sabt()
        If e.KeyCode = Keys.F2 Then ne()
        If e.KeyCode = Keys.F6 Then print()

    End Sub

    ''' <summary>
    ''' Handling DataError stops the grid from showing its own error dialog. It asks for numeric
    ''' input, then CancelEdit puts back the cell's previous value. Any exception from these steps
    ''' is ignored.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Closing through these buttons still passes through the FormClosing check.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click, ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' TextBox10 switches between the two states. Zero means editable: the grid and header boxes
    ''' are unlocked, the filter string is cleared and the filter button is disabled. Non-zero means
    ''' read-only and the filter button is enabled.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Val(TextBox10.Text) = 0 Then
            DataGridView1.ReadOnly = False
            ' Columns 0, 2, 3 and 6 stay locked even in edit mode. Column 0 holds the row number
            ' r, which insert and delete keep in step with the table.
            DataGridView1.Columns.Item(0).ReadOnly = True
            DataGridView1.Columns.Item(2).ReadOnly = True
            DataGridView1.Columns.Item(3).ReadOnly = True
            DataGridView1.Columns.Item(6).ReadOnly = True
            TextBox2.Enabled = True
            TextBox6.Enabled = True
            Form_filter_Mojodiavaldorea.s = ""
            ToolStripButton3.Enabled = False
        Else
            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox6.Enabled = False
            ToolStripButton3.Enabled = True

        End If
    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim id As Integer = 1
            Pmsgbox.ShowMessage(id, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Same rule as FormClosing: moving away is allowed only when the form is registered, blank
        ' or empty.
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If
        Try
            ' Jumps to the lowest code in the current salmali. If the query result is Nothing,
            ' ToString throws and TextBox1 is cleared instead.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT min(code) FROM   " & namedatabase & "   where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Dim id As Integer = 1
            Pmsgbox.ShowMessage(id, "کد " & TextBox1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Val(TextBox10.Text) <> 0 Or Trim(TextBox1.Text) = "" Or DataGridView1.Rows.Count < 1 Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Jumps to the highest code in the current salmali, with the same clear-on-failure
            ' handling.
            TextBox1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM   " & namedatabase & "   where  salmali='" & codesalmali & "'", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            TextBox1.Clear()
        End Try
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub تعریفانبارToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفانبارToolStripMenuItem.Click
        Form_tarif_anbar_a1.ShowDialog()
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged

    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Any failure to start the help file is ignored, so a missing file does nothing.
            System.Diagnostics.Process.Start(Form_voroda.directory & "\help\Page2093.exe")
        Catch ex As Exception

        End Try

    End Sub

    Private Sub کاردکسکالاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کاردکسکالاToolStripMenuItem.Click
        Try
            ' Prepares the kardex form before showing it. The values are assigned before
            ' BazsaziKala and ShowDialog run. Exceptions are swallowed, so a missing current row
            ' or a null cell aborts silently.
            Form_kardaks_kalaa1.new1()
            Form_kardaks_kalaa1.NoeKalaAsli = 0
            ' Sets ComboBox5 to index 1 unless the table is anbargardanik.
            If namedatabase <> "anbargardanik" Then Form_kardaks_kalaa1.ComboBox5.SelectedIndex = 1
            Form_kardaks_kalaa1.TextBox6.Text = Me.TextBox6.Text
            ' Takes cells 1, 7 and 8 of the current grid row, trimmed, as the item fields passed
            ' on.
            Form_kardaks_kalaa1.TextBox7.Text = Me.DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim
            Form_kardaks_kalaa1.c_g_k = Me.DataGridView1.CurrentRow.Cells(7).Value.ToString.Trim
            Form_kardaks_kalaa1.c_m_k = Me.DataGridView1.CurrentRow.Cells(8).Value.ToString.Trim
            Form_kardaks_kalaa1.BazsaziKala()
            Form_kardaks_kalaa1.showprint = True
            Form_kardaks_kalaa1.ShowDialog()
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Not bound by Handles. It clears the shared filter string and reloads the grid.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Form_filter_Mojodiavaldorea.s = ""
        Call db_show()
    End Sub

    ''' <summary>
    ''' Opens the filter dialog, which shares its s field with this form; the button is enabled only
    ''' when TextBox10 is non-zero.
    ''' </summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_filter_Mojodiavaldorea.ShowDialog()
    End Sub

End Class
