' Validates the rows of DataGridView1 and writes them to one of four SQL tables, keyed by the
' number in te1, the Combobox_fensaro1 index and the five set_data codes. The grid is read twice:
' a first pass builds comma-separated lists of failing item names, and a second pass writes rows.
' For each row, the write pass first looks for an existing record by cell 19, the trimmed name in
' cell 0 and those keys. If none is found it inserts a record, otherwise it updates the match.
' Save needs the form to be in edit mode, and it returns the grid to read-only only when it
' reaches its end.
Partial Public Class Frm_KososoiyatAvamel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the grid for the employment type in te1, in four phases. It first checks every row and
    ''' collects item names per rule, then reports only the first rule that failed. It then asks the
    ''' user to confirm, and finally inserts or updates one record per dated row in the table chosen
    ''' by Combobox_fensaro1.
    ''' </summary>
    Private Sub Save()

        ' The Save button is enabled only while the form is in edit mode, so a call at any other
        ' time does nothing and writes nothing.
        If Me.SaveToolStripButton.Enabled = False Then Exit Sub

        Dim dt_sherkat As New DataTable
        ' Any shercat row whose SabtAvamaeHogog is '0' blocks the whole save. The check runs
        ' before validation, so no grid row is read or written in that case.
        dt_sherkat = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", ClsFunction.DataType.DataTable)

        If dt_sherkat.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اصلاح امکان پذیر نمی باشد لطفا با شرکت نمونه تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        tn.Clear()

        Dim i As Integer
        i = 0

        ' With an empty grid there is nothing to validate or write. The form goes straight back to
        ' the same read-only state it reaches after a successful save, including columns 0, 1 and
        ' 16 becoming NoEdit.
        If DataGridView1.RowCount < 1 Then
            DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
            Me.SaveToolStripButton.Enabled = False
            Me.EditToolStripButton.Enabled = True
            te1.Enabled = True
            Me.Combobox_fensaro1.Enabled = True
            DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
            DataGridView1.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit
            DataGridView1.RootTable.Columns(16).EditType = Janus.Windows.GridEX.EditType.NoEdit

            Exit Sub
        End If

        Try

        Catch ex As Exception

        End Try


        ' Each list below collects the trimmed cell-0 names of rows that break one rule, joined
        ' with " , ". A list that is still empty after the loop means no row broke that rule.
        Dim moredatazaman_name As String = ""
        Dim moredatazaman_etebar As String = ""
        Dim moredatazaman_payan As String = ""
        Dim moredatazaman_mabnayemohasebe As String = ""
        Dim moredatazaman_formol As String = ""
        Dim moredata_namekhososiat As String = ""
        Dim moredata_ejra As String = ""
        Dim name_khosusiat As String = ""

        ' This pass does not stop at the first bad row, so each message can name every offending
        ' item at once. For example, if rows "A" and "B" both fail the first rule, the message
        ' names "A , B".
        For i = 0 To DataGridView1.RowCount - 1


            ' Cell 2 holds a year and cell 3 a month that Val(DateFunction.set_name_mahindex(...))
            ' turns into a number, where above zero counts as set. A row fails when the year is
            ' above 1000 but the month is 0, or when the year is below 1001 but a month is set.
            ' Examples: 1402 with month 0 fails; blank with month 5 fails; 1402 with month 5
            ' passes; blank with month 0 passes.
            If (Val(DataGridView1.GetRow(i).Cells(2).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) = 0) Or (Val(DataGridView1.GetRow(i).Cells(2).Value.ToString) < 1001 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0) Then
                If moredatazaman_etebar = "" Then
                    moredatazaman_etebar = Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                Else
                    moredatazaman_etebar = moredatazaman_etebar & " , " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                End If

            End If

            ' This is the same year/month pairing rule applied to cells 4 and 5, and its failures
            ' are reported with the execution-date message. A year of exactly 1001 counts as a
            ' real year here, while 1000 does not.
            If (Val(DataGridView1.GetRow(i).Cells(4).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) = 0) Or (Val(DataGridView1.GetRow(i).Cells(4).Value.ToString) < 1001 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0) Then


                If moredata_ejra = "" Then
                    moredata_ejra = Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                Else
                    moredata_ejra = moredata_ejra & " , " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                End If

            End If

            ' This is the same pairing rule for cells 6 and 7. Only here can a blank year and a
            ' zero month pass without complaint, because the write pass treats that pair as
            ' optional.
            If (Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) = 0) Or (Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) < 1001 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0) Then


                If moredatazaman_payan = "" Then
                    moredatazaman_payan = Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                Else
                    moredatazaman_payan = moredatazaman_payan & " , " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                End If

            End If

            ' This rule targets rows whose type in cell 1 is not the literal ورودی and whose cell
            ' 8 is blank, even though both years are filled and both months are set. Those rows
            ' are reported as missing a calculation basis. Rows without full dates are skipped
            ' here, just as the write pass skips them.
            If Not Trim(DataGridView1.GetRow(i).Cells(1).Value.ToString()) = "ورودی" And Trim(DataGridView1.GetRow(i).Cells(8).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()) = "" And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0 Then


                If moredatazaman_mabnayemohasebe = "" Then
                    moredatazaman_mabnayemohasebe = Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                Else
                    moredatazaman_mabnayemohasebe = moredatazaman_mabnayemohasebe & " , " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                End If

            End If

            ' The formula check covers only rows whose type is محاسباتی, excluding the item کارکرد
            ' موثر. It runs only when the combo index is 1, 2 or 3 and the row has full dates in
            ' cells 2 to 5. Index 0 never reaches it, so karkard rows are never checked for a
            ' formula.
            If (Not DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim = "کارکرد موثر") And DataGridView1.GetRow(i).Cells(1).Value.ToString.Trim = "محاسباتی" And Combobox_fensaro1.SelectedIndex > 0 And Not Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()) = "" And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0 Then


                ' frm_name is picked from the combo index (1, 2 or 3) and becomes part of the
                ' table and column names in the lookup below. For example, index 2 makes the query
                ' read p_avkosorat_mohasebat and filter on name_kosorat.
                If Combobox_fensaro1.SelectedIndex = 1 Then
                    D_Frm_Av_mazaya_Mohasebat.frm_name = "mazaya"
                    D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "مزایا"
                    D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه مزایا"
                End If
                If Combobox_fensaro1.SelectedIndex = 2 Then
                    D_Frm_Av_mazaya_Mohasebat.frm_name = "kosorat"
                    D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "کسورات"
                    D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                   روش محاسبه کسورات"
                End If
                If Combobox_fensaro1.SelectedIndex = 3 Then
                    D_Frm_Av_mazaya_Mohasebat.frm_name = "taahodat"
                    D_Frm_Av_mazaya_Mohasebat.LabelX1.Text = "تعهدات"
                    D_Frm_Av_mazaya_Mohasebat.Text = "                                                                                                 روش محاسبه تعهدات کارفرما"
                End If
                ' CInt needs te1 to hold a number. Unlike the Val calls used elsewhere, text that
                ' is not numeric raises an exception here instead of becoming 0.
                D_Frm_Av_mazaya_Mohasebat.code_estakhdam = CInt(te1.Text.Trim())
                ' Cell 19 goes through Val before CInt, so a blank or non-numeric cell becomes
                ' code_khososiat 0 rather than throwing.
                D_Frm_Av_mazaya_Mohasebat.code_khososiat = CInt(Val(DataGridView1.GetRow(i).Cells(19).Value.ToString().Trim()))
                D_Frm_Av_mazaya_Mohasebat.TextboxX_fensaroAll2.Text = te2.Text.Trim()
                D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text = DataGridView1.GetRow(i).Cells(0).Value.ToString.Trim()


                Dim dt As New DataTable
                ' The lookup uses the name just copied into TextBoxX16, with single quotes doubled
                ' so that a name containing an apostrophe stays inside the N'...' literal. It also
                ' filters on the employment code, the five set_data codes and code_khososiat.
                dt = objDbfunctions.FunQry("select sabt from p_av" & D_Frm_Av_mazaya_Mohasebat.frm_name & "_mohasebat where  name_" & D_Frm_Av_mazaya_Mohasebat.frm_name & "=N'" & Trim(D_Frm_Av_mazaya_Mohasebat.TextBoxX16.Text).Replace("'", "''") & "' and code_estekhdam ='" & D_Frm_Av_mazaya_Mohasebat.code_estakhdam & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_khososiat='" & Val(D_Frm_Av_mazaya_Mohasebat.code_khososiat) & "'", ClsFunction.DataType.DataTable)

                ' If the lookup finds no row, this item has no saved calculation record yet, so
                ' its name is added to the formula-missing list.
                If dt.Rows.Count < 1 Then


                    If moredata_namekhososiat = "" Then
                        moredata_namekhososiat = Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                    Else
                        moredata_namekhososiat = moredata_namekhososiat & " , " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)
                    End If

                End If


            End If

        Next

        ' Only the first non-empty list is reported, checked in this order: cells 2/3, cells 4/5,
        ' cells 6/7, calculation basis, formula. After fixing one problem, the user may see the
        ' next one on the following attempt.
        If Not moredatazaman_etebar = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور آیتم های " & moredatazaman_etebar & " را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Not moredata_ejra = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا آیتم های " & moredata_ejra & " را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Not moredatazaman_payan = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ پایان آیتم های " & moredatazaman_payan & " را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Not moredatazaman_mabnayemohasebe = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه آیتم های " & moredatazaman_mabnayemohasebe & " را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Not moredata_namekhososiat = "" Then
            Pmsgbox.ShowMessage(1, "لطفا فرمول آیتم های " & moredata_namekhososiat & " را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' A No answer leaves before any write, and the grid stays editable with the user's changes
        ' intact.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
            Exit Sub

        End If

        ' Index 0 writes to p_av_karkard_khososiat. The four index blocks are separate Ifs, but
        ' only one of them can match the single selected index.
        If Combobox_fensaro1.SelectedIndex = 0 Then


            For i = 0 To DataGridView1.RowCount - 1

                ' Only rows with both years non-blank and both months set are written. Rows that
                ' passed validation because their dates were left fully empty are skipped
                ' silently.
                If Not Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()) = "" And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0 Then

                    Dim dt As New DataTable
                    ' This lookup uses the same keys that the update's WHERE clause uses below, so
                    ' whether the row exists decides between insert and update. The name is
                    ' quote-doubled for the literal, while cell 19 and te1 go through Val.
                    dt = objDbfunctions.FunQry("SELECT mahe_sodor,noe_karkard FROM p_av_karkard_khososiat where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_karkard = N'" & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString).Replace("'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)


                    ' Each row gets its own command, so each write stands alone. There is no
                    ' shared transaction across rows.
                    Dim command As New SqlClient.SqlCommand
                    command.Connection = ClsFunction.setcon()

                    If dt.Rows.Count < 1 Then
                        ' The insert alone sets the identity columns (name, code_makhfi,
                        ' employment code and the five set_data codes). An update never changes
                        ' them once a record exists.
                        command.CommandText = "insert into p_av_karkard_khososiat(  name_karkard, code_makhfi, code_estekhdam, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, noe_karkard, estegrar, entegal, anbashtgar, moavage, sabt, geyre_faal ,  code_a, code_sh, code_b, code_da, code_dy)values( @name_karkard, @code_makhfi, @code_estekhdam, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @noe_karkard, @estegrar, @entegal, @anbashtgar, @moavage, @sabt, @geyre_faal ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' A new record takes its code_makhfi from max_code_makhfi_khososiatKarkard
                        ' for the row's name, not from cell 19. The lookup and the update, by
                        ' contrast, match on cell 19.
                        command.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiatKarkard(Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)))
                        command.Parameters.AddWithValue("@name_karkard", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))
                        command.Parameters.AddWithValue("@code_estekhdam", Val(te1.Text))
                        command.Parameters.AddWithValue("@code_a", set_data.code_a)
                        command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        command.Parameters.AddWithValue("@code_b", set_data.code_b)
                        command.Parameters.AddWithValue("@code_da", set_data.code_da)
                        command.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Else
                        ' The update sets only the date, type and flag columns. The name is
                        ' matched through the @w_name parameter, while the other keys are built
                        ' into the text the same way as in the lookup.
                        command.CommandText = " update p_av_karkard_khososiat set  sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, noe_karkard=@noe_karkard, estegrar=@estegrar, entegal=@entegal, anbashtgar=@anbashtgar, moavage=@moavage, sabt=@sabt, geyre_faal=@geyre_faal where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_karkard = @w_name and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                        command.Parameters.AddWithValue("@w_name", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))
                    End If

                    ' The parameters below are shared by the insert and update branches. Years are
                    ' stored as trimmed text and months as the converted index turned back to
                    ' text. For example, a month that converts to 7 is stored as "7".
                    command.Parameters.AddWithValue("@sale_sodor", Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_sodor", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@sale_ejra", Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_ejra", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)).ToString)
                    ' For karkard rows, cell 8 is stored as noe_karkard. The other three tables
                    ' store cell 8 as mabnaye_mohasebe instead.
                    command.Parameters.AddWithValue("@noe_karkard", Trim(DataGridView1.GetRow(i).Cells(8).Value.ToString))
                    ' For karkard rows the grid's flag cells are not read. All five flags are
                    ' written as 0, and sabt is set to 1.
                    command.Parameters.AddWithValue("@anbashtgar", 0)
                    command.Parameters.AddWithValue("@moavage", 0)
                    command.Parameters.AddWithValue("@entegal", 0)
                    command.Parameters.AddWithValue("@estegrar", 0)
                    command.Parameters.AddWithValue("@geyre_faal", 0)
                    command.Parameters.AddWithValue("@sabt", 1)


                    ' A SqlException on one row shows a message and leaves Save with the grid
                    ' still in edit mode. Other exception types leave Save immediately.
                    Try
                        command.ExecuteNonQuery()
                    Catch ex As SqlClient.SqlException
                        ' Rows written before the failing one keep their changes, because each row
                        ' ran as its own command. The message shows the item name together with
                        ' the server's error text.
                        Pmsgbox.ShowMessage(1, "ثبت آیتم " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString) & " انجام نشد" & vbCrLf & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try


                End If

            Next
        End If

        ' Index 1 writes to p_av_mazaya_khososiat. It is the only branch that copies the grid's
        ' flag cells 9 to 15 into the record.
        If Combobox_fensaro1.SelectedIndex = 1 Then
            For i = 0 To DataGridView1.RowCount - 1
                ' Setting the grid's Row to i before reading it happens in the blocks for index 1,
                ' 2 and 3. The index 0 loop does not do this.
                DataGridView1.Row = i


                ' This date filter is the same as for index 0, so only rows with full issue and
                ' execution dates are written.
                If Not Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()) = "" And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0 Then

                    Dim dt As New DataTable
                    ' The lookup matches on name_mazaya plus cell 19, the employment code and the
                    ' set_data codes. The selected columns are not used afterwards; only the row
                    ' count matters.
                    dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_mazaya_khososiat where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_mazaya = N'" & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString).Replace("'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    Dim command As New SqlClient.SqlCommand
                    command.Connection = ClsFunction.setcon()

                    If dt.Rows.Count < 1 Then
                        command.CommandText = "insert into p_av_mazaya_khososiat( name_mazaya, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, bime, maliat, bazneshastegi, anbashtgar, moavage_sale_jari, moavage_na_pazir, entegal, estegrar, sabt, geyre_faal,sal_etabar,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)values( @name_mazaya, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @bime, @maliat, @bazneshastegi, @anbashtgar, @moavage_sale_jari, @moavage_na_pazir, @entegal, @estegrar, @sabt, @geyre_faal,@sal_etabar,@mah_etabar    ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' The new code_makhfi comes from max_code_makhfi_khososiatmazaya, keyed on
                        ' the trimmed item name.
                        command.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiatmazaya(Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)))
                        command.Parameters.AddWithValue("@name_mazaya", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))
                        command.Parameters.AddWithValue("@code_estekhdam", Val(te1.Text))
                        command.Parameters.AddWithValue("@code_a", set_data.code_a)
                        command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        command.Parameters.AddWithValue("@code_b", set_data.code_b)
                        command.Parameters.AddWithValue("@code_da", set_data.code_da)
                        command.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Else
                        ' The update rewrites every non-key column, including sal_etabar and
                        ' mah_etabar, so clearing cells 6 and 7 in the grid clears them in the
                        ' database too.
                        command.CommandText = " update p_av_mazaya_khososiat set  sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, bime=@bime, maliat=@maliat, bazneshastegi=@bazneshastegi, anbashtgar=@anbashtgar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir, entegal=@entegal, estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar,mah_etabar=@mah_etabar where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_mazaya = @w_name and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                        command.Parameters.AddWithValue("@w_name", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))
                    End If

                    command.Parameters.AddWithValue("@sale_sodor", Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_sodor", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@sale_ejra", Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_ejra", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(DataGridView1.GetRow(i).Cells(8).Value.ToString))
                    ' Cells 9 to 15 are passed as raw cell values, without ToString or Val, so
                    ' whatever type the grid holds for each cell is handed to AddWithValue.
                    command.Parameters.AddWithValue("@bime", DataGridView1.GetRow(i).Cells(9).Value)
                    command.Parameters.AddWithValue("@maliat", DataGridView1.GetRow(i).Cells(10).Value)
                    command.Parameters.AddWithValue("@bazneshastegi", DataGridView1.GetRow(i).Cells(11).Value)
                    command.Parameters.AddWithValue("@anbashtgar", DataGridView1.GetRow(i).Cells(12).Value)
                    command.Parameters.AddWithValue("@moavage_sale_jari", DataGridView1.GetRow(i).Cells(13).Value)
                    command.Parameters.AddWithValue("@moavage_na_pazir", DataGridView1.GetRow(i).Cells(14).Value)
                    ' entegal and geyre_faal are fixed at 0 and sabt at 1 here, even though the
                    ' grid's cell 15 does supply estegrar for this table.
                    command.Parameters.AddWithValue("@entegal", 0)
                    command.Parameters.AddWithValue("@estegrar", DataGridView1.GetRow(i).Cells(15).Value)
                    command.Parameters.AddWithValue("@geyre_faal", 0)
                    command.Parameters.AddWithValue("@sabt", 1)

                    ' The optional date in cells 6 and 7 is stored only when the year is above
                    ' 1000 and the month is set; otherwise the year becomes "" and the month 0.
                    ' For example, 1402 with month 3 stores "1402" and "3". A blank year with
                    ' month 0 stores "" and 0.
                    If Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0 Then
                        command.Parameters.AddWithValue("@sal_etabar", Trim(DataGridView1.GetRow(i).Cells(6).Value.ToString))
                    Else
                        command.Parameters.AddWithValue("@sal_etabar", "")
                    End If

                    ' This condition matches the sal_etabar test above, so the year and month are
                    ' stored together or cleared together, never just one of them.
                    If Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0 Then

                        command.Parameters.AddWithValue("@mah_etabar", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)).ToString)
                    Else
                        command.Parameters.AddWithValue("@mah_etabar", 0)
                    End If

                    Try
                        ' The failure handling here is the same as for index 0: an SqlException
                        ' stops the loop after the message, and rows already written stay written.
                        command.ExecuteNonQuery()
                    Catch ex As SqlClient.SqlException
                        Pmsgbox.ShowMessage(1, "ثبت آیتم " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString) & " انجام نشد" & vbCrLf & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                End If

            Next
        End If

        ' Index 2 writes to p_av_kosorat_khososiat. No flag cells are read from the grid; maliat,
        ' estegrar, entegal, anbashtgar and both moavage columns are written as 0.
        If Combobox_fensaro1.SelectedIndex = 2 Then

            For i = 0 To DataGridView1.RowCount - 1
                DataGridView1.Row = i


                If Not Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()) = "" And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0 Then

                    Dim dt As New DataTable
                    ' The lookup matches on name_kosorat with the same keys as the other tables.
                    ' Only the row count decides between insert and update.
                    dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_kosorat_khososiat where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_kosorat = N'" & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString).Replace("'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    Dim command As New SqlClient.SqlCommand
                    command.Connection = ClsFunction.setcon()

                    If dt.Rows.Count < 1 Then
                        command.CommandText = "insert into p_av_kosorat_khososiat(name_kosorat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal,sal_etabar, moavage_sale_jari, moavage_na_pazir,mah_etabar    ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_kosorat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal,@sal_etabar, @moavage_sale_jari, @moavage_na_pazir,@mah_etabar ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' The new code_makhfi comes from max_code_makhfi_khososiatkosorat for the
                        ' item name, not from cell 19.
                        command.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiatkosorat(Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)))
                        command.Parameters.AddWithValue("@name_kosorat", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))
                        command.Parameters.AddWithValue("@code_estekhdam", Val(te1.Text))
                        command.Parameters.AddWithValue("@code_a", set_data.code_a)
                        command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        command.Parameters.AddWithValue("@code_b", set_data.code_b)
                        command.Parameters.AddWithValue("@code_da", set_data.code_da)
                        command.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Else
                        ' The update rewrites the dates, the basis, the zeroed flags and the
                        ' optional date fields. Any flag values set in the database by other means
                        ' are reset to 0 here.
                        command.CommandText = " update p_av_kosorat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar, moavage_sale_jari=@moavage_sale_jari, moavage_na_pazir=@moavage_na_pazir,mah_etabar=@mah_etabar where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_kosorat = @w_name and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                        command.Parameters.AddWithValue("@w_name", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))

                    End If

                    command.Parameters.AddWithValue("@sale_sodor", Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_sodor", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@sale_ejra", Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_ejra", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(DataGridView1.GetRow(i).Cells(8).Value.ToString))
                    command.Parameters.AddWithValue("@maliat", 0)
                    command.Parameters.AddWithValue("@estegrar", 0)
                    command.Parameters.AddWithValue("@entegal", 0)
                    command.Parameters.AddWithValue("@anbashtgar", 0)
                    command.Parameters.AddWithValue("@geyre_faal", 0)
                    command.Parameters.AddWithValue("@sabt", 1)
                    ' This is the same optional-date rule as for mazaya: cells 6 and 7 are stored
                    ' only as a complete pair with a year above 1000.
                    If Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0 Then
                        command.Parameters.AddWithValue("@sal_etabar", Trim(DataGridView1.GetRow(i).Cells(6).Value.ToString))
                    Else
                        command.Parameters.AddWithValue("@sal_etabar", "")
                    End If
                    command.Parameters.AddWithValue("@moavage_sale_jari", 0)
                    command.Parameters.AddWithValue("@moavage_na_pazir", 0)
                    If Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0 Then
                        command.Parameters.AddWithValue("@mah_etabar", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)).ToString)
                    Else
                        command.Parameters.AddWithValue("@mah_etabar", 0)
                    End If


                    Try
                        command.ExecuteNonQuery()
                    Catch ex As SqlClient.SqlException
                        Pmsgbox.ShowMessage(1, "ثبت آیتم " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString) & " انجام نشد" & vbCrLf & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try

                End If

            Next
        End If

        ' Index 3 writes to p_av_taahodat_khososiat. The column set and the zeroed flags are the
        ' same as for index 2; only the table and the name column differ.
        If Combobox_fensaro1.SelectedIndex = 3 Then

            For i = 0 To DataGridView1.RowCount - 1
                DataGridView1.Row = i


                If Not Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString()) = "" And Not Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString()) = "" And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)) > 0 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)) > 0 Then

                    Dim dt As New DataTable
                    ' The lookup matches on name_taahodat plus cell 19, the employment code and
                    ' the set_data codes.
                    dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra FROM p_av_taahodat_khososiat where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_taahodat = N'" & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString).Replace("'", "''") & "' and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                    Dim command As New SqlClient.SqlCommand
                    command.Connection = ClsFunction.setcon()

                    If dt.Rows.Count < 1 Then
                        command.CommandText = "insert into p_av_taahodat_khososiat(name_taahodat, code_estekhdam, code_makhfi, sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal,  estegrar, sabt, geyre_faal,sal_etabar, moavage_sale_jari, moavage_na_pazir,mah_etabar ,  code_a, code_sh, code_b, code_da, code_dy)values(@name_taahodat, @code_estekhdam, @code_makhfi, @sale_sodor, @mahe_sodor, @sale_ejra, @mahe_ejra, @mabnaye_mohasebe, @maliat, @anbashtgar, @entegal,  @estegrar, @sabt, @geyre_faal,@sal_etabar, @moavage_sale_jari, @moavage_na_pazir,@mah_etabar ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                        ' The new code_makhfi comes from max_code_makhfi_khososiattaahodat for the
                        ' trimmed item name.
                        command.Parameters.AddWithValue("@code_makhfi", max_code_makhfi_khososiattaahodat(Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString)))
                        command.Parameters.AddWithValue("@name_taahodat", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))
                        command.Parameters.AddWithValue("@code_estekhdam", Val(te1.Text))
                        command.Parameters.AddWithValue("@code_a", set_data.code_a)
                        command.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        command.Parameters.AddWithValue("@code_b", set_data.code_b)
                        command.Parameters.AddWithValue("@code_da", set_data.code_da)
                        command.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                    Else
                        command.CommandText = " update p_av_taahodat_khososiat set sale_sodor=@sale_sodor, mahe_sodor=@mahe_sodor, sale_ejra=@sale_ejra, mahe_ejra=@mahe_ejra, mabnaye_mohasebe=@mabnaye_mohasebe, maliat=@maliat, anbashtgar=@anbashtgar, entegal=@entegal,  estegrar=@estegrar, sabt=@sabt, geyre_faal=@geyre_faal,sal_etabar=@sal_etabar, moavage_sale_jari=@moavage_sale_jari,  moavage_na_pazir=@moavage_na_pazir ,mah_etabar=@mah_etabar where code_makhfi='" & Val(DataGridView1.GetRow(i).Cells(19).Value.ToString) & "' and name_taahodat = @w_name and code_estekhdam = '" & Val(te1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
                        command.Parameters.AddWithValue("@w_name", Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString))

                    End If

                    command.Parameters.AddWithValue("@sale_sodor", Trim(DataGridView1.GetRow(i).Cells(2).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_sodor", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(3).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@sale_ejra", Trim(DataGridView1.GetRow(i).Cells(4).Value.ToString))
                    command.Parameters.AddWithValue("@mahe_ejra", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(5).Value.ToString)).ToString)
                    command.Parameters.AddWithValue("@mabnaye_mohasebe", Trim(DataGridView1.GetRow(i).Cells(8).Value.ToString))
                    command.Parameters.AddWithValue("@maliat", 0)
                    command.Parameters.AddWithValue("@estegrar", 0)
                    command.Parameters.AddWithValue("@entegal", 0)
                    command.Parameters.AddWithValue("@anbashtgar", 0)
                    command.Parameters.AddWithValue("@geyre_faal", 0)
                    command.Parameters.AddWithValue("@sabt", 1)
                    ' This is the optional date pair again: with a blank or short year, or a zero
                    ' month, sal_etabar becomes "" and mah_etabar 0.
                    If Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0 Then
                        command.Parameters.AddWithValue("@sal_etabar", Trim(DataGridView1.GetRow(i).Cells(6).Value.ToString))
                    Else
                        command.Parameters.AddWithValue("@sal_etabar", "")
                    End If
                    command.Parameters.AddWithValue("@moavage_sale_jari", 0)
                    command.Parameters.AddWithValue("@moavage_na_pazir", 0)
                    If Val(DataGridView1.GetRow(i).Cells(6).Value.ToString) > 1000 And Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)) > 0 Then
                        command.Parameters.AddWithValue("@mah_etabar", Val(DateFunction.set_name_mahindex(DataGridView1.GetRow(i).Cells(7).Value.ToString)).ToString)
                    Else
                        command.Parameters.AddWithValue("@mah_etabar", 0)
                    End If


                    Try
                        ' If an SqlException occurs here, the final reload below is skipped, so
                        ' the grid keeps the user's unsaved edits and stays in edit mode.
                        command.ExecuteNonQuery()
                    Catch ex As SqlClient.SqlException
                        Pmsgbox.ShowMessage(1, "ثبت آیتم " & Trim(DataGridView1.GetRow(i).Cells(0).Value.ToString) & " انجام نشد" & vbCrLf & ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If

            Next
        End If


        ' The grid is reloaded so it shows what the database holds. After that, editing is
        ' locked again, Save is disabled, and the key
        ' columns 0, 1 and 16 become read-only.
        Dbshow()
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        Me.SaveToolStripButton.Enabled = False
        ' The Edit button, te1 and the combo are enabled again, so the user can pick another
        ' employment code or table and start a new edit.
        Me.EditToolStripButton.Enabled = True
        te1.Enabled = True
        Me.Combobox_fensaro1.Enabled = True
        DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
        DataGridView1.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit
        DataGridView1.RootTable.Columns(16).EditType = Janus.Windows.GridEX.EditType.NoEdit
    End Sub

End Class
