' Saves and deletes the settings of a benefit item (p_av_mazaya_khososiat) for one employment
' type. Saving may run over several organizational units. For each unit it temporarily rewrites
' the shared set_data unit codes, chooses insert or update, and may purge unsaved monthly entries
' that fall outside the new dates. Deleting first refuses when salary or bonus has already been
' computed, then removes dependent rows before the settings row in one call. Save and delete both
' read the item name from TextBoxX9 and the employment code from the current row of DataGridView3,
' so that grid must have a current row.
Imports System.Data.SqlClient

Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Supplies the validity month (mah_etabar) as its SelectedIndex plus one; it also appears in
    ''' the date-range check against unsaved monthly entries.
    ''' </summary>
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro
    ''' <summary>
    ''' Holds the validity year (sal_etabar), read with Val; a value of 0 turns off the
    ''' validity-date half of the purge check.
    ''' </summary>
    Friend WithEvents TextboxX_fensaroAll3 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Guarded by the save button's Enabled state and by sabt_khososiat_eror. That check runs both
    ''' before and after the Yes/No prompt, and a False result at either point exits without writing
    ''' anything.
    ''' </summary>
    Private Function sabt_khososiat() As Boolean
        If SaveToolStripButton.Enabled = False Then Exit Function
        If sabt_khososiat_eror() = False Then Exit Function
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Function
        If sabt_khososiat_eror() = False Then Exit Function

        ' The loop below overwrites the shared set_data unit codes for each unit it saves. The
        ' user's own codes are kept here so the Finally block can put them back.
        Dim saved_code_a As String = set_data.code_a
        Dim saved_code_sh As String = set_data.code_sh
        Dim saved_code_b As String = set_data.code_b
        Dim saved_code_da As String = set_data.code_da
        Dim saved_code_dy As String = set_data.code_dy
        Dim dt1 As New DataTable


        ' When NoeMali is 3, every dehyari row with sabt='1' is returned, so the same settings are
        ' saved once for each registered unit. Otherwise the query builds a single row from the
        ' current codes, and the loop runs exactly once.
        If set_narmafzar.NoeMali = 3 Then
            dt1 = objDbfunctions.FunQry(" select code_a,code_sh,code_b,code_da,code_dy  from dehyari where sabt='1'   ", ClsFunction.DataType.DataTable)
        Else
            ' Selects string literals and no table, so the result is one row whose five columns
            ' are the saved codes. Apostrophes are doubled to keep each literal closed.
            dt1 = objDbfunctions.FunQry(" select N'" & Replace(saved_code_a, "'", "''") & "',N'" & Replace(saved_code_sh, "'", "''") & "',N'" & Replace(saved_code_b, "'", "''") & "',N'" & Replace(saved_code_da, "'", "''") & "',N'" & Replace(saved_code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        End If

        Try
        ' If a unit's save hits an SqlException, the function exits at once, and units later in
        ' the table are not processed.
        If dt1.Rows.Count > 0 Then
            For i As Integer = 0 To dt1.Rows.Count - 1
                set_data.code_a = dt1.Rows(i)(0).ToString
                set_data.code_sh = dt1.Rows(i)(1).ToString
                set_data.code_b = dt1.Rows(i)(2).ToString
                set_data.code_da = dt1.Rows(i)(3).ToString
                set_data.code_dy = dt1.Rows(i)(4).ToString


                ' Finding an existing settings row for this item, employment code, code_makhfi and
                ' unit means the command below is an update; finding none means an insert.
                dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_mazaya_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a=N'" & Replace(set_data.code_a, "'", "''") & "'  and code_sh=N'" & Replace(set_data.code_sh, "'", "''") & "' and code_b=N'" & Replace(set_data.code_b, "'", "''") & "' and code_da=N'" & Replace(set_data.code_da, "'", "''") & "' and code_dy=N'" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
                Dim cms1 As New SqlCommand
                cms1.Connection = ClsFunction.setcon()


                ' Both branches add only their key and unit parameters here. The shared value
                ' parameters are added after the If, once the CommandText is fixed.
                If dt.Rows.Count < 1 Then
                    cms1.CommandText = "insert into p_av_mazaya_khososiat( name_mazaya, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar, sabt, geyre_faal,sal_etabar,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)" & _
                                       "values( @name_mazaya, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @bime, @maliat, @bazneshastegi, @anbashtgar, @moavage_sale_jari, @moavage_na_pazir, @entegal, @estegrar, @sabt, @geyre_faal,@sal_etabar,@mah_etabar    ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                    ' An insert takes a fresh code from max_code_makhfi_khososiat rather than the
                    ' code shown in TextboxX_fensaroAll1.
                    cms1.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiat())
                    cms1.Parameters.AddWithValue("@name_mazaya", Trim(TextBoxX9.Text))
                    cms1.Parameters.AddWithValue("@code_estekhdam", Val(DataGridView3.CurrentRow.Cells(0).Value.ToString))
                    cms1.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cms1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cms1.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cms1.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cms1.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                Else
                    With cms1
                        .CommandText = " update p_av_mazaya_khososiat set  sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, bime=@bime, maliat=@maliat, bazneshastegi=@bazneshastegi, anbashtgar=@anbashtgar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir, entegal=@entegal, estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar,mah_etabar=@mah_etabar where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                        .Parameters.AddWithValue("@code_a", set_data.code_a)
                        .Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        .Parameters.AddWithValue("@code_b", set_data.code_b)
                        .Parameters.AddWithValue("@code_da", set_data.code_da)
                        .Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    End With
                    Dim dt As New DataTable
                    ' Loads the unsaved (sabt='0') monthly entries for this item and employment
                    ' code whose noe starts with M. Only the first returned row is compared below.
                    dt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='0' and (name = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)

                    If dt.Rows.Count > 0 Then
                        ' Purges when the validity year is non-zero and the validity date is
                        ' earlier than the entry's (sal_jari, mah_jari), or when the execution
                        ' date (TextBoxX11, ComboBox7) is later than it. Example: entry year 10
                        ' month 5 with validity year 10 month 3 gives 3<5, so it purges. Execution
                        ' year 10 month 6 gives 6>5, so it also purges.
                        If (Val(TextboxX_fensaroAll3.Text) <> 0 And (Val(TextboxX_fensaroAll3.Text) < Val(dt.Rows(0).Item(0).ToString) Or (Val(TextboxX_fensaroAll3.Text) = Val(dt.Rows(0).Item(0).ToString) And Val(Combobox_fensaro1.SelectedIndex + 1) < Val(dt.Rows(0).Item(1).ToString)))) Or Val(TextBoxX11.Text) > Val(dt.Rows(0).Item(0).ToString) Or (Val(TextBoxX11.Text) = Val(dt.Rows(0).Item(0).ToString) And Val(ComboBox7.SelectedIndex + 1) > Val(dt.Rows(0).Item(1).ToString)) Then
                            ' Answering No leaves the whole save unwritten for this unit and any
                            ' later one. The Finally block still restores the unit codes.
                            If Pmsgbox.ShowMessage(1, "اطلاعات فوق در ورود اطلاعات فردی استفاده شده و در صورت ثبت حذف خواهد شد", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Function
                            dt = objDbfunctions.FunQry(" delete FROM p_Ev_Etelaate_Mahane where sabt='0' and (name = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a=N'" & Replace(set_data.code_a, "'", "''") & "'  and code_sh=N'" & Replace(set_data.code_sh, "'", "''") & "' and code_b=N'" & Replace(set_data.code_b, "'", "''") & "' and code_da=N'" & Replace(set_data.code_da, "'", "''") & "' and code_dy=N'" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                        End If
                    End If
                End If
                ' SelectedIndex is -1 with nothing chosen, so the stored month is 0. Index 0 gives
                ' month 1.
                cms1.Parameters.AddWithValue("@sale_sodor", Trim(TextBoxX10.Text))
                cms1.Parameters.AddWithValue("@mahe_sodor", Val(ComboBox6.SelectedIndex + 1))
                cms1.Parameters.AddWithValue("@sale_ejra", Trim(TextBoxX11.Text))
                cms1.Parameters.AddWithValue("@mahe_ejra", Val(ComboBox7.SelectedIndex + 1))
                cms1.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(ComboBox8.Text))
                cms1.Parameters.AddWithValue("@bime", CheckBoxX12.Checked)
                cms1.Parameters.AddWithValue("@maliat", CheckBoxX9.Checked)
                cms1.Parameters.AddWithValue("@bazneshastegi", CheckBoxX2.Checked)
                cms1.Parameters.AddWithValue("@anbashtgar", CheckBoxX1.Checked)
                cms1.Parameters.AddWithValue("@moavage_sale_jari", CheckBoxX11.Checked)
                cms1.Parameters.AddWithValue("@moavage_na_pazir", CheckBoxX6.Checked)
                cms1.Parameters.AddWithValue("@entegal", CheckBoxX10.Checked)
                cms1.Parameters.AddWithValue("@estegrar", CheckBoxX3.Checked)
                cms1.Parameters.AddWithValue("@geyre_faal", CheckBoxX4.Checked)
                ' Every row this method writes is stored with sabt=1.
                cms1.Parameters.AddWithValue("@sabt", 1)
                cms1.Parameters.AddWithValue("@sal_etabar", Val(TextboxX_fensaroAll3.Text))
                ' With no month selected the parameter is 0 rather than SelectedIndex+1. This
                ' matches the 0 that the validity year takes when blank.
                If Combobox_fensaro1.SelectedItem <> Nothing Then
                    cms1.Parameters.AddWithValue("@mah_etabar", Val(Combobox_fensaro1.SelectedIndex) + 1)
                Else
                    cms1.Parameters.AddWithValue("@mah_etabar", 0)
                End If

                Try
                    ' Each unit's command runs on its own connection from ClsFunction.setcon.
                    ' Units saved earlier stay written even if a later one fails.
                    cms1.ExecuteNonQuery()
                Catch ex As SqlException
                    ' These two checks match the SQL Server message text for the named foreign
                    ' keys. Renaming a constraint or the database stops the match. Any other
                    ' SqlException shows its own message and stops the save.
                    If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_mazaya_khososiat_p_av_moarefi_mazaya'. The conflict occurred in database 'Fensaro', table 'p_av_moarefi_mazaya', column 'name_mazaya'.") <> 0 Then
                        Pmsgbox.ShowMessage(1, "مزایای فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                    If InStr(ex.Message, " statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_mazaya_khososiat_p_estekhdam1'. The conflict occurred in database 'Fensaro', table 'p_estekhdam', column 'code_estekhdam'.") <> 0 Then
                        Pmsgbox.ShowMessage(1, "نوع استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Function
                    End If
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Function
                End Try
            Next
        End If
        Finally

        ' Because this is in Finally, the restore also runs when an Exit Function or an exception
        ' leaves the loop. Code that reads set_data afterwards therefore sees the user's unit
        ' again.
        set_data.code_a = saved_code_a
        set_data.code_sh = saved_code_sh
        set_data.code_b = saved_code_b
        set_data.code_da = saved_code_da
        set_data.code_dy = saved_code_dy
        End Try


        ' Runs only after the loop finishes normally. Every early exit above skips the form reset.
        reset_khososiat()
        Try
            ' Moves focus to the last row of DataGridView4 and clears its highlight. On an empty
            ' grid the index is -1, the assignment throws, and the empty Catch ignores it.
            DataGridView4.CurrentCell = DataGridView4.Rows(DataGridView4.Rows.Count - 1).Cells(0)
            DataGridView4.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Function

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        ' Forwards to sabt_jozi_2 unless no row is selected and saving is also disabled. If either
        ' condition fails, the double-click is acted on.
        If DataGridView3.SelectedRows.Count = 0 And SaveToolStripButton.Enabled = False Then
        Else
            sabt_jozi_2()
        End If
    End Sub

    ''' <summary>
    ''' Refuses to delete once pay has used this item. The check looks for saved monthly entries or
    ''' salary-calculation rows with a positive magdar, or, for the named bonus item, bonus
    ''' calculations after its issue date.
    ''' </summary>
    Private Sub delete_khososiat()
        If deleteToolStripButton.Enabled = False Then Exit Sub

        Dim dt As New DataTable
        ' The second SELECT puts magdar in the first column and '0' in the second. Only the
        ' combined row count is used, so the mismatched column meaning has no effect.
        dt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1' and  magdar>'0' and (name = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'        " & _
                                        " union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where magdar>'0' and  (name_amalkar = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "')   and noe_amalkar like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and olaviat='" & Val(TextboxX_fensaroAll1.Text) & "'       ", ClsFunction.DataType.DataTable)

        ' The bonus item named in the literal skips this salary check and is tested against bonus
        ' calculations instead.
        If dt.Rows.Count > 0 And TextBoxX9.Text.Trim <> "عیدی و پاداش" Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TextBoxX9.Text.Trim = "عیدی و پاداش" Then
            ' Blocks when a bonus calculation exists after the issue year and month (TextBoxX10,
            ' ComboBox6). Example: issue year 10 month 4 is blocked by any row in year 11, or in
            ' year 10 with a month above 4.
            dt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_M_Mohasebe_EydiSarbarg where  ((sal_jari>'" & Replace(TextBoxX10.Text.Trim, "'", "''") & "' )or (sal_jari='" & Replace(TextBoxX10.Text.Trim, "'", "''") & "' and mah_jari>'" & ComboBox6.SelectedIndex + 1 & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'        ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then

                Pmsgbox.ShowMessage(1, " برای ماه فوق عیدی محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' The confirmation comes only after both usage checks pass, so a refused delete never
        ' asks.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub

        Try
            ' Dependent rows go first and p_av_mazaya_khososiat last. Only salary rows with
            ' magdar='0' are removed, since rows with a positive magdar already blocked the delete
            ' above. The deletes run in one transaction: any error in the chain undoes them all and
            ' shows the "issue date in use" message.
            If Not objDbfunctions.funNonQry(" delete from p_M_Mohasebe_Hogog  where magdar='0' and  (name_amalkar = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "')   and noe_amalkar like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and olaviat='" & Val(TextboxX_fensaroAll1.Text) & "'      " & _
            " delete FROM p_Ev_Etelaate_Mahane where  (name = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'M%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      " & _
            " delete from p_avmazaya_mohasebat where  name_mazaya=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam ='" & Val(Me.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and code_khososiat='" & Val(TextboxX_fensaroAll1.Text) & "'     " & _
            " delete from p_av_mazaya_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(Me.DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      ") Then Throw New Exception(objDbfunctions.strerr)
            ' Refreshes the form only when the delete chain succeeded. On failure the fields keep
            ' their values.
            reset_khososiat()
        Catch ex As Exception
            ' Every failure, whatever its cause, shows this same fixed message. The underlying
            ' error text is not shown to the user.
            Pmsgbox.ShowMessage(1, " تاریخ صدور فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

End Class
