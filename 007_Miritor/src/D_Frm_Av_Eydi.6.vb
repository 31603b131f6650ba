' Validates and saves one settings record that ties the bonus named in TextBoxX9 to the employment
' type in the first cell of DataGridView3's current row, stored in p_av_Eydi_khososiat. The checks
' run in a fixed order. Each failure shows a message, focuses the control at fault and leaves
' before any write, and a confirmation prompt comes only after every check passes. Duplicate and
' date-order checks query the same table through objDbfunctions.FunQry. The key in
' TextboxX_fensaroAll1 decides between insert and update, and after a successful write
' reset_khososiat clears the form and DataGridView4 moves to its last row.
Imports Miritor.modPublic
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates the form, then inserts or updates the settings record for the bonus in TextBoxX9
    ''' and the employment type in the current row of DataGridView3. TextboxX_fensaroAll1 holds the
    ''' code_makhfi of the record being edited and is empty for a new one. Any failed check returns
    ''' before anything is written.
    ''' </summary>
    Private Function sabt_khososiat() As Boolean
        ' While the save toolbar button is disabled, any call returns at once without checking or
        ' writing anything.
        If SaveToolStripButton.Enabled = False Then Exit Function
        ' When an existing record is being edited and the issue-year box is blank, the stored year
        ' is reloaded so the later year checks see the saved value. For a new record (empty key)
        ' the blank stays and fails the year check below.
        If TextboxX_fensaroAll1.Text <> "" And Trim(TextBoxX10.Text) = "" Then TextBoxX10.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", ClsFunction.DataType.[string]).ToString)
        Dim dt As New DataTable
        If Trim(TextBoxX9.Text) = "" Then
            ShowMessage(1, "لطفا عیدی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TabControl2.SelectedTab = TabItem1
            Exit Function
        End If
        ' Needs at least four characters and a numeric value of 1000 or more. For example, "998"
        ' fails on length, and "0999" passes the length test but Val gives 999, so it fails too.
        If Len(Trim(TextBoxX10.Text)) < 4 Or Val(TextBoxX10.Text) < 1000 Then
            ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX10.Focus()
            Exit Function
        End If
        If ComboBox6.SelectedItem Is Nothing Then
            ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ComboBox6.Focus()
            Exit Function
        End If
        ' The month comes from SelectedIndex + 1, so the first combo item is month 1.
        ' controle_tarikh_rooz applies the "<=now" rule and shows its own message, so this code
        ' only moves focus.
        If Not controle_tarikh_rooz(Val(TextBoxX10.Text), Val(ComboBox6.SelectedIndex) + 1, "صدور", "<=now") Then
            TextBoxX10.Focus()
            Exit Function
        End If
        If Len(Trim(TextBoxX11.Text)) < 4 Or Val(TextBoxX11.Text) < 1000 Then
            ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX11.Focus()
            Exit Function
        End If
        If ComboBox7.SelectedItem Is Nothing Then
            ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ComboBox7.Focus()
            Exit Function
        End If
        ' The execution date must not come before the system start date in set_data. Years are
        ' compared first, and months only when the years are equal. With a start of 1400/7, an
        ' execution date of 1400/6 is rejected and 1401/1 is accepted.
        If set_data.sal_system > Val(TextBoxX11.Text) Or (set_data.sal_system = Val(TextBoxX11.Text) And set_data.mah_system > Val(ComboBox7.SelectedIndex + 1)) Then
            ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX11.Focus()
            Exit Function
        End If
        ' The calculation basis is required only while ComboBox8 is enabled. When it is disabled,
        ' an empty selection passes and the trimmed ComboBox8.Text is saved as is.
        If ComboBox8.SelectedItem Is Nothing And ComboBox8.Enabled = True Then
            ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            ComboBox8.Focus()
            Exit Function
        End If
        ' Only the presence of text is checked here. The saved minimum and maximum come from the
        ' Tag properties of TextBoxX7 and TextBoxX5, not their Text, so those tags must hold the
        ' numeric values.
        If Trim(TextBoxX7.Text) = "" Then
            ShowMessage(1, "لطفا حداقل عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX7.Focus()
            Exit Function
        End If
        If Trim(TextBoxX5.Text) = "" Then
            ShowMessage(1, "لطفا حداکثر عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX5.Focus()
            Exit Function
        End If
        ' Days per year must be between 1 and 366. A value under 365 only shows an information
        ' notice and saving continues: 360 warns, 0 and 367 are rejected.
        If Val(TextBoxX1.Text) > 366 Then
            ShowMessage(1, "تعداد روزهای سال نمی تواند بیشتر از 366 باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX1.Focus()
            Exit Function
        End If
        If Val(TextBoxX1.Text) < 1 Then
            ShowMessage(1, "لطفا تعداد روزهای سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX1.Focus()
            Exit Function
        End If
        If Val(TextBoxX1.Text) < 365 Then ShowMessage(1, "تعداد روزهای سال کمتر از 365 روز می باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)

        ' Rejects a second record with the same bonus, employment type, issue year and issue
        ' month. When editing, the record's own code_makhfi is excluded, so re-saving it with
        ' unchanged dates does not clash with itself.
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Eydi_khososiat where mahe_sodor ='" & Val(ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_Eydi_khososiat where mahe_sodor ='" & Val(ComboBox6.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX10.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and  code_makhfi <> '" & Val(TextboxX_fensaroAll1.Text) & "' ", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBoxX10.Focus()
            Exit Function
        End If

        ' Val of an empty key is 0, so a new record compares against the latest issue date of all
        ' records for this bonus and employment type. An edited record compares only against
        ' records with a lower code_makhfi.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then
            dt = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_Eydi_khososiat where name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_Eydi_khososiat where  code_makhfi<'" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            ' The new issue date may equal that latest date but not precede it. If the latest is
            ' 1401/5, then 1401/4 is rejected and 1401/5 or 1401/6 is accepted.
            If Val(dt.Rows(0).Item(0).ToString) > Val(TextBoxX10.Text) Or (Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX10.Text) And Val(dt.Rows(0).Item(1).ToString) > Val(ComboBox6.SelectedIndex + 1)) Then
                ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                TextBoxX10.Focus()
                Exit Function
            End If
        End If

        ' When ComboBox4's first item is chosen, at least one p_avEydi_mohasebat row must exist
        ' for this key, bonus and employment type. A new record has an empty key, so it is always
        ' refused here and focus goes to ButtonX1.
        If ComboBox4.SelectedIndex = 0 Then
            dt = objDbfunctions.FunQry("select code_khososiat from p_avEydi_mohasebat where code_khososiat='" & Val(TextboxX_fensaroAll1.Text) & "' and code_estekhdam='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and name_Eydi=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If Trim(TextboxX_fensaroAll1.Text) = "" Or dt.Rows.Count < 1 Then
                ShowMessage(1, "لطفا محاسبات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                ButtonX1.Focus()
                Exit Function
            End If
        End If

        ' Choosing No leaves the form untouched with nothing written.
        If ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = DialogResult.No Then Exit Function

        ' If no row matches the key, bonus and employment type, an insert with a newly generated
        ' code_makhfi is built; otherwise that row is updated.
        dt = objDbfunctions.FunQry("SELECT mahe_sodor FROM p_av_Eydi_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon
        If dt.Rows.Count < 1 Then
            ' Only the insert binds the key, bonus name and employment type. The update leaves
            ' those three columns unchanged and finds its row by the same three values in its
            ' WHERE clause.
            cmd.CommandText = "insert into p_av_Eydi_khososiat( name_Eydi, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat,  anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar, sabt, geyre_faal,min_eydi, max_eydi, rooze_sal, ragame_rondi)values( @name_Eydi, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe,@maliat,@anbashtgar, @moavage_sale_jari, @moavage_na_pazir, @entegal, @estegrar, @sabt, @geyre_faal,@min_eydi, @max_eydi, @rooze_sal, @ragame_rondi)"
            cmd.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat())
            cmd.Parameters.AddWithValue("@name_Eydi", Trim(TextBoxX9.Text))
            cmd.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
        Else
            cmd.CommandText = " update p_av_Eydi_khososiat set  sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir, entegal=@entegal, estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,min_eydi=@min_eydi, max_eydi=@max_eydi, rooze_sal=@rooze_sal, ragame_rondi=@ragame_rondi where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  "
        End If

        ' The parameters below are shared by both statements. Years are bound as trimmed text and
        ' months as 1-based indexes.
        cmd.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
        cmd.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
        cmd.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
        cmd.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
        cmd.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
        cmd.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
        cmd.Parameters.AddWithValue("@anbashtgar", CheckBoxX1.Checked)
        cmd.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
        cmd.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)
        cmd.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
        cmd.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
        cmd.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
        ' sabt is written as 1 on every save, whether inserting or updating.
        cmd.Parameters.AddWithValue("@sabt", 1)
        ' Val of a Tag that is Nothing or non-numeric yields 0.
        cmd.Parameters.AddWithValue("@min_eydi", Val(TextBoxX7.Tag))
        cmd.Parameters.AddWithValue("@max_eydi", Val(TextBoxX5.Tag))
        cmd.Parameters.AddWithValue("@rooze_sal", Val(TextBoxX1.Text))
        cmd.Parameters.AddWithValue("@ragame_rondi", Val(DoubleInput1.Value))

        Try
            ' On a SqlException the method returns without resetting the form, so the user's
            ' entries stay for another attempt.
            cmd.ExecuteNonQuery()
        Catch ex As SqlException
            ' InStr returns the match position, and any nonzero result counts as True. The text
            ' must match the server's message exactly; this one means another user deleted the
            ' bonus.
            If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_Eydi_khososiat_p_av_moarefi_Eydi'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_Eydi', column 'name_Eydi'.") Then
                ShowMessage(1, "عیدی فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Function
            End If
            ' Same text matching; this message means another user deleted the employment type.
            If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_Eydi_khososiat_p_estekhdam1'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") Then
                ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Function
            End If
            ' Any other database error is shown with the server's raw message.
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Function
        End Try

        ' Reached only after a successful write. DataGridView4 then selects its last row's first
        ' cell and clears the highlight; if the grid is empty, the index -1 throws and the empty
        ' Catch ignores it.
        reset_khososiat()
        Try
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 1).Cells(0)
            DataGridView4.CurrentCell.Selected = False
            Exit Function
        Catch ex As Exception
        End Try


    End Function

End Class
