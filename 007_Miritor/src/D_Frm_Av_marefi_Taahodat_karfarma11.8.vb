' Saves and deletes the settings of one commitment (the name in TextBoxX7) for the employment type
' selected in DataGridView3, keyed by the code in TextboxX_chekadAll1 and the five unit codes held
' in set_data. sabt_khososiat validates and asks for confirmation. It then walks one or more
' units, inserting or updating a row in p_av_taahodat_khososiat for each, and may first delete
' unsaved monthly entries in p_Ev_Etelaate_Mahane that fall outside the new validity range. It
' swaps the set_data codes for each unit and restores them afterwards. delete_khososiat refuses
' when payroll values already exist, then removes the rows that share the same key before the
' settings row itself. Both need DataGridView3.CurrentRow to be set, and both embed text in SQL
' only after passing it through QuoteSql.
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the form's current settings for every unit it targets, then clears the editor through
    ''' reset_khososiat only when every unit was written.
    ''' </summary>
    Private Sub sabt_khososiat()

        ' Returns silently while the save button is disabled, so any caller can invoke this
        ' without checking the form's state first.
        If SaveToolStripButton.Enabled = False Then
            Exit Sub
        End If
        If sabt_khososiat_erore() = False Then
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Validation runs again after the dialog, so a failure found at this point still stops the
        ' method before any database work.
        If sabt_khososiat_erore() = False Then
            Exit Sub
        End If

        ' The loop below overwrites the shared set_data unit codes for each unit. They are
        ' restored from these copies once the loop completes or the save stops inside it.
        Dim saved_code_a As String = set_data.code_a
        Dim saved_code_sh As String = set_data.code_sh
        Dim saved_code_b As String = set_data.code_b
        Dim saved_code_da As String = set_data.code_da
        Dim saved_code_dy As String = set_data.code_dy

        Dim dt2 As New DataTable

        ' When NoeMali is 3, every dehyari row with sabt='1' is saved. For example, three such
        ' rows give three passes of the loop.
        If set_narmafzar.NoeMali = 3 Then
            dt2 = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)

        Else
            ' Otherwise a select of five quoted literals returns exactly one row shaped like the
            ' dehyari query, so the same loop runs once, for the current unit.
            dt2 = objDbfunctions.FunQry(" select '" & QuoteSql(saved_code_a) & "','" & QuoteSql(saved_code_sh) & "','" & QuoteSql(saved_code_b) & "','" & QuoteSql(saved_code_da) & "','" & QuoteSql(saved_code_dy) & "' ", ClsFunction.DataType.DataTable)

        End If

        Try
        ' An empty dt2 writes nothing, but the codes are still restored and reset_khososiat still
        ' runs.
        If dt2.Rows.Count > 0 Then
            Dim k As Integer

            For k = 0 To dt2.Rows.Count - 1

                set_data.code_a = dt2.Rows(k).Item(0).ToString
                set_data.code_sh = dt2.Rows(k).Item(1).ToString
                set_data.code_b = dt2.Rows(k).Item(2).ToString
                set_data.code_da = dt2.Rows(k).Item(3).ToString
                set_data.code_dy = dt2.Rows(k).Item(4).ToString
                ' Only the row count of this lookup matters: no row selects the insert branch, and
                ' one or more rows select the update branch.
                dt = objDbfunctions.FunQry("SELECT mahe_sodor FROM p_av_taahodat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)


                ' A new command is built for each unit, because each pass adds a different set of
                ' parameters.
                Dim cmd As New SqlClient.SqlCommand()
                cmd.Connection = ClsFunction.setcon()

                If dt.Rows.Count < 1 Then
                    cmd.CommandText = "insert into p_av_taahodat_khososiat(name_taahodat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal,sal_etabar, moavage_sale_jari, moavage_na_pazir,mah_etabar ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_taahodat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal,@sal_etabar, @moavage_sale_jari, @moavage_na_pazir,@mah_etabar ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    ' An insert takes a fresh code from max_code_makhfi_khososiat instead of the
                    ' textbox value, and it is called again for each unit. The key columns are
                    ' bound only here, because the update matches them in its where clause
                    ' instead.
                    cmd.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat())
                    cmd.Parameters.AddWithValue("@name_taahodat", Trim(TextBoxX7.Text))
                    cmd.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Else
                    ' The update leaves the key columns unchanged and changes only the dated and
                    ' flag columns of the row matched for this unit.
                    cmd.CommandText = " update p_av_taahodat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar, moavage_sale_jari=@moavage_sale_jari,  moavage_na_pazir=@moavage_na_pazir ,mah_etabar=@mah_etabar where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'   "
                    Dim ddt As New DataTable
                    ' Finds unsaved (sabt='0') monthly entries whose noe starts with t for this
                    ' commitment, employment type and unit. Only the first row's year and month
                    ' are compared below.
                    ddt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='0' and (name = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 't%'  and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)


                    If ddt.Rows.Count > 0 Then
                        ' True when a nonzero validity year/month (TextboxX_chekadAll3,
                        ' Combobox_fensaro1) is earlier than the entry, or when the execution
                        ' year/month (TextBoxX11, ComboBox7) is later than it. Example: validity
                        ' 1402 with index 5 (month 6) against an entry of 1402/8 gives the same
                        ' year and 6 < 8, so the warning is shown. A validity year of 0 skips the
                        ' first half.
                        If (Val(TextboxX_chekadAll3.Text) <> 0 And ((Val(TextboxX_chekadAll3.Text) < Val(ddt.Rows(0).Item(0).ToString)) Or (Val(TextboxX_chekadAll3.Text) = Val(ddt.Rows(0).Item(0).ToString) And Val(Combobox_fensaro1.SelectedIndex + 1) < Val(ddt.Rows(0).Item(1).ToString)))) Or (Val(TextBoxX11.Text) > Val(ddt.Rows(0).Item(0).ToString) Or (Val(TextBoxX11.Text) = Val(ddt.Rows(0).Item(0).ToString) And Val(ComboBox7.SelectedIndex + 1) > Val(ddt.Rows(0).Item(1).ToString))) Then
                            If Pmsgbox.ShowMessage(1, "اطلاعات فوق در ورود اطلاعات فردی استفاده شده و در صورت ثبت حذف خواهد شد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                                ' Answering No leaves the whole method. Units already written in
                                ' earlier passes stay saved, later units are skipped, Finally
                                ' restores the codes and reset_khososiat does not run.
                                Exit Sub
                            Else
                                ' The deletion is issued as its own statement, before the settings
                                ' row for this unit is written.
                                ddt = objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where sabt='0' and (name = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
                            End If
                        End If
                    End If
                End If

                ' These parameters are shared by both statements. Months are stored as
                ' SelectedIndex + 1, so no selection (index -1) stores 0.
                cmd.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX1.Text))
                cmd.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox1.SelectedIndex + 1))
                cmd.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
                cmd.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
                cmd.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
                ' The checkbox states are bound as booleans, one column per flag.
                cmd.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
                cmd.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
                cmd.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
                cmd.Parameters.AddWithValue("@anbashtgar", CheckBoxX2.Checked)
                cmd.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
                ' Every saved row is marked sabt = 1, whether it was inserted or updated.
                cmd.Parameters.AddWithValue("@sabt", 1)
                ' Val turns an empty or non-numeric year into 0, which is also the value that
                ' disables the validity check above.
                cmd.Parameters.AddWithValue("@sal_etabar", Val(TextboxX_chekadAll3.Text))
                cmd.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
                cmd.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)

                ' With no month selected, mah_etabar is 0. Otherwise it is the index plus one, so
                ' the first month stores 1.
                If Combobox_fensaro1.SelectedItem <> Nothing Then
                    cmd.Parameters.AddWithValue("@mah_etabar", Val(Combobox_fensaro1.SelectedIndex) + 1)
                Else
                    cmd.Parameters.AddWithValue("@mah_etabar", 0)
                End If

                ' Any SqlException other than the two foreign-key cases shows its own message and
                ' stops the save.
                Try
                    ' Runs the insert or update for this unit. An error here ends the loop, so
                    ' units after it are not written.
                    cmd.ExecuteNonQuery()
                Catch ex As SqlClient.SqlException

                    ' These checks match the server's English message text, including the
                    ' constraint and database names. A renamed constraint or a localized server
                    ' message falls through to the plain message of the error.
                    If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_taahodat_khososiat_p_av_moarefi_taahodat'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_taahodat', column 'name_taahodat'.") <> 0 Then
                        Pmsgbox.ShowMessage(1, "تعهدات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_taahodat_khososiat_p_estekhdam'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") <> 0 Then
                        Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            Next

        End If
        Finally
        set_data.code_a = saved_code_a
        set_data.code_sh = saved_code_sh
        set_data.code_b = saved_code_b
        set_data.code_da = saved_code_da
        set_data.code_dy = saved_code_dy
        End Try

        ' Reached only when the loop finished without leaving the method, or when dt2 was empty.
        reset_khososiat()

        Try
            ' Moves the current cell to the row four from the end, then clears its highlight. Any
            ' exception is ignored, including the out-of-range index that occurs when the grid has
            ' fewer than four rows.
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 4).Cells(0)
            DataGridView4.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking an employment row passes control to sabt_jozi_2.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        ' Leaves only when no row is selected and saving is also disabled. With a row selected, it
        ' continues even while the save button is off.
        If DataGridView3.SelectedRows.Count = 0 And SaveToolStripButton.Enabled = False Then
            Exit Sub

        End If


        sabt_jozi_2()
    End Sub

    ''' <summary>
    ''' Deletes the settings of the current commitment for the single unit now in set_data, unlike
    ''' the save, which can span every dehyari unit.
    ''' </summary>
    Private Sub delete_khososiat()
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If

        Dim dtt As New DataTable
        ' Unions monthly entries that are saved with a nonzero magdar and payroll rows with a
        ' nonzero magdar whose olaviat equals the settings code. Any row at all blocks the
        ' deletion.
        dtt = objDbfunctions.FunQry("  SELECT  sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where  sabt='1' and  magdar>'0' and (name = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'    union SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "')   and noe_amalkar like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and olaviat='" & Val(TextboxX_chekadAll1.Text) & "'        and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

        If dtt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try


            ' Rows with magdar '0' are cleared from payroll and from the monthly entries first,
            ' then the calculation rows, and the settings row is removed last, after the rows that
            ' share its key.
            objDbfunctions.FunQry(" delete from p_M_Mohasebe_Hogog  where magdar='0' and  (name_amalkar = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "')   and noe_amalkar like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and olaviat='" & Val(TextboxX_chekadAll1.Text) & "'       and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where magdar='0' and  (name = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "')  and code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and noe like 't%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("delete from p_avtaahodat_mohasebat where  name_taahodat=N'" & QuoteSql(Trim(TextBoxX7.Text)) & "' and code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and code_khososiat='" & Val(TextboxX_chekadAll1.Text) & "'      and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

            objDbfunctions.FunQry("delete from p_av_taahodat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & QuoteSql(Trim(TextBoxX7.Text)) & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & QuoteSql(set_data.code_a) & "'  and code_sh='" & QuoteSql(set_data.code_sh) & "' and code_b='" & QuoteSql(set_data.code_b) & "' and code_da='" & QuoteSql(set_data.code_da) & "' and code_dy='" & QuoteSql(set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)

            ' The editor is cleared only after all four deletes have run without an exception.
            reset_khososiat()

        Catch ex As Exception

            ' Every exception shows this one message, whatever its cause. Deletes that ran earlier
            ' in this Try are not undone.
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

    ''' <summary>
    ''' Doubles each single quote so text can sit inside a quoted SQL literal; for example ab'c
    ''' becomes ab''c. Numeric keys are passed through Val instead.
    ''' </summary>
    Private Shared Function QuoteSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function
End Class
