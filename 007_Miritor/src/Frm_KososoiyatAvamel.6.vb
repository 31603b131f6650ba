' Handles one toolbar click that saves the selected grid row's date and flag attributes, then
' opens the shared calculation dialog for that row. Control passes through a set of gates in
' order: a company-level flag read from shercat, the type text in column 1, and per-date
' completeness checks. After the gates, Combobox_fensaro1's index chooses both how
' D_Frm_Av_mazaya_Mohasebat is labelled and which of three khososiat tables receives an insert or
' update. The identifying code in column 19 links the stored row, the grid and the dialog; it is
' written back to the grid before the dialog reads it.
Imports System.Data.SqlClient
Imports Fensaro
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the selected grid row of the category picked in Combobox_fensaro1 (1, 2 or 3). It
    ''' inserts or updates that item's attributes in the matching table, then opens the
    ''' calculation-method dialog for the item. Only the current row is examined, never the whole
    ''' grid.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' Exceptions that are not SqlException end here in the outer Catch, which always shows the
        ' select-a-row message. Examples include reading CurrentRow when no row is current, or
        ' calling ToString on a cell whose Value is Nothing. A DBNull cell does not throw, because
        ' its ToString returns an empty string.
        Try
            ' A negative current-row index leaves the method silently, before any query runs or
            ' any message is shown.
            If DataGridView1.CurrentRow.RowIndex < 0 Then
                Exit Sub
            End If
            Dim per_check As New DataTable
            ' The New DataTable created on the previous line is replaced by this query result. If
            ' any shercat row has SabtAvamaeHogog equal to '0', the check below blocks all saving.
            ' The block applies whichever row or category is selected.
            per_check = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", ClsFunction.DataType.DataTable)
            ' This company-wide gate runs before any row-level check, so a blocked install never
            ' reaches the validation messages.
            If per_check.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اصلاح امکان پذیر نمی باشد لطفا با شرکت نوین داده تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Only rows whose column 1 text, trimmed, equals this exact literal can proceed. Any
            ' other type gets an error message, and nothing is saved or opened.
            If DataGridView1.CurrentRow.Cells(1).Value.ToString.Trim <> "محاسباتی" Then
                Pmsgbox.ShowMessage(1, "مورد فوق محاسباتی نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The dialog is labelled here, before the date checks run. If a later check exits, the
            ' dialog keeps these settings until the next click. If the index is not 1, 2 or 3,
            ' none of the three blocks runs, and the dialog keeps whatever frm_name and captions
            ' it had before.
            If Combobox_fensaro1.SelectedIndex = 1 Then
                D_Frm_Av_mazaya_Mohasebat.frm_name = "mazaya"
                D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "مزایا"
                D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه مزایا"

            End If
            ' This block is the same as the one above, but for index 2: it sets frm_name, the
            ' label and the caption for the second category.
            If Combobox_fensaro1.SelectedIndex = 2 Then
                D_Frm_Av_mazaya_Mohasebat.frm_name = "kosorat"
                D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "کسورات"
                D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه کسورات"

            End If
            ' Index 3 configures the dialog for the third category. This index also selects
            ' p_av_taahodat_khososiat in the save section further down.
            If Combobox_fensaro1.SelectedIndex = 3 Then
                D_Frm_Av_mazaya_Mohasebat.frm_name = "taahodat"
                D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "تعهدات"
                D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                 روش محاسبه تعهدات کارفرما"

            End If
            tn.Clear()
            Dim i As Integer = 0
            ' With no rows in the grid, the form goes back to browse mode and the method exits.
            ' Editing is turned off and Save is disabled. Edit, te1 and the category combo are
            ' re-enabled.
            If Me.DataGridView1.RowCount < 1 Then
                DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                Me.SaveToolStripButton.Enabled = False
                Me.EditToolStripButton.Enabled = True
                te1.Enabled = True
                Combobox_fensaro1.Enabled = True
                ' Columns 0, 1 and 16 become non-editable, matching the read-only grid set just
                ' above.
                DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
                DataGridView1.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit
                DataGridView1.RootTable.Columns(16).EditType = Janus.Windows.GridEX.EditType.NoEdit
                Exit Sub

            End If
            Try


            Catch ex As Exception

            End Try
            ' The str_sdate1, str_sdate2 and str_sdate3 accumulators and str_mabna collect the
            ' column 0 item name for each failed check. A non-empty value means that check failed.
            Dim str_sdate1 As String = ""
            Dim str_sdate2 As String = ""
            Dim str_sdate3 As String = ""
            Dim str_mahiat As String = ""
            Dim str_maliat As String = ""
            Dim str_bime As String = ""
            Dim str_mabna As String = ""
            Dim str_karard As String = ""
            ' VB evaluates And before Or, so this reads as (year > 1000 And month = 0) Or (year <
            ' 1001 And month > 0). It flags a half-filled issue date in columns 2 and 3. For
            ' example, year "1402" with no month gives 1402 > 1000 and 0 = 0, which is flagged. An
            ' empty year with a month index of 5 gives Val("") = 0 < 1001 and 5 > 0, which is also
            ' flagged. Both cells empty pass.
            If Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)) = 0 Or Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) < 1001 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)) > 0 Then
                If str_sdate1 = "" Then
                    str_sdate1 = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Else
                    str_sdate1 = str_sdate1 & " , " & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If
            End If
            ' The same half-filled test is applied to columns 4 and 5, the pair later bound as
            ' sale_ejra and mahe_ejra.
            If Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) = 0 Or Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) < 1001 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) > 0 Then
                If str_sdate2 = "" Then
                    str_sdate2 = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Else
                    str_sdate2 = str_sdate2 & " , " & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If
            End If
            ' The same half-filled test is applied to columns 6 and 7, the pair later bound as
            ' sal_etabar and mah_etabar.
            If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) = 0 Or Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) < 1001 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                If str_sdate3 = "" Then
                    str_sdate3 = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Else
                    str_sdate3 = str_sdate3 & " , " & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If
            End If
            ' A calculation basis in column 8 is required only when both the issue and execution
            ' years are non-empty and both month indexes are above zero. A row with incomplete
            ' dates passes this check without a basis.
            If Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "ورودی" And Trim(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString) = "" And Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "" And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) > 0 Then
                If str_mabna = "" Then
                    str_mabna = Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                Else
                    str_mabna = str_mabna & " , " & Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)
                End If
            End If
            ' The failures are reported one at a time, in the order issue, execution, end, basis.
            ' Each report exits, so only the first failure found is shown per click.
            If str_sdate1 <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور آیتم " & str_sdate1 & " را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            If str_sdate2 <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا آیتم " & str_sdate2 & " را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If str_sdate3 <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ پایان آیتم " & str_sdate3 & " را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If str_mabna <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه آیتم " & str_mabna & " را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' The three save blocks below differ in target table, in the name column, and in which
            ' flag columns come from the grid and which are fixed at 0.
            If Combobox_fensaro1.SelectedIndex = 1 Then
                ' Saving happens only when the issue and execution dates are both complete. The
                ' checks above already exit when a month is set with a year of 1000 or less, so
                ' reaching this point means both years are above 1000. If the dates are
                ' incomplete, nothing is written, but the dialog still opens.
                If Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "" And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) > 0 Then

                    Dim sal_ekhtetam As New DataTable
                    ' The existing row is looked up by the column-19 code, with Val turning an
                    ' empty cell into 0. The other keys are the column 0 name with quotes doubled
                    ' and N-prefixed for Unicode, Val of te1's text, and the five set_data codes.
                    ' The update below repeats exactly this filter.
                    sal_ekhtetam = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_mazaya_khososiat where code_makhfi='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_mazaya = N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    Dim com54 As New SqlCommand
                    com54.Connection = ClsFunction.setcon()
                    ' No match means an insert. The key columns are bound only on this path,
                    ' because the update sets attribute columns only and takes its keys from its
                    ' literal WHERE clause.
                    If sal_ekhtetam.Rows.Count < 1 Then
                        com54.CommandText = "insert into p_av_mazaya_khososiat( name_mazaya, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar, sabt, geyre_faal,sal_etabar,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)values( @name_mazaya, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @bime, @maliat, @bazneshastegi, @anbashtgar, @moavage_sale_jari, @moavage_na_pazir, @entegal, @estegrar, @sabt, @geyre_faal,@sal_etabar,@mah_etabar    ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' A new code from max_code_makhfi_khososiatmazaya, for this item name, is
                        ' stored in column 19 before it is bound. Because of this, the dialog
                        ' opened at the end receives the code of the row just inserted.
                        Me.DataGridView1.CurrentRow.Cells(19).Value = max_code_makhfi_khososiatmazaya(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        ' The code is read back from the cell through Val, so the inserted
                        ' code_makhfi is the number just written to column 19.
                        com54.Parameters.AddWithValue("@code_makhfi", Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString))
                        com54.Parameters.AddWithValue("@name_mazaya", Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        com54.Parameters.AddWithValue("@code_estekhdam", Val(Me.te1.Text))
                        com54.Parameters.AddWithValue("@code_a", set_data.code_a)
                        com54.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        com54.Parameters.AddWithValue("@code_b", set_data.code_b)
                        com54.Parameters.AddWithValue("@code_da", set_data.code_da)
                        com54.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Else
                        ' An update keeps code_makhfi, the name and the key codes unchanged. Only
                        ' the dates, the basis, the flags and the sabt/geyre_faal/entegal values
                        ' are rewritten.
                        com54.CommandText = " update p_av_mazaya_khososiat set  sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, bime=@bime, maliat=@maliat, bazneshastegi=@bazneshastegi, anbashtgar=@anbashtgar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir, entegal=@entegal, estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar,mah_etabar=@mah_etabar where code_makhfi='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_mazaya = N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                    End If

                    ' The parameters from here on are shared by both the insert and the update.
                    ' Years go in as trimmed text. Months go in as the index from
                    ' DateFunction.set_name_mahindex, passed through Val and then converted to a
                    ' string.
                    com54.Parameters.AddWithValue("@sale_sodor", Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                    ' A month cell is converted from its displayed value to a number before
                    ' saving. A value that set_name_mahindex does not map becomes "0" after Val.
                    com54.Parameters.AddWithValue("@mahe_sodor", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)).ToString)
                    com54.Parameters.AddWithValue("@sale_ejra", Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString))
                    com54.Parameters.AddWithValue("@mahe_ejra", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)).ToString)
                    com54.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    ' This category alone copies flag columns 9 to 15 straight from the grid cell
                    ' values. The other two categories fix their flags at 0.
                    com54.Parameters.AddWithValue("@bime", Me.DataGridView1.CurrentRow.Cells(9).Value)
                    com54.Parameters.AddWithValue("@maliat", Me.DataGridView1.CurrentRow.Cells(10).Value)
                    com54.Parameters.AddWithValue("@bazneshastegi", Me.DataGridView1.CurrentRow.Cells(11).Value)
                    com54.Parameters.AddWithValue("@anbashtgar", Me.DataGridView1.CurrentRow.Cells(12).Value)
                    com54.Parameters.AddWithValue("@moavage_sale_jari", Me.DataGridView1.CurrentRow.Cells(13).Value)
                    com54.Parameters.AddWithValue("@moavage_na_pazir", Me.DataGridView1.CurrentRow.Cells(14).Value)
                    ' Each save sets entegal and geyre_faal to 0 and sabt to 1, whatever the row
                    ' held before.
                    com54.Parameters.AddWithValue("@entegal", 0)
                    com54.Parameters.AddWithValue("@estegrar", Me.DataGridView1.CurrentRow.Cells(15).Value)
                    com54.Parameters.AddWithValue("@geyre_faal", 0)
                    com54.Parameters.AddWithValue("@sabt", 1)
                    ' The end date is stored only when the year is above 1000 and the month index
                    ' is positive. For example, "1405" with month 12 stores "1405" and "12", while
                    ' an empty year stores "" and 0.
                    If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                        com54.Parameters.AddWithValue("@sal_etabar", Trim(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString))

                    Else
                        com54.Parameters.AddWithValue("@sal_etabar", "")
                    End If
                    ' This repeats the end-date test so that mah_etabar pairs with sal_etabar.
                    ' Either both hold the grid values, or they are "" and 0.
                    If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                        com54.Parameters.AddWithValue("@mah_etabar", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)).ToString)
                    Else
                        com54.Parameters.AddWithValue("@mah_etabar", 0)
                    End If
                    ' A SqlException from the write is shown and the method returns without
                    ' opening the dialog. Any other exception reaches the outer Catch and shows the
                    ' select-a-row message.
                    Try
                        com54.ExecuteNonQuery()

                    Catch ex As SqlException
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If

            End If
            ' The second category writes p_av_kosorat_khososiat, keyed by name_kosorat. It has no
            ' bime or bazneshastegi columns.
            If Combobox_fensaro1.SelectedIndex = 2 Then
                ' The same completeness rule as the first category applies. If the dates are
                ' incomplete, nothing is written for this category.
                If Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "" And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) > 0 Then
                    Dim sal_ekhtetam As New DataTable
                    ' The lookup filter matches the first category's lookup, except for the table
                    ' and the name column. The update below reuses it.
                    sal_ekhtetam = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_kosorat_khososiat where code_makhfi='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_kosorat = N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    Dim com54 As New SqlCommand
                    com54.Connection = ClsFunction.setcon()
                    ' When no stored row matches, a fresh code from
                    ' max_code_makhfi_khososiatkosorat is written to column 19 and then inserted.
                    If sal_ekhtetam.Rows.Count < 1 Then
                        com54.CommandText = "insert into p_av_kosorat_khososiat(name_kosorat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal,sal_etabar, moavage_sale_jari, moavage_na_pazir,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_kosorat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal,@sal_etabar, @moavage_sale_jari, @moavage_na_pazir,@mah_etabar ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' Writing the code to the grid first is what lets code_khososiat reach the
                        ' dialog after an insert.
                        Me.DataGridView1.CurrentRow.Cells(19).Value = max_code_makhfi_khososiatkosorat(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        com54.Parameters.AddWithValue("@code_makhfi", Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString))
                        com54.Parameters.AddWithValue("@name_kosorat", Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        com54.Parameters.AddWithValue("@code_estekhdam", Val(Me.te1.Text))
                        com54.Parameters.AddWithValue("@code_a", set_data.code_a)
                        com54.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        com54.Parameters.AddWithValue("@code_b", set_data.code_b)
                        com54.Parameters.AddWithValue("@code_da", set_data.code_da)
                        com54.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Else
                        ' The update leaves the key columns unchanged and rewrites the dates, the
                        ' basis and the fixed flags.
                        com54.CommandText = " update p_av_kosorat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir,mah_etabar=@mah_etabar where code_makhfi='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_kosorat = N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                    End If

                    com54.Parameters.AddWithValue("@sale_sodor", Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString))
                    com54.Parameters.AddWithValue("@mahe_sodor", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)).ToString)
                    com54.Parameters.AddWithValue("@sale_ejra", Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString))
                    com54.Parameters.AddWithValue("@mahe_ejra", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)).ToString)
                    com54.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    ' In this category, maliat, estegrar, entegal and anbashtgar are always saved
                    ' as 0, regardless of the grid's flag columns 9 to 15.
                    com54.Parameters.AddWithValue("@maliat", 0)
                    com54.Parameters.AddWithValue("@estegrar", 0)
                    com54.Parameters.AddWithValue("@entegal", 0)
                    com54.Parameters.AddWithValue("@anbashtgar", 0)
                    com54.Parameters.AddWithValue("@geyre_faal", 0)
                    com54.Parameters.AddWithValue("@sabt", 1)
                    ' The end year is kept only when it is above 1000 and a month is set;
                    ' otherwise it is stored as an empty string.
                    If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                        com54.Parameters.AddWithValue("@sal_etabar", Trim(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString))

                    Else
                        com54.Parameters.AddWithValue("@sal_etabar", "")
                    End If
                    com54.Parameters.AddWithValue("@moavage_sale_jari", 0)
                    com54.Parameters.AddWithValue("@moavage_na_pazir", 0)
                    ' mah_etabar follows the same test as sal_etabar, so an end date is saved
                    ' whole or not at all.
                    If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                        com54.Parameters.AddWithValue("@mah_etabar", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)).ToString)
                    Else
                        com54.Parameters.AddWithValue("@mah_etabar", 0)
                    End If
                    Try
                        com54.ExecuteNonQuery()

                    Catch ex As SqlException
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                End If

            End If
            ' The third category writes p_av_taahodat_khososiat, keyed by name_taahodat. It uses
            ' the same column layout as the second category.
            If Combobox_fensaro1.SelectedIndex = 3 Then
                ' This is the same completeness gate on the issue and execution dates. Incomplete
                ' rows skip the write and go straight to the dialog.
                If Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) <> "" And Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "" And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) > 0 Then
                    Dim sal_ekhtetam As New DataTable
                    ' The lookup keys are column 19, the trimmed item name with doubled quotes,
                    ' te1's value and the set_data codes. The update's WHERE clause is identical.
                    sal_ekhtetam = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_taahodat_khososiat where code_makhfi='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_taahodat = N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    Dim com54 As New SqlCommand
                    com54.Connection = ClsFunction.setcon()
                    If sal_ekhtetam.Rows.Count < 1 Then
                        com54.CommandText = "insert into p_av_taahodat_khososiat(name_taahodat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal,sal_etabar, moavage_sale_jari, moavage_na_pazir,mah_etabar ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_taahodat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal,@sal_etabar, @moavage_sale_jari, @moavage_na_pazir,@mah_etabar ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' This assigns a new code from max_code_makhfi_khososiattaahodat and
                        ' stores it in column 19 before it is bound as code_makhfi.
                        Me.DataGridView1.CurrentRow.Cells(19).Value = max_code_makhfi_khososiattaahodat(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        com54.Parameters.AddWithValue("@code_makhfi", Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString))
                        com54.Parameters.AddWithValue("@name_taahodat", Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString))
                        com54.Parameters.AddWithValue("@code_estekhdam", Val(Me.te1.Text))
                        com54.Parameters.AddWithValue("@code_a", set_data.code_a)
                        com54.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        com54.Parameters.AddWithValue("@code_b", set_data.code_b)
                        com54.Parameters.AddWithValue("@code_da", set_data.code_da)
                        com54.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Else
                        ' The update touches only the attribute columns. The rows it matches are
                        ' selected by the same filter as the lookup above.
                        com54.CommandText = " update p_av_taahodat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar, moavage_sale_jari=@moavage_sale_jari,  moavage_na_pazir=@moavage_na_pazir ,mah_etabar=@mah_etabar where code_makhfi='" & Val(Me.DataGridView1.CurrentRow.Cells(19).Value.ToString) & "' and name_taahodat = N'" & Replace(Trim(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' and code_estekhdam = '" & Val(Me.te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                    End If

                    ' The date values are bound in the same form as in the other two categories:
                    ' the year as trimmed text, and the month as a numeric index in string form.
                    com54.Parameters.AddWithValue("@sale_sodor", (Trim(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString)))
                    com54.Parameters.AddWithValue("@mahe_sodor", (Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString))).ToString)
                    com54.Parameters.AddWithValue("@sale_ejra", (Trim(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString)))
                    com54.Parameters.AddWithValue("@mahe_ejra", (Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString))).ToString)
                    com54.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(Me.DataGridView1.CurrentRow.Cells(8).Value.ToString))
                    ' As in the second category, every flag and both moavage columns are fixed at
                    ' 0 and sabt at 1.
                    com54.Parameters.AddWithValue("@maliat", 0)
                    com54.Parameters.AddWithValue("@estegrar", 0)
                    com54.Parameters.AddWithValue("@entegal", 0)
                    com54.Parameters.AddWithValue("@anbashtgar", 0)
                    com54.Parameters.AddWithValue("@geyre_faal", 0)
                    com54.Parameters.AddWithValue("@sabt", 1)
                    ' The end year is saved only when it exceeds 1000 and its month index is
                    ' positive; otherwise it is an empty string.
                    If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                        com54.Parameters.AddWithValue("@sal_etabar", Trim(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString))

                    Else
                        com54.Parameters.AddWithValue("@sal_etabar", "")
                    End If
                    com54.Parameters.AddWithValue("@moavage_sale_jari", 0)
                    com54.Parameters.AddWithValue("@moavage_na_pazir", 0)
                    If Val(Me.DataGridView1.CurrentRow.Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)) > 0 Then
                        com54.Parameters.AddWithValue("@mah_etabar", Val(DateFunction.set_name_mahindex(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString)).ToString)
                    Else
                        com54.Parameters.AddWithValue("@mah_etabar", 0)
                    End If
                    Try
                        com54.ExecuteNonQuery()

                    Catch ex As SqlException
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                End If

            End If
            ' The dialog always opens once validation passes, including when the save block was
            ' skipped. In that case column 19 holds whatever
            ' it held before, which may be empty for an item never saved.
            D_Frm_Av_mazaya_Mohasebat.code_estakhdam = Me.te1.Text.Trim
            ' After an insert, column 19 holds the code assigned above, so the dialog sees the
            ' same code_makhfi that was just written.
            D_Frm_Av_mazaya_Mohasebat.code_khososiat = Me.DataGridView1.CurrentRow.Cells(19).Value.ToString.Trim
            D_Frm_Av_mazaya_Mohasebat.TextboxX_fensaroAll2.Text = Me.te2.Text.Trim
            ' The dialog receives te2's trimmed text and the item name from column 0, alongside
            ' the code_estekhdam and code_khososiat values.
            D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = Me.DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim

            ' The dialog is modal, so the handler does not finish until it is closed. It is shown
            ' on the shared instance whose frm_name and captions were set earlier in this click.
            D_Frm_Av_mazaya_Mohasebat.ShowDialog()
        Catch ex As Exception
            ' Every non-SQL exception shows this same message, even when its cause is not a
            ' missing row selection.
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
End Class
