' Lets a user keep one detail row in p_av_vam_khososiat for each combination of code
' (TextboxX_chekadAll1), loan name (TextboxX_chekadAll3) and employment code (column 0 of
' DataGridView3's current row). Typing a code loads the matching row into the editors, or fills
' defaults, and then set_sabt_khososiat enables controls and toolbar buttons from the row's sabt
' flag. Saving writes sabt = 1, which locks the row, editing writes sabt = 0 to unlock it, and
' deleting removes it. The save, delete, edit and load paths all build the same three-part key, so
' DataGridView3 needs a current row before any of them runs.
Imports fensaro.ClsFunction
Imports fensaro.modPublic
Imports fensaro.MsgBox
Imports fensaro.picDatePicker
Imports System.Data.SqlClient
Imports DevComponents.DotNetBar

Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

#Region "sabt_khososiat"
    ''' <summary>
    ''' Runs only while Save is enabled and the check passes. After a Yes it checks again, then
    ''' updates when a row with the three-part key exists and inserts otherwise.
    ''' </summary>
    Private Sub sabt_khososiat()

        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If sabt_khososiat_erore() = False Then
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = MsgBoxResult.No Then
            Exit Sub
        End If
        ' The same check runs a second time after the dialog closes, so a save needs both checks
        ' to pass.
        If sabt_khososiat_erore() = False Then
            Exit Sub
        End If
        ' This lookup chooses insert or update. Apostrophes in the name are doubled and the N
        ' prefix keeps Persian text intact; Val turns a non-numeric code into 0.
        dt = objDbfunctions.FunQry("SELECT mahe_sodor FROM p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = setcon()
        If dt.Rows.Count < 1 Then
            cmd.CommandText = "insert into p_av_vam_khososiat(name_vam, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, sagfe_vam, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal)" & _
                      "values(@name_vam, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @sagfe_vam, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal)"
            ' An insert takes its code from max_code_makhfi_khososiat, not from
            ' TextboxX_chekadAll1, so a new row may not get the number typed in the box.
            cmd.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat)
            cmd.Parameters.AddWithValue("@name_vam", Trim(TextboxX_chekadAll3.Text))
            cmd.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
        Else
            ' The update leaves the three key columns as they are and changes only the descriptive
            ' fields and flags.
            cmd.CommandText = " update p_av_vam_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, sagfe_vam=@sagfe_vam, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = @name_vam and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  "
            cmd.Parameters.AddWithValue("@name_vam", Trim(TextboxX_chekadAll3.Text))
        End If
        cmd.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX1.Text))
        ' Months are stored 1-based: selected index 4 is saved as 5, and no selection (-1) is
        ' saved as 0.
        cmd.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox1.SelectedIndex + 1))
        cmd.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
        cmd.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
        ' Thousands separators are stripped before Val, so "1,250,000" is saved as 1250000.
        cmd.Parameters.AddWithValue("@sagfe_vam", Val(Replace(TextBoxX7.Text, ",", "")))
        cmd.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
        cmd.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
        cmd.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
        cmd.Parameters.AddWithValue("@anbashtgar", CheckBoxX2.Checked)
        cmd.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)

        ' Every save stores sabt = 1. set_sabt_khososiat reads this as a locked row and disables
        ' the editors.
        cmd.Parameters.AddWithValue("@sabt", 1)

        Try
            cmd.ExecuteNonQuery()
        Catch ex As SqlException
            ' These checks compare the exact text of the SQL Server message. Any change to the
            ' constraint, database or column names in that text stops them from matching, and
            ' any other SqlException shows its own message and stops the save.
            If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_vam_khososiat_p_av_moarefi_vam'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_vam', column 'name_vam'.") Then
                Pmsgbox.ShowMessage(1, "وام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_vam_khososiat_p_estekhdam'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") Then
                Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' reset_khososiat runs only after the statement succeeds, so a failed save leaves the
        ' typed values on screen.
        reset_khososiat()
        Try
            ' Moves the current cell to the fourth row from the end. With 10 rows that is row 6;
            ' with fewer than 4 rows the index is negative, and the exception is swallowed.
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 4).Cells(0)
            ' Removes the highlight but keeps the current cell where it was just placed.
            DataGridView4.CurrentCell.Selected = False
        Catch ex As Exception

        End Try

    End Sub
#End Region


    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        ' Exits only when no row is selected and Save is also disabled. And evaluates both sides,
        ' so either one alone is not enough to stop sabt_jozi_2.
        If DataGridView3.SelectedRows.Count = 0 And SaveToolStripButton.Enabled = False Then Exit Sub
        sabt_jozi_2()

    End Sub
#Region "delete_khososiat()"
    ''' <summary>
    ''' Delete is enabled only while the row exists and is unlocked (sabt false). A missing row or a
    ''' No answer stops here before anything is removed.
    ''' </summary>
    Private Sub delete_khososiat()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = MsgBoxResult.No Then
            Exit Sub
        End If
        Try
            ' The delete uses the same three-part key as the load and save queries. Any exception,
            ' whatever its cause, shows one fixed message and leaves the form unchanged.
            objDbfunctions.FunQry("delete from p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
            reset_khososiat()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End Try

    End Sub
#End Region

#Region "edit_khososiat()"
    ''' <summary>
    ''' Unlocks a saved row for changes. The row must still exist, MyRecord.Edit_Enable must allow
    ''' it both before and after the confirmation, and only then is sabt cleared.
    ''' </summary>
    Private Sub edit_khososiat()
        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ' A missing row resets the form instead of leaving stale values in the editors.
            reset_khososiat()
            Exit Sub
        End If
        Dim tbl As String
        tbl = "p_av_vam_khososiat"
        ' The record key is the trimmed raw text joined by "~": name "A", employment code 3 and
        ' code "12" give "A~3~12". Unlike the SQL key, no Val is applied here.
        If MyRecord.Edit_Enable(tbl, Trim(TextboxX_chekadAll3.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_chekadAll1.Text)) = False Then
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = MsgBoxResult.No Then
            Exit Sub
        End If
        tbl = "p_av_vam_khososiat"
        If MyRecord.Edit_Enable(tbl, Trim(TextboxX_chekadAll3.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_chekadAll1.Text)) = False Then
            Exit Sub
        End If
        ' Setting sabt to 0 is what makes set_sabt_khososiat treat the row as editable,
        ' re-enabling Save and Delete and the input controls.
        objDbfunctions.FunQry("update p_av_vam_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        set_sabt_khososiat()
        TextBoxX1.Focus()
    End Sub
#End Region

    ''' <summary>
    ''' Three states come from the stored row. A row with sabt true is read-only, with New on and
    ''' Edit decided by the latest issue period. A row with sabt false is editable, with Save and
    ''' Delete on, and the code box is locked. With no row the form is in new-entry mode: Save and
    ''' New on, Delete and Edit off. In all three states ButtonX1 is disabled only when ComboBox6 is
    ''' at index 0.
    ''' </summary>
    Private Sub set_sabt_khososiat()
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)

        If dt.Rows.Count() > 0 Then
            If dt.Rows(0).Item(0) = True Then
                TextboxX_chekadAll1.Enabled = True
                TextBoxX1.Enabled = False
                TextBoxX11.Enabled = False
                ComboBox1.Enabled = False
                ComboBox7.Enabled = False
                TextBoxX7.Enabled = False
                CheckBoxX2.Enabled = False
                CheckBoxX10.Enabled = False
                CheckBoxX3.Enabled = False
                CheckBoxX4.Enabled = False
                CheckBoxX9.Enabled = False

                If ComboBox6.SelectedIndex = 0 Then ButtonX1.Enabled = False Else ButtonX1.Enabled = True
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ' This query reuses the shared dt. Edit is allowed only when the row's issue year
                ' and 1-based month match the pair in p_max_salsodore_vam, so only the latest
                ' issue period can be reopened.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_salsodore_vam where name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", DataType.DataTable)
                ' If p_max_salsodore_vam has no matching row, Edit keeps whatever state it already
                ' had.
                If dt.Rows.Count > 0 Then
                    If Val(dt.Rows(0)(0).ToString) = Val(TextBoxX1.Text) And Val(dt.Rows(0)(1).ToString) = Val(ComboBox1.SelectedIndex + 1) Then
                        editToolStripButton.Enabled = True
                    Else
                        editToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
            Else

                TextboxX_chekadAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBoxX1.Enabled = True
                TextBoxX11.Enabled = True
                ComboBox1.Enabled = True
                ComboBox7.Enabled = True
                TextBoxX7.Enabled = True
                If ComboBox6.SelectedIndex = 0 Then ButtonX1.Enabled = False Else ButtonX1.Enabled = True
                CheckBoxX2.Enabled = True
                CheckBoxX10.Enabled = True
                CheckBoxX3.Enabled = True
                CheckBoxX4.Enabled = True
                CheckBoxX9.Enabled = True
            End If
        Else
            TextboxX_chekadAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBoxX1.Enabled = True
            TextBoxX11.Enabled = True
            ComboBox1.Enabled = True
            ComboBox7.Enabled = True
            TextBoxX7.Enabled = True
            If ComboBox6.SelectedIndex = 0 Then ButtonX1.Enabled = False Else ButtonX1.Enabled = True
            CheckBoxX2.Enabled = True
            CheckBoxX10.Enabled = True
            CheckBoxX3.Enabled = True
            CheckBoxX4.Enabled = True
            CheckBoxX9.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Cell clicks, plain clicks and key releases all call dg_select, so mouse and keyboard
    ''' navigation act the same.
    ''' </summary>
    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Click
        dg_select()
    End Sub

    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()

    End Sub

    Private Sub DataGridView4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView4.Scroll
        ' Copies the horizontal offset onto DataGridView1, so the two grids keep their columns
        ' aligned while scrolling.
        DataGridView1.HorizontalScrollingOffset = DataGridView4.HorizontalScrollingOffset
    End Sub

    ''' <summary>
    ''' Runs on every change to the code box, so each keystroke reloads the editors and recomputes
    ''' control states for the partial code typed so far.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        Dim dt As New DataTable


        ' The columns are read by position, so the order in this SELECT must match the indexes
        ' used below.
        dt = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, sagfe_vam, maliat, anbashtgar, entegal, estegrar, geyre_faal " & _
                                   " from p_av_vam_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_vam = N'" & Replace(Trim(TextboxX_chekadAll3.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX1.Text = Trim(dt.Rows(0)(0).ToString)
            ' Converts the stored 1-based month back to an index: 5 gives index 4, and a stored 0
            ' gives -1 (no selection).
            ComboBox1.SelectedIndex = Val(dt.Rows(0)(1).ToString) - 1
            TextBoxX11.Text = Trim(dt.Rows(0)(2).ToString)
            ComboBox7.SelectedIndex = Val(dt.Rows(0)(3).ToString) - 1
            TextBoxX7.Text = Trim(dt.Rows(0)(4).ToString)
            ' Each flag column's value goes straight into Checked, so these columns must hold
            ' values that convert to Boolean.
            CheckBoxX9.Checked = dt.Rows(0)(5)
            CheckBoxX2.Checked = dt.Rows(0)(6)
            CheckBoxX10.Checked = dt.Rows(0)(7)
            CheckBoxX3.Checked = dt.Rows(0)(8)
            CheckBoxX4.Checked = dt.Rows(0)(9)


        Else
            ' Defaults come from the server date converted to the Shamsi calendar. Characters 1–4
            ' become the year and characters 6–7 become the month, so "07" selects index 6.
            TextBoxX1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            ComboBox1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            ComboBox7.SelectedItem = Nothing
            TextBoxX7.Clear()
            TextBoxX11.Text = ""
            CheckBoxX9.Checked = False
            CheckBoxX2.Checked = False
            CheckBoxX10.Checked = False
            CheckBoxX3.Checked = False
            CheckBoxX4.Checked = False
        End If
        ' Runs after the editors are filled, so enabling and disabling reflects the row just
        ' loaded or the defaults.
        set_sabt_khososiat()
        ' A value below 1, including non-numeric text, empties the box. That change raises this
        ' handler again with an empty code, whose Val is 0. A box that is already empty does not
        ' change, so the cycle ends there.
        If Val(TextboxX_chekadAll1.Text) < 1 Then
            TextboxX_chekadAll1.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Enter or Down moves on to the month only when the year has at least 4 characters and a value
    ''' of at least 1000. "980" fails and "1000" passes. On failure a message is shown and focus
    ''' stays on the year box.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Len(Trim(TextBoxX1.Text)) >= 4 And Val(TextBoxX1.Text) >= 1000 Then
                e.Handled = True
                ComboBox1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TextBoxX1.Focus()
            End If
        End If
    End Sub
End Class
