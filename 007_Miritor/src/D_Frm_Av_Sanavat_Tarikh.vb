''' <summary>
''' Keeps one date per person in p_av_sanavat_tarikh, keyed by code_p, for every person whose row
''' from the stored procedure Persnel_motabar matches the number typed in TextBoxX4. A row in
''' p_setSabt per code and form_name 'sanavat_tarikh' holds the sabt and flag bits: TextBoxX4_KeyUp
''' inserts it with flag 1, sabt writes sabt 1 and flag 0, edit sets flag 1 again, and delete
''' removes it. set_sabt reads those bits to lock or unlock the form. Grid dates are written one
''' cell at a time through CellEndEdit and sabt_dg. The shared fields insel, rdif and soton carry
''' the outcome and the cell position into the grid's KeyUp handler.
''' </summary>
Public Class D_Frm_Av_Sanavat_Tarikh
    ''' <summary>
    ''' Shared scratch table that many methods overwrite with their own query result, so a value
    ''' must be read from it before another method is called.
    ''' </summary>
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra RowFilter clause that dg_show appends after the code_estakhdam condition. It starts
    ''' with " and ", is set by the two search boxes, and is empty when no search is active.
    ''' </summary>
    Dim s1 As String = ""
    ''' <summary>
    ''' rdif and soton are the row and column of the cell last keyed or edited, with rdif = -1
    ''' meaning none. insel is 1 while the last grid write succeeded and -1 after sabt_dg rejected
    ''' or failed one.
    ''' </summary>
    Public rdif, soton, insel As Integer
#Region "sub_1"

    ''' <summary>
    ''' Clearing TextBoxX4 raises its TextChanged handler, which reloads the grid and re-runs
    ''' set_sabt. Clearing TextBox1 and TextBox2 also reloads the grid through their handlers.
    ''' </summary>
    Private Sub reset()
        rdif = -1
        TextBox1.Clear()
        TextBox2.Clear()
        s1 = ""
        TextBoxX4.Clear()
        TextBoxX4.Focus()
        ' An empty Tag means the next Enter or Down in TextBoxX4_KeyUp is processed rather than
        ' skipped.
        TextBoxX4.Tag = ""
        ' CurrentRow is Nothing when the grid is empty; the resulting exception is ignored.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Stores the date in the current cell for the person in column 0 of the current row. It acts
    ''' only when soton is 2, the date column. On a rejected or failed write it sets insel to -1 so
    ''' that sabt and DataGridView1_KeyUp can react.
    ''' </summary>
    Private Sub sabt_dg()
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = setcon()
            Select Case soton
                Case 2
                    ' CellEndEdit formats text that has no digits, such as "abc", as Val 0 → "//",
                    ' so that value is treated here as an empty date.
                    If Trim(DataGridView1.CurrentCell.Value.ToString) = "//" Then
                        DataGridView1.CurrentCell.Value = ""
                    End If
                    ' The text is converted by shamsi_to_miliadi.tabdil before IsDate checks it,
                    ' and only non-empty text can fail here. On failure the cell is blanked, the
                    ' stored date for this person is removed and insel becomes -1.
                    If IsDate(shamsi_to_miliadi.tabdil(Trim(DataGridView1.CurrentCell.Value.ToString))) = False And Trim(DataGridView1.CurrentCell.Value.ToString) <> "" Then
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        objDbfunctions.funNonQry("delete from p_av_sanavat_tarikh where  code_p = '" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ")
                        insel = -1
                        Exit Sub
                    ElseIf IsDate(shamsi_to_miliadi.tabdil(Trim(DataGridView1.CurrentCell.Value.ToString))) = True And Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) < Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString) Then
                        DataGridView1.CurrentRow.Cells(2).Value = ""
                        ShowMessage(1, "تاریخ نمی تواند از تاریخ استخدام کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        objDbfunctions.funNonQry("delete from p_av_sanavat_tarikh where  code_p = '" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ")
                        insel = -1
                        Exit Sub
                    End If
                    ' Looks up whether a row for this person already exists, to choose between an
                    ' insert and an update. Both statements then take code_p and tarikh as
                    ' parameters.
                    dt = objDbfunctions.FunQry("select code_p from p_av_sanavat_tarikh where code_p = '" & Replace(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'", DataType.DataTable)
                    cmd.CommandType = CommandType.Text
                    If dt.Rows.Count < 1 Then
                        cmd.CommandText = " insert into p_av_sanavat_tarikh(tarikh,code_p)values(@tarikh,@code_p)"
                        cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    Else
                        cmd.CommandText = " update p_av_sanavat_tarikh set tarikh=@tarikh where code_p = @code_p "
                        cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    End If
                    ' The value stored is the trimmed cell text, already shaped to yyyy/mm/dd by
                    ' CellEndEdit.
                    cmd.Parameters.AddWithValue("@tarikh", Trim(DataGridView1.CurrentCell.Value.ToString))
                    cmd.ExecuteNonQuery()
            End Select
        Catch ex As Exception
            ' Any exception, such as a connection error or a null cell value, counts as a failed
            ' write, the same as a rejected date.
            insel = -1
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End Try
    End Sub
    ''' <summary>
    ''' Commits the current code: it finishes any pending cell edit, checks the code and the grid,
    ''' asks for confirmation, and then records sabt 1, flag 0 in p_setSabt before resetting the
    ''' form.
    ''' </summary>
    Private Sub sabt()
        ' F4 calls this as well as the toolbar button, so the button's enabled state decides
        ' whether a commit is allowed.
        If saveToolStripButton.Enabled = False Then Exit Sub

        ' insel is set before EndEdit because ending an edit of the date column raises
        ' CellEndEdit, whose sabt_dg call can set insel to -1.
        insel = 1
        ' If sabt exits early with this Tag still set, the next Enter or Down in the code box only
        ' clears the Tag instead of inserting into p_setSabt again.
        TextBoxX4.Tag = "naro_pain"
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        If insel = -1 Then
            Exit Sub
        End If
        ' Clearing the search boxes resets s1 and reloads the grid, so the row count check below
        ' sees every person under the code and not only the filtered ones.
        TextBox1.Clear()
        TextBox2.Clear()

        If Trim(TextBoxX4.Text) = "" Then '  {!  اگر کد پرسنلي خالي باشد}
            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Focus()
            Exit Sub
        End If
        ' TextBoxX5 is filled from p_establishment lookups in the TextBoxX4 handlers and stays
        ' empty when p_estekhdam has no row for the code.
        If Trim(TextBoxX5.Text) = "" Then   '  {!  اگر کد پرسنلي نامعتبر باشد}
            ShowMessage(1, "کد استخدام " & Trim(TextBoxX4.Text) & " ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If DataGridView1.Rows.Count < 1 Then
            ShowMessage(1, "پرسنلی با کد استخدامی فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Clear()
            TextBoxX4.Focus()
            Exit Sub
        End If

        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = setcon()
        ' If this insert throws, the catch below falls back to updating the existing row to the
        ' same sabt and flag values.
        cmd.CommandText = "insert into p_setSabt (code_estekhdam,sabt,flag,form_name) values(@code_estekhdam,@sabt,@flag,'sanavat_tarikh')"
        cmd.Parameters.AddWithValue("@code_estekhdam", Val(TextBoxX4.Text))
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            objDbfunctions.FunQry(" update p_setSabt set sabt='1',flag='0' where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh' ", DataType.DataTable)
        End Try
        ' reset empties TextBoxX4, and its TextChanged handler re-runs set_sabt, which returns the
        ' toolbar to the no-code state.
        Call reset()
    End Sub

    ''' <summary>
    ''' Reopens a committed code for editing. The p_setSabt row must exist and have flag false. The
    ''' row is then marked sabt 0, flag 1, the grid is reloaded, and the editing state is applied.
    ''' </summary>
    Private Sub edit()
        If editToolStripButton.Enabled = False Then Exit Sub
        TextBox1.Clear()
        TextBox2.Clear()
        If Trim(TextBoxX4.Text) = "" Then '  {!  اگر کد پرسنلي خالي باشد}
            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT flag from p_setSabt where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh' ", DataType.DataTable)
        ' No row means the record is gone, so the form is reset. A true flag means the record is
        ' already open for editing, so nothing changes.
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If
        Else
            ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Call reset()
            Exit Sub
        End If
        If Trim(TextBoxX5.Text) = "" Then   '  {!  اگر کد پرسنلي نامعتبر باشد}
            ShowMessage(1, "کد استخدام " & Trim(TextBoxX4.Text) & " ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The flag is read again after the confirmation dialog, so a change made while the dialog
        ' was open is still caught.
        dt = objDbfunctions.FunQry("SELECT flag from p_setSabt where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh'  ", DataType.DataTable)

        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If
        End If
        ' Marking the row sabt 0, flag 1 makes set_sabt treat this code as locked for any other
        ' reader, while this form switches to editing below.
        objDbfunctions.FunQry(" update p_setSabt set sabt='0',flag='1' where code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh' ", DataType.DataTable)
        'فراخواني رويه افزودن تايخ به دي  جي 
        Call dg_show()
        'فراخواني رويه تنظيم دسترسي
        Call set_sabt_edit()
        ' Focus goes to the first date cell; an empty grid throws here, and the exception is
        ' ignored.
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Column 2 has no DataPropertyName, so it is not bound to dt. This method refills it with one
    ''' query per grid row after each reload and after each sort, putting an empty string where no
    ''' date is stored.
    ''' </summary>
    Private Sub add_tarikh_to_dg()
        For i As Integer = 0 To DataGridView1.Rows.Count - 1
            dt = objDbfunctions.FunQry(" select tarikh from p_av_sanavat_tarikh where code_p ='" & Replace(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "'", "''") & "' ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                DataGridView1.Rows(i).Cells(2).Value = Trim(dt.Rows(0).Item(0).ToString)
            Else
                DataGridView1.Rows(i).Cells(2).Value = ""
            End If
        Next
    End Sub
    ''' <summary>
    ''' Rebuilds the grid from Persnel_motabar, called with today's date converted by
    ''' MiladiToShamsi.tabdil, and filters it to the typed code plus s1. For example, "0012" and s1
    ''' " and code_p like'%5%' " give the filter " code_estakhdam ='12'  and code_p like'%5%' ".
    ''' </summary>
    Private Sub dg_show()
        Try
            ' Unbinding first makes the new view replace the old one completely.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
        End Try

        dt = objDbfunctions.Exec_SP(1, "Persnel_motabar", "@date_rooz", Trim(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day)), "", 0, "", 0, "", "")
        ' Designer columns are kept; only columns 0, 1 and 3 are bound to fields, while column 2
        ' is filled by add_tarikh_to_dg.
        DataGridView1.AutoGenerateColumns = False
        dt.DefaultView.RowFilter = " code_estakhdam ='" & Val(TextBoxX4.Text) & "' " & s1
        DataGridView1.DataSource = dt.DefaultView
        DataGridView1.Columns(0).DataPropertyName = "code_p"
        DataGridView1.Columns(1).DataPropertyName = "name_p"
        DataGridView1.Columns(3).DataPropertyName = "date_estakhdam"
        ' Writes the row count into TextBoxX11; its TextChanged handler blanks it when the count
        ' is 0.
        TextBoxX11.Text = Val(DataGridView1.Rows.Count).ToString
        ' With no rows, the date fill and the sort are skipped.
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        Call add_tarikh_to_dg()
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
        ' Sorting by column 0 raises DataGridView1_Sorted, which refills the date column once
        ' more.
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

    End Sub
    ''' <summary>
    ''' Removes the stored dates of every person listed under the code, then removes the code's
    ''' p_setSabt row and resets the form. Any exception during the deletes shows a message and
    ''' leaves the form as it is.
    ''' </summary>
    Private Sub delete()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        TextBox1.Clear()
        TextBox2.Clear()
        If Trim(TextBoxX4.Text) = "" Then '  {!  اگر کد پرسنلي خالي باشد}
            ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If Trim(TextBoxX5.Text) = "" Then   '  {!  اگر کد پرسنلي نامعتبر باشد}
            ShowMessage(1, "کد استخدام " & Trim(TextBoxX4.Text) & " ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            TextBoxX4.Focus()
            Exit Sub
        End If
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' Discards the uncommitted cell value before the rows are deleted.
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
        Try
            ' Because clearing the search boxes above reloaded the grid with s1 empty, this loop
            ' covers every person under the code.
            For i As Integer = 0 To DataGridView1.Rows.Count - 1
                objDbfunctions.FunQry("delete from p_av_sanavat_tarikh where code_p='" & Replace(Trim(DataGridView1.Rows(i).Cells(0).Value.ToString), "'", "''") & "' ", DataType.DataTable)
            Next

            objDbfunctions.FunQry("delete from p_setSabt where code_estekhdam='" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh' ", DataType.DataTable)
            Call reset()
        Catch ex As Exception
            ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
        End Try
    End Sub
#End Region

#Region "sub_2"
    ''' <summary>
    ''' A disabled code box means set_sabt_edit has put the form into the editing state, so closing
    ''' is refused until the code is committed or deleted.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Tarikh_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBoxX4.Enabled = False Then
            ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Editing state: the code box is locked, save, delete and ButtonX1 are enabled, edit and new
    ''' are disabled, and columns 0 and 1 are read-only, so they cannot be typed into.
    ''' </summary>
    Private Sub set_sabt_edit()
        TextBoxX4.Enabled = False
        saveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        DataGridView1.ReadOnly = False
        ButtonX1.Enabled = True
        newToolStripButton.Enabled = False
        DataGridView1.Columns(0).ReadOnly = True
        DataGridView1.Columns(1).ReadOnly = True

    End Sub
    ''' <summary>
    ''' Chooses the toolbar state from the code's p_setSabt row. With no row, the form is in entry
    ''' mode. If sabt or flag is true, the form is a read-only view where only edit and new are
    ''' available. If both are false, the form goes into the editing state.
    ''' </summary>
    Private Sub set_sabt()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_setSabt where  code_estekhdam = '" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBoxX4.Enabled = True
                DataGridView1.ReadOnly = True
                saveToolStripButton.Enabled = False
                ButtonX1.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                newToolStripButton.Enabled = True
            Else
                Call set_sabt_edit()
            End If
        Else
            TextBoxX4.Enabled = True
            saveToolStripButton.Enabled = True
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
            DataGridView1.ReadOnly = False
            newToolStripButton.Enabled = True
            ButtonX1.Enabled = True
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
        End If
    End Sub
    ''' <summary>
    ''' F1, or Enter in an empty box, opens the F1_Frm_estekhdam1 dialog with frm_name set. The Tag
    ''' makes the KeyUp of this same keystroke skip its insert.
    ''' </summary>
    Private Sub TextBoxx4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.F1 Or (Trim(TextBoxX4.Text) = "" And e.KeyCode = Keys.Enter) Then
            F1_Frm_estekhdam1.frm_name = "form_Sanavat_tarikh"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
            TextBoxX4.Tag = "naro_pain"
        End If
        ' Because KeyDown runs before KeyUp, TextBoxX5 is refreshed here before TextBoxX4_KeyUp
        ' checks the grid.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(TextBoxX4.Text) & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX5.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX5.Clear()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs on every change. A positive Val looks up the code in p_estekhdam. Anything else, such
    ''' as "abc" or "-5", empties both boxes and the grid. Either way, the grid and the toolbar
    ''' state are rebuilt afterwards.
    ''' </summary>
    Private Sub TextBoxx4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Val(TextBoxX4.Text) > 0 Then
            dt = objDbfunctions.FunQry("SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(TextBoxX4.Text) & "'  ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX5.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX5.Clear()
            End If
        Else
            TextBoxX4.Clear()
            TextBoxX5.Clear()
            Try
                DataGridView1.DataSource = Nothing
                DataGridView1.Rows.Clear()
            Catch ex As Exception
            End Try
        End If
        Call dg_show()
        Call set_sabt()
    End Sub
    ''' <summary>
    ''' On Enter or Down with a nonzero code, claims the code for editing by inserting p_setSabt
    ''' with sabt 0 and flag 1, then reloads the grid and puts focus on the first date cell. One
    ''' keystroke is consumed without action while the Tag is "naro_pain".
    ''' </summary>
    Private Sub TextBoxX4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyUp
        If Val(TextBoxX4.Text) = 0 Then Exit Sub
        ' The search boxes are cleared on every key release with a nonzero code, before the key is
        ' checked.
        TextBox1.Clear()
        TextBox2.Clear()
        If e.KeyCode <> Keys.Enter And e.KeyCode <> Keys.Down Then Exit Sub
        If TextBoxX4.Tag = "naro_pain" Then
            TextBoxX4.Tag = ""
        Else
            ' No listed person for the code: its p_setSabt row is removed and the code box is
            ' emptied.
            If DataGridView1.Rows.Count < 1 Then
                If Trim(TextBoxX4.Text) <> "" Then
                    ShowMessage(1, "پرسنلی با کد استخدامی فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                    objDbfunctions.FunQry("delete from p_setSabt where code_estekhdam='" & Val(TextBoxX4.Text) & "' and form_name='sanavat_tarikh' ", DataType.DataTable)
                    TextBoxX4.Clear()
                    Exit Sub
                End If
            End If
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = setcon()
            cmd.CommandText = "insert into p_setSabt (code_estekhdam,sabt,flag,form_name) values(@code_estekhdam,@sabt,@flag,'sanavat_tarikh')"
            cmd.Parameters.AddWithValue("@code_estekhdam", Val(TextBoxX4.Text))
            cmd.Parameters.AddWithValue("@sabt", 0)
            cmd.Parameters.AddWithValue("@flag", 1)
            ' A successful insert means this form now holds the code, so it goes straight to the
            ' editing state. If the insert throws, set_sabt shows whatever state the stored row
            ' has.
            Try
                cmd.ExecuteNonQuery()
                Call set_sabt_edit()
            Catch ex As Exception
                Call set_sabt()
            End Try

            Call dg_show()

            Try
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue

                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                DataGridView1.Rows(0).Cells(2).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' The two search boxes are exclusive because s1 holds only one condition, so entering one box
    ''' clears the other.
    ''' </summary>
    Private Sub TextBox1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.Enter
        TextBox2.Clear()
    End Sub
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox1.Clear()
    End Sub
    ''' <summary>
    ''' Enter jumps to the first date cell, and Left moves to the name search box. An empty grid
    ''' makes the cell assignment throw, which is ignored.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            TextBox2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Same as TextBox1_KeyDown, with Right moving back to the code search box.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(2)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Right Then
            TextBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Escapes text for a DataView RowFilter LIKE pattern. [, ], * and % are wrapped in brackets so
    ''' they match literally, and a single quote is doubled so it cannot end the string literal. For
    ''' example, "50%" becomes "50[%]" and "a'b" becomes "a''b".
    ''' </summary>
    Private Function escape_like(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In s
            Select Case c
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(c).Append("]")
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(c)
            End Select
        Next
        Return sb.ToString
    End Function
    ''' <summary>
    ''' Builds a contains match on code_p from the search text; the grid is reloaded on every
    ''' keystroke.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) <> "" Then
            s1 = " and code_p like'%" & escape_like(Trim(TextBox1.Text)) & "%' "
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) <> "" Then
            ' The name condition is passed through toPersianSQL before it is appended to s1.
            s1 = " and  " & toPersianSQL(" name_p like'%" & escape_like(Trim(TextBox2.Text)) & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts: F10 is swallowed, Esc closes the form, F2 resets it when new is enabled,
    ''' and F5, F4 and F8 run delete, sabt and edit. Each of those three checks its own toolbar
    ''' button first.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Tarikh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        'بازگشت
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            If newToolStripButton.Enabled = False Then Exit Sub
            Call reset()
        End If

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            Call delete()
        End If
        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            Call sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            e.Handled = True
            Call edit()
        End If
    End Sub
    ''' <summary>
    ''' Alternating rows get a WhiteSmoke background, and set_sabt sets the toolbar for the empty
    ''' code left by reset.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Tarikh_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call reset()
        Dim defaultDataGridViewCellStyle = New DataGridViewCellStyle()
        defaultDataGridViewCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = defaultDataGridViewCellStyle
        Call set_sabt()
    End Sub
    ''' <summary>
    ''' Restores the highlight color that CellEndEdit may have changed; a click in column 0 selects
    ''' the whole row.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Records the edited cell for DataGridView1_KeyUp, sets the selection color by row parity,
    ''' normalizes a date entry and then passes the cell to sabt_dg.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        insel = 1
        rdif = DataGridView1.CurrentCell.RowIndex
        soton = DataGridView1.CurrentCell.ColumnIndex

        If DataGridView1.CurrentCell.RowIndex Mod 2 <> 0 Then
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        Else
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            If DataGridView1.CurrentCell.Value Is Nothing Then
                DataGridView1.CurrentCell.Value = ""
            End If
            Try
                If Trim(DataGridView1.CurrentCell.Value.ToString) <> "" Then
                    ' Slashes are removed and the digits are reformatted from the right. For
                    ' example, "14000105" gives "1400/01/05", but "1400/1/5" → 140015 gives
                    ' "14/00/15", so all eight digits must be typed. Text with no digits gives
                    ' "//".
                    DataGridView1.CurrentCell.Value = Format(Val(Replace(Trim(DataGridView1.CurrentCell.Value.ToString), "/", "")), "####/##/##")
                End If
            Catch ex As Exception

            End Try
        End If
        ' Runs for every column; sabt_dg itself ignores anything but column 2.
        sabt_dg()
    End Sub


    ''' <summary>
    ''' Saves the current position for DataGridView1_KeyUp and resets insel. Enter on the last row's
    ''' date cell moves focus to the save button when saving is allowed, and Up on the first row
    ''' returns to the code box when it is enabled.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        insel = 1
        Try
            rdif = DataGridView1.CurrentCell.RowIndex
            soton = DataGridView1.CurrentCell.ColumnIndex
        Catch ex As Exception

        End Try
        If e.KeyCode = Keys.Enter Then
            Try
                If DataGridView1.CurrentCell.RowIndex Mod 2 <> 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                Else
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.WhiteSmoke

                End If
            Catch ex As Exception

            End Try

        End If

        If e.KeyCode = Keys.Enter Then
            Try
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 And DataGridView1.CurrentCell.ColumnIndex = 2 And saveToolStripButton.Enabled = True Then
                    Me.ActiveControl = BindingNavigator3
                    saveToolStripButton.Select()
                End If
            Catch ex As Exception

            End Try
        End If
        Try
            If e.KeyCode = Keys.Up And DataGridView1.CurrentCell.RowIndex = 0 And TextBoxX4.Enabled = True Then
                TextBoxX4.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Uses the position saved before the key was handled. Enter moves from columns 0 and 1 to the
    ''' next column in the same row, and from column 2 to the date cell of the next row, ignoring
    ''' the last row. After a failed write (insel -1), focus returns to the rejected cell.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Enter Then
            If rdif > -1 Then
                If soton < 2 Then
                    DataGridView1.CurrentCell = DataGridView1.Rows(rdif).Cells(soton + 1)
                Else
                    Try
                        DataGridView1.CurrentCell = DataGridView1.Rows(rdif + 1).Cells(2)
                    Catch ex As Exception

                    End Try
                End If
            End If
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
        End If
        If insel = -1 Then
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(rdif).Cells(soton)
            Catch ex As Exception

            End Try
        End If
        ' Clearing rdif means a later KeyUp without a matching KeyDown or CellEndEdit does not
        ' move the cell.
        rdif = -1
    End Sub
    ''' <summary>
    ''' Cancelling the edit discards a value the grid cannot accept and marks the data error as
    ''' handled.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Leave
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The grid reuses its editing control across cells, so the handler is removed before being
    ''' added, keeping a single validatecell subscription. It is attached only while column 2 is
    ''' edited.
    ''' </summary>
    Private Sub DataGridView1_EditingControlShowing(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            AddHandler e.Control.KeyPress, AddressOf validatecell
        Else
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
            RemoveHandler e.Control.KeyPress, AddressOf validatecell
        End If
    End Sub
    ''' <summary>
    ''' The toolbar buttons call the same methods as the keyboard shortcuts.
    ''' </summary>
    Private Sub saveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton.Click
        Call sabt()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        Call edit()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        Call delete()
    End Sub
    Private Sub newToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton.Click
        Call reset()
    End Sub
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The code box starts with focus, and the row the grid selects by default is deselected.
    ''' </summary>
    Private Sub Form_Av_Sanavat_Tarikh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        TextBoxX4.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the clipboard each time a cell is entered, so text copied before moving to the cell
    ''' cannot be pasted into it.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Clipboard.Clear()
    End Sub
    ''' <summary>
    ''' A sort reorders the bound rows, but the unbound date column has to be refilled afterwards.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
        Call add_tarikh_to_dg()

    End Sub
    ''' <summary>
    ''' Hides a zero count rather than showing it.
    ''' </summary>
    Private Sub TextBoxX11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        If Val(TextBoxX11.Text) < 1 Then TextBoxX11.Clear()
    End Sub
    ''' <summary>
    ''' Copies the current row's date into every row whose date is empty, after checking that a
    ''' current cell exists and that its row has a date.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If DataGridView1.CurrentCell Is Nothing Then
            ShowMessage(1, "لطفا تاریخ مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If
        If DataGridView1.SelectedCells Is Nothing Then
            ShowMessage(1, "لطفا تاریخ مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End If

        Dim tarikh_baraye_kopi As String = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
        If tarikh_baraye_kopi = "" Then
            ShowMessage(1, "برای ردیف فوق تاریخی وارد نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Try
                DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try

            Exit Sub
        End If

        ' Only rows with an empty date are filled, so existing dates are never overwritten.
        ' A stored record with an empty date is updated; otherwise a new record is inserted.
        For i As Integer = 0 To DataGridView1.Rows.Count - 1

            If Trim(DataGridView1.Rows(i).Cells(2).Value.ToString) = "" Or DataGridView1.Rows(i).Cells(2).Value Is Nothing Then
                ' Rows whose hiring date is later than the copied one are reported with the
                ' person's name from column 1 and skipped. For example, copying "1400/01/01" skips
                ' a row hired on "1400/06/01".
                If Trim(DataGridView1.Rows(i).Cells(3).Value.ToString) > tarikh_baraye_kopi Then
                    ShowMessage(1, "تاریخ فوق از تاریخ استخدام ( " & Trim(DataGridView1.Rows(i).Cells(1).Value.ToString) & ")  کوچکتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                    Continue For
                End If
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = setcon()
                cmd.CommandType = CommandType.Text
                ' The existence check and the write are sent as one batch, so one round trip
                ' decides between update and insert on the server.
                cmd.CommandText = " if exists(select code_p from p_av_sanavat_tarikh where code_p = @code_p) update p_av_sanavat_tarikh set tarikh=@tarikh where code_p = @code_p else insert into p_av_sanavat_tarikh(tarikh,code_p)values(@tarikh,@code_p)"
                cmd.Parameters.AddWithValue("@code_p", Trim(DataGridView1.Rows(i).Cells(0).Value.ToString))
                cmd.Parameters.AddWithValue("@tarikh", tarikh_baraye_kopi)

                Try
                    cmd.ExecuteNonQuery()
                    ' The grid cell is set only after the database accepts the row; the first
                    ' failure stops the remaining rows.
                    DataGridView1.Rows(i).Cells(2).Value = tarikh_baraye_kopi
                Catch ex As Exception
                    ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                    Exit For
                End Try
            End If
        Next


    End Sub
    ''' <summary>
    ''' Moving focus to PanelEx1 keeps the count box from taking focus.
    ''' </summary>
    Private Sub TextBoxX11_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX11.Enter
        Me.ActiveControl = PanelEx1
    End Sub

#End Region


End Class
