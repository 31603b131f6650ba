' A form for setting up deductions (kosorat). It filters the deduction list by name, saves an
' attribute row for the chosen employment type, and then opens a calculation-method dialog.
' ButtonX1 checks that an account or organization is present and calls sabte_farii, which inserts
' a row only while TextboxX_chekadAll1 is still empty or zero. On success it writes the new
' code_makhfi back into that box, so a later call skips the insert. reset_khososiat and
' dg_show_khososiat refill DataGridView4 from the same table. Each query shares the dt field and
' is limited to the code_a/code_sh/code_b/code_da/code_dy values from set_data.
Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll
    Friend WithEvents TextboxX_chekadAll2 As fensaro.TextboxX_chekadAll
    Friend WithEvents Combobox_chekad1 As combobox_chekad.combobox_chekad
    Friend WithEvents TextboxX_chekadAll3 As fensaro.TextboxX_chekadAll

    Private Sub Textbox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' While TextBox2 has a non-empty Tag and is enabled, the search is ignored, so typing here
        ' does not clear TextBox2 and the fields reset below.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then
            Exit Sub
        End If

        If Trim(TextBox3.Text) <> "" Then
            ' Single quotes are doubled before the text goes into the LIKE pattern, so a name such
            ' as a'b becomes like N'%a''b%'. An empty or blank box sets s1 to "", which removes
            ' the filter.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_kosorat like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_kosorat()
        '------------------------------
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX9.Clear()

        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        code_t2 = 0

        set_sabt_kosorat()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                ' CurrentCell is cleared first so that the first cell set below is a real change.
                ' The Try blocks absorb the error that Rows(0) raises when the grid has no rows.
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Windows.Forms.Keys.Left Then
            ' Marking the key as handled stops the Left arrow from also moving the caret before
            ' focus goes to ComboBox3.
            e.Handled = True
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        sabt_jozi_1()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        B_Frm_sazeman.ShowDialog()
        ' Disposing the default form instance after ShowDialog means the next call to
        ' B_Frm_sazeman gets a fresh instance.
        B_Frm_sazeman.Dispose()
    End Sub
    ''' <summary>
    ''' Returns True when the caller may open the calculation dialog. It returns False when the
    ''' monthly check objects or when the insert fails.
    ''' </summary>
    Private Function sabte_farii() As Boolean

        ' Only in save mode, in_Etelate_mahane is asked about the selected employment code, the
        ' issue year and the month (SelectedIndex + 1). A True answer stops the save.
        If SaveToolStripButton.Enabled Then
            If MyRecord.in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex + 1), True, "") Then
                Return False
            End If
        End If

        ' Inserts only while no code is shown and the box is editable. Otherwise nothing is
        ' written and the result is True.
        If Val(TextboxX_chekadAll1.Text) = 0 And TextboxX_chekadAll1.Enabled = True Then

            Dim cm As New SqlClient.SqlCommand
            cm.Connection = ClsFunction.setcon
            cm.CommandText = "insert into p_av_kosorat_khososiat(name_kosorat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, " & _
                          " estegrar, sabt, geyre_faal,sal_etabar,mah_etabar,moavage_sale_jari, moavage_na_pazir  " & _
                          "  ,  code_a, code_sh, code_b, code_da, code_dy)" & _
                          "values(@name_kosorat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal, " & _
                          " @estegrar, @sabt, @geyre_faal,@sal_etabar,@mah_etabar,@moavage_sale_jari, @moavage_na_pazir " & _
                          ",  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

            Dim max_code_makhf_khososiat As Integer = max_code_makhfi_khososiat()

            cm.Parameters.AddWithValue("@code_makhfi", max_code_makhf_khososiat)
            cm.Parameters.AddWithValue("@name_kosorat", Trim(TextBoxX7.Text))
            cm.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
            cm.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX1.Text))
            ' Months are stored as SelectedIndex + 1, so the first item gives 1 and no selection
            ' (index -1) gives 0.
            cm.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox1.SelectedIndex + 1))
            cm.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
            cm.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))

            cm.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
            cm.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
            cm.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
            cm.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
            cm.Parameters.AddWithValue("@anbashtgar", CheckBoxX2.Checked)
            cm.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
            ' A new row is always inserted with sabt set to 0.
            cm.Parameters.AddWithValue("@sabt", 0)
            cm.Parameters.AddWithValue("@sal_etabar", Val(TextboxX_chekadAll3.Text))
            ' When no validity month is chosen, mah_etabar is stored as 0.
            If Combobox_chekad1.SelectedItem <> Nothing Then
                cm.Parameters.AddWithValue("@mah_etabar", Val(Combobox_chekad1.SelectedIndex) + 1)
            Else
                cm.Parameters.AddWithValue("@mah_etabar", 0)
            End If
            cm.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
            cm.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)
            cm.Parameters.AddWithValue("@code_a", set_data.code_a)
            cm.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cm.Parameters.AddWithValue("@code_b", set_data.code_b)
            cm.Parameters.AddWithValue("@code_da", set_data.code_da)
            cm.Parameters.AddWithValue("@code_dy", set_data.code_dy)

            Try
                cm.ExecuteNonQuery()
                ' Writing the new code back marks the row as saved. Later calls then fail the zero
                ' test at the top and skip the insert.
                TextboxX_chekadAll1.Text = max_code_makhf_khososiat

            Catch exp As SqlClient.SqlException
                ' These branches match the exact server message text. Any other SqlException, or
                ' different wording, shows its own message and returns False. Non-SQL exceptions
                ' are not caught here.
                If InStr(exp.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_av_moarefi_kosorat'. The conflict occurred in database 'Chekad', table 'p_av_moarefi_kosorat', column 'name_kosorat'.") Then
                    ' The messages report that the deduction, or in the next branch the employment
                    ' type, was deleted by another user.
                    Pmsgbox.ShowMessage(1, "کسورات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                End If
                If InStr(exp.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_kosorat_khososiat_p_estekhdam'. The conflict occurred in database 'Chekad', table 'p_estekhdam', column 'code_estekhdam'.") Then
                    Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return False
                End If
                Pmsgbox.ShowMessage(1, exp.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return False
            End Try


        End If
        Return True
    End Function

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click

        ' An account code (TextBoxX3) or organization name (TextBoxX10) is required, unless
        ' code_kosorat is 9 or Ch1 is checked.
        If (Trim(TextBoxX3.Text) = "" And Trim(TextBoxX10.Text) = "" And code_kosorat <> 9) And Ch1.Checked = False Then
            Pmsgbox.ShowMessage(1, "کد حساب یا کد سازمان مربوطه انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If sabte_farii() Then

            ' Context is copied into the dialog's fields before ShowDialog: the employment code,
            ' the saved code_makhfi from TextboxX_chekadAll1, and the deduction name.
            D_Frm_Av_mazaya_Mohasebat.frm_name = "kosorat"
            D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            D_Frm_Av_mazaya_Mohasebat.code_khososiat = Val(TextboxX_chekadAll1.Text)
            D_Frm_Av_mazaya_Mohasebat.TextboxX_chekadAll2.Text = Trim(TextboxX_chekadAll2.Text)
            D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "کسورات"
            D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه کسورات"
            D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Trim(TextBoxX7.Text)

            D_Frm_Av_mazaya_Mohasebat.ShowDialog()

            ' When the dialog returns "reset_shavad", the attribute section is reset and the focus
            ' steps below are skipped.
            If D_Frm_Av_mazaya_Mohasebat.result = "reset_shavad" Then
                D_Frm_Av_mazaya_Mohasebat.Dispose()
                reset_khososiat()
                Exit Sub
            Else
                D_Frm_Av_mazaya_Mohasebat.Dispose()
            End If

            If SaveToolStripButton.Enabled Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If

            ' Once a row has been saved while TextBoxX1 is editable, the code box is locked.
            If TextBoxX1.Enabled Then
                TextboxX_chekadAll1.Enabled = False
            End If
        End If
    End Sub

    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        ' The organization name is looked up only for a numeric, non-zero code, and only among
        ' active organizations in the current scope. A zero or non-numeric entry clears both the
        ' code and the name.
        If Val(TextBoxX9.Text) <> 0 And IsNumeric(Trim(TextBoxX9.Text)) Then
            dt = objDbfunctions.FunQry("SELECT name_sazeman from p_sazeman where code_sazeman = '" & Val(TextBoxX9.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and geyre_faal ='0' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBoxX10.Text = Trim(dt.Rows(0).Item(0).ToString)
            Else
                TextBoxX10.Clear()
            End If
        Else
            TextBoxX9.Clear()
            TextBoxX10.Clear()
        End If
        ' An organization and an account are exclusive here: finding a name clears the account
        ' code in TextBoxX3.
        If Trim(TextBoxX10.Text) <> "" Then
            TextBoxX3.Clear()
        End If
    End Sub
    Private Function max_code_makhfi_khososiat() As Integer
        ' MAX over no matching rows still returns one row holding NULL. That NULL converts through
        ' ToString and Val to 0, so the first code is 1; a stored maximum of 7 gives 8.
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_kosorat_khososiat where name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim max_code As Integer
        If dt.Rows.Count > 0 Then
            max_code = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code = 1
        End If

        ' Any result above 999999999 is returned as 0.
        If max_code > 999999999 Then
            max_code = 0
        End If
        Return max_code
    End Function


    Private Sub dg_show_khososiat()
        Try
            DataGridView4.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' Without a deduction name and a value in TextboxX_chekadAll2, the grid is left unbound
        ' and empty.
        If Trim(TextBoxX7.Text) = "" Or Trim(TextboxX_chekadAll2.Text) = "" Then
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, geyre_faal, maliat, anbashtgar, estegrar, entegal,code_makhfi, moavage_sale_jari, moavage_na_pazir from p_av_kosorat_khososiat where name_kosorat=N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by sale_sodor , mahe_sodor ", ClsFunction.DataType.DataTable)

        ' Columns are bound by hand and columns 1 and 3 have no binding. Those two are filled in
        ' the loop below with month names built from mahe_sodor and mahe_ejra.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "sale_ejra"
        DataGridView4.Columns(4).DataPropertyName = "mabnaye_mohasebe"
        DataGridView4.Columns(5).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(6).DataPropertyName = "maliat"
        DataGridView4.Columns(7).DataPropertyName = "anbashtgar"
        DataGridView4.Columns(8).DataPropertyName = "estegrar"
        DataGridView4.Columns(9).DataPropertyName = "entegal"
        DataGridView4.Columns(10).DataPropertyName = "code_makhfi"
        DataGridView4.Columns(11).DataPropertyName = "moavage_sale_jari"
        DataGridView4.Columns(12).DataPropertyName = "moavage_na_pazir"
        DataGridView4.Columns(13).DataPropertyName = "mahe_sodor"

        ' Each grid row index is used to read the matching dt row, so the loop depends on the grid
        ' showing dt rows in query order (by sale_sodor, then mahe_sodor).
        For i As Integer = 0 To DataGridView4.RowCount - 1
            DataGridView4.Rows(i).Cells(1).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(i).Item(1).ToString)).ToString)
            DataGridView4.Rows(i).Cells(3).Value = Trim(DateFunction.set_name_mah(Val(dt.Rows(i).Item(3).ToString)).ToString)
        Next

        Try
            ' Leaves no row highlighted; the Try absorbs the case where there is no current row.
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub sabt_jozi_2()
        If SaveToolStripButton.Enabled Then

            Try

                ' In save mode, answering No leaves everything unchanged. Otherwise, or if the
                ' prompt code throws, save mode ends and edit is re-enabled.
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    Exit Sub
                End If


                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView3.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False

        End If
        ' An employment type row must be selected, because the attribute queries read its code
        ' from DataGridView3.CurrentRow.
        If DataGridView3.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Clear()
            Me.ActiveControl = DataGridView3
            Exit Sub
        End If

        ' allow_tabChenge is True only for this tab switch and is set back to False right after.
        allow_tabChenge = True
        TabControl2.SelectedTab = TabItem3
        allow_tabChenge = False
        reset_khososiat()
    End Sub
    Private Sub reset_khososiat()

        ' ComboBox6 index 0 and index 1 each load a different set of calculation bases into
        ' ComboBox8. Any other index leaves the existing items in place.
        If ComboBox6.SelectedIndex = 0 Then

            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("بطور ثابت")
            ComboBox8.Items.Add("بر اساس کارکرد موثر")
            ComboBox8.Items.Add("بر اساس 30 روز")


        End If
        If ComboBox6.SelectedIndex = 1 Then

            ComboBox8.Items.Clear()
            ComboBox8.Items.Add("برمبنای روز")
            ComboBox8.Items.Add("بر مبنای ساعت")
            ComboBox8.Items.Add("هیچکدام")


        End If

        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        editToolStripButton.Visible = True
        deleteToolStripButton.Visible = True

        ' Setting a space and then clearing changes the text twice even when it is already empty.
        ' The emptied code also lets the next sabte_farii call insert a new row.
        TextboxX_chekadAll1.Text = " "
        TextboxX_chekadAll1.Clear()

        dg_show_khososiat()
        TextBoxX1.Focus()
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

End Class
