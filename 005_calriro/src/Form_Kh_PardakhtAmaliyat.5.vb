' Windows Forms code-behind for a form that edits records in PardakhtAmaliyat1, whose lines live
' in PardakhtAmaliyat2. Every query is narrowed to the session scope id_salmali, code_a, code_sh,
' code_b, code_da and code_dy. t1 holds the current record code. Toolbar buttons and function keys
' call shared routines for navigating, resetting, deleting and saving. A record counts as unsaved
' when t3 is blank while t1 and t5 are filled, and that state blocks moving forward, jumping to
' the last record and closing. Saving runs in a fixed order (lock test, closed-accounts test,
' field validation, header update) and opens Form_sabt_sanada only when the update succeeded,
' which sabt1 reports through the sabt1_failed field.
Option Compare Text

Partial Public Class Form_Kh_PardakhtAmaliyat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Moves t1 to the next higher code in the current scope by asking the database for the
    ''' smallest code above it.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click
        Try

        Catch ex As Exception

        End Try

        ' Navigation is refused only when t3 is blank and both t1 and t5 hold text. For example,
        ' t1="4", t5 filled and t3="" shows the message, while a blank t1 or a filled t3 lets the
        ' query run.
        If (Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "") Then
            Dim ada As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet

            ada.SelectCommand = New SqlClient.SqlCommand
            ada.SelectCommand.Connection = ClsFunction.setcon()


            ' Worked case: with codes 3, 5 and 8 stored and t1="5", MIN returns 8. When t1 is
            ' already the highest code, MIN returns NULL.
            ada.SelectCommand.CommandText = "SELECT min(code)  FROM  PardakhtAmaliyat1  where  code > @code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            ada.SelectCommand.Parameters.AddWithValue("@code", t1.Text)

            ada.SelectCommand.CommandType = CommandType.Text
            ada.Fill(ds, "factor_forosh1")
            ' A NULL result means no higher code exists, so t1 keeps its value instead of being
            ' overwritten.
            If Not IsDBNull(ds.Tables("factor_forosh1").Rows(0)(0)) Then
                t1.Text = ds.Tables("factor_forosh1").Rows(0)(0)
            End If
            ds = Nothing

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub

    ''' <summary>
    ''' Jumps t1 to the highest code in the current scope, using the same unsaved-record guard as
    ''' the next button.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        Try

        Catch ex As Exception

        End Try

        ' The empty Then branch means "allowed", so control falls through to the MAX query below.
        If (Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "") Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try
            ' Val converts the returned text to a number before it is shown. For example, "12"
            ' becomes 12.
            t1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  PardakhtAmaliyat1  where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString)

        Catch

            ' Any failure of the lookup or conversion leaves t1 empty rather than showing a stale
            ' code.
            t1.Clear()
        End Try


    End Sub
    ''' <summary>
    ''' Returns the form to a blank new-entry state, leaving focus in the t2 field.
    ''' </summary>
    Private Sub reset()
        Try

        Catch

        End Try
        ' Setting a space before clearing guarantees t1's text actually changes, even if it was
        ' already empty.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
        ListBox1.Clear()
        ListBox2.Clear()
        ListBox3.Clear()
        ListBox5.Clear()
        ListBox6.Clear()

        ' r1 is the default. Noe values 2 or 3 override it, and any other Noe value leaves r1
        ' checked.
        r1.Checked = True
        If Noe = 1 Then
            r1.Checked = True
        End If
        If Noe = 2 Then
            r2.Checked = True
        End If
        If Noe = 3 Then
            r3.Checked = True
        End If
        ' Puts c1 back on its first entry. sabt later moves it to its second entry.
        c1.SelectedIndex = 0

    End Sub

    ''' <summary>
    ''' The Enabled test mirrors the F2 path so both entry points obey the same permission.
    ''' </summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If Not NewToolStripButton.Enabled Then
            Exit Sub
        Else
            reset()
        End If
    End Sub
    ''' <summary>
    ''' Deletes the current record: first the PardakhtAmaliyat1 header, then the linked pardakht2
    ''' rows are set back to 'nazdesandog', then the PardakhtAmaliyat2 lines are removed.
    ''' </summary>
    Private Sub delelet()

        ' Checked here because F5 calls this routine directly without going through the button.
        If Not ToolStripButton1.Enabled Then
            Exit Sub
        End If
        Try


        Catch ex As Exception

        End Try
        ' When test_shabake reports false, the code is treated as open by another user,
        ' namekarbar, and nothing is deleted.
        If Not test_shabake() Then

            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        ElseIf t3.Text = "" Then
            Dim ada As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet
            ada.SelectCommand = New SqlClient.SqlCommand
            ada.SelectCommand.Connection = ClsFunction.setcon()

            ' Confirms the code exists in the current scope before asking the user, so a missing
            ' code gets a "not found" message instead.
            ada.SelectCommand.CommandText = "SELECT * FROM  PardakhtAmaliyat1  where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
            ada.SelectCommand.Parameters.AddWithValue("@code", t1.Text)

            ada.SelectCommand.CommandType = CommandType.Text
            ada.Fill(ds, "factor_forosh1")
            If ds.Tables("factor_forosh1").Rows.Count > 0 Then
                ' Nothing is deleted unless the user answers Yes.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd As New SqlClient.SqlCommand

                    cmd.Connection = ClsFunction.setcon()

                    cmd.CommandText = " delete from PardakhtAmaliyat1 where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    cmd.Parameters.AddWithValue("@code", t1.Text)
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    ' Must run before PardakhtAmaliyat2 is deleted, because the subquery finds the
                    ' linked id_chek values through PardakhtAmaliyat2. Deleting first would leave
                    ' the pardakht2 rows unchanged.
                    objDbfunctions.FunQry("update pardakht2 set vaziat='nazdesandog',vaziat_farsi=N'نزد صندوق' where id in (select id_chek from PardakhtAmaliyat2 where code='" & Replace(t1.Text, "'", "''") & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ) and  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                    ' cmd is reused, so it still carries the @code parameter added for the header
                    ' delete.
                    cmd.CommandText = " delete from PardakhtAmaliyat2 where code=@code and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "
                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    t1.Text = ""
                    reset()

                End If

            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If
            ds = Nothing

        Else

            ' Reached when t3 is non-blank, in which case deletion is refused.
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()
    End Sub
    ''' <summary>
    ''' Fills ListBox1, ListBox6 and ListBox5 from cells 15, 16 and 17 of the grid's current row.
    ''' Any error, such as no current row, is swallowed and leaves the boxes cleared.
    ''' </summary>
    Public Sub enter_moshkhat()
        Try
            ListBox1.Clear()
            ListBox2.Clear()
            ListBox6.Clear()
            ListBox5.Clear()
            ListBox3.Clear()
            ListBox1.Text = Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString)
            ListBox6.Text = Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString)
            ListBox5.Text = Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString)
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        enter_moshkhat()

    End Sub

    ''' <summary>
    ''' Refreshes the detail boxes after every key, so arrow-key movement updates them just as a
    ''' click does.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        enter_moshkhat()
        Try
            ' Space toggles the column 6 checkbox only when t3 evaluates to 0 (blank or
            ' non-numeric text also gives 0) and the cursor is in column 6.
            If e.KeyCode = Keys.Space And (Val(t3.Text) = 0 And DataGridView1.CurrentCell.ColumnIndex = 6) Then
                ' A DBNull cell is treated as unchecked, so the first Space sets it to True.
                If Not IsDBNull(DataGridView1.CurrentRow.Cells(6).Value) Then
                    If DataGridView1.CurrentRow.Cells(6).Value = True Then
                        DataGridView1.CurrentRow.Cells(6).Value = False
                    Else
                        DataGridView1.CurrentRow.Cells(6).Value = True
                    End If
                Else
                    DataGridView1.CurrentRow.Cells(6).Value = True
                End If
                ' Called after the value changes so the toggled cell is committed through endedit.
                endedit()

            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' When NoeMali is 4, hides GroupBox2, columns 8–10 of both grids and column 11 of
    ''' DataGridView1. The Noe-based radio choice is then fixed.
    ''' </summary>
    Private Sub Form_Kh_Vosol_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NoeMali = 4 Then
            GroupBox2.Visible = False

            DataGridView2.Columns(8).Visible = False
            DataGridView2.Columns(9).Visible = False
            DataGridView2.Columns(10).Visible = False

            DataGridView1.Columns(8).Visible = False
            DataGridView1.Columns(9).Visible = False
            DataGridView1.Columns(10).Visible = False


            DataGridView1.Columns(11).Visible = False
        End If


        If Noe = 1 Then
            r1.Checked = True
        End If
        If Noe = 2 Then
            r2.Checked = True
        End If
        If Noe = 3 Then
            r3.Checked = True
        End If
        ' Disabling the radios keeps the vosol value saved by sabt1 tied to Noe.
        r1.Enabled = False
        r2.Enabled = False
        r3.Enabled = False
    End Sub


    ''' <summary>
    ''' Starts from a blank state, then pre-loads t1 from whichever calling form is visible.
    ''' </summary>
    Private Sub Form_Kh_Nagd_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()


        Try
            If Form_sanad_ha1a.Visible Then
                ' Takes cell 17 of that form's current row. Val turns text like "7" into 7 and
                ' non-numeric text into 0.
                t1.Text = Val(Form_sanad_ha1a.DataGridView1.CurrentRow.Cells(17).Value.ToString)

            End If
            ' Checked after Form_sanad_ha1a, so if both forms are visible this one's value wins.
            ' The source grid depends on the selected tab.
            If Form_Kh_Daftar_As_Daryaftani.Visible Then
                If Form_Kh_Daftar_As_Daryaftani.TabControl1.SelectedTabIndex = 0 Then
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView1.CurrentCell.Value.ToString)
                Else
                    t1.Text = Val(Form_Kh_Daftar_As_Daryaftani.DataGridView11.CurrentCell.Value.ToString)
                End If


            End If

        Catch ex As Exception

        End Try


        ' Gives alternate rows a WhiteSmoke background for readability.
        Dim cellStyle As New DataGridViewCellStyle

        cellStyle.BackColor = Color.WhiteSmoke

        DataGridView1.AlternatingRowsDefaultCellStyle = cellStyle

    End Sub



    Private Sub Form_Kh_Daryaft_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        t1.Clear()
    End Sub


    ''' <summary>
    ''' Cancels closing while the record is in the unsaved state defined by the shared t3/t1/t5
    ''' guard.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception

        End Try

        If (Trim(t3.Text) <> "" Or Trim(t1.Text) = "" Or Trim(t5.Text) = "") Then

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Keyboard map: Escape closes the form (subject to the closing guard), F2 starts a new entry,
    ''' F5 deletes, F8 runs b_sabt, F4 saves, F3 opens the filter dialog and F6 prints.
    ''' </summary>
    Private Sub Form_Kh_Daryaft_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If


        If e.KeyCode = Keys.F2 Then
            If Not NewToolStripButton.Enabled Then
                Exit Sub
            Else
                reset()
            End If
        End If
        If e.KeyCode = Keys.F5 Then
            delelet()
        End If
        If e.KeyCode = Keys.F8 Then
            b_sabt()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If

        ' The filter dialog opens only when test_shabake passes. It is disposed after closing, so
        ' each F3 starts from a fresh dialog state.
        If e.KeyCode = Keys.F3 Then

            If Not test_shabake() Then
                Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Sub
            End If


            Form_Kh_Vosol_Filter.ShowDialog()
            Form_Kh_Vosol_Filter.Dispose()

        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub


    ''' <summary>
    ''' Set by sabt1 and read by sabt right after the call, telling sabt whether to stop before
    ''' opening Form_sabt_sanada.
    ''' </summary>
    Private sabt1_failed As Boolean

    ''' <summary>
    ''' Updates the date, description and vosol type of the current header row. Any exception is
    ''' shown to the user and recorded in sabt1_failed.
    ''' </summary>
    Public Sub sabt1()
        sabt1_failed = False
        Try
            Dim cmd As New SqlClient.SqlCommand
            cmd.Connection = ClsFunction.setcon()

            ' code is compared against Val(t1.Text). For example, "0012" is matched as 12.
            cmd.CommandText = "update  PardakhtAmaliyat1 set date=@date,sharh=@sharh,vosol=@vosol where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  "

            cmd.Parameters.AddWithValue("@date", t2.Text)
            cmd.Parameters.AddWithValue("@sharh", t4.Text)
            ' vosol is 1, 2 or 3 from the checked radio. If none is checked, @vosol gets no value,
            ' the command fails and the catch sets the flag.
            If r1.Checked = True Then
                cmd.Parameters.AddWithValue("@vosol", 1)
            End If
            If r2.Checked = True Then
                cmd.Parameters.AddWithValue("@vosol", 2)
            End If
            If r3.Checked = True Then
                cmd.Parameters.AddWithValue("@vosol", 3)


            End If
            ' An update that matches zero rows is not treated as a failure.
            cmd.ExecuteNonQuery()

        Catch ex As Exception
            sabt1_failed = True
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    ''' <summary>
    ''' Returns False after date1 fails or when t5 (the selected check) is blank, and True only when
    ''' both pass.
    ''' </summary>
    Private Function sabt_ereor() As Boolean
        sabt_ereor = False
        If Not date1() Then
            Exit Function
        ElseIf Trim(t5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "چک مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        Return True
    End Function
    ''' <summary>
    ''' Runs the save pipeline and stops at the first failing step, so later steps never see an
    ''' unchecked record.
    ''' </summary>
    Private Sub sabt()
        If Not SaveToolStripButton.Enabled Then
            Exit Sub
        End If
        If Not test_shabake() Then

            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub

        End If

        Dim rs_t As New DataTable

        ' Any sanad row with noe 1 or 2 in the current scope means the accounts are closed, and
        ' saving is refused.
        rs_t = objDbfunctions.FunQry("select  * from  sanad where  (noe='1' or noe='2')  AND salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
        If rs_t.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Try

        Catch ex As Exception
        End Try


        If Not sabt_ereor() Then
            Exit Sub
        End If
        ' c1 is moved to its second entry before db_show and the header update run.
        c1.SelectedIndex = 1
        db_show()
        sabt1()
        ' Stops here so the follow-up dialog never opens after a failed header update.
        If sabt1_failed Then
            Exit Sub
        End If


        ' Opened modally, so sabt returns only after that dialog closes.
        Form_sabt_sanada.ShowDialog()

    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()

    End Sub

End Class
