' Checks a form's entries for a per-employee obligation record before it is saved. The checks run
' in a fixed order, and the first one that fails shows an error message, usually moves focus to
' the field at fault, and makes the function return False. The checks cover required fields,
' four-digit years, and the order of the issue, execution and validity dates. Against the
' database, they look for duplicate issue dates, earlier records, salary rows already stored, and
' whether the employee still exists. Every query is scoped by the current row of DataGridView3 and
' the five set_data codes.
Imports DevComponents.DotNetBar

Imports fensaro

Imports combobox_fensaro


Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

#Region "sabt_erore khososiat"
    ''' <summary>
    ''' Returns True only when every check passes. The caller should save only on True.
    ''' DataGridView3 must have a current row, because most checks read the employee code from its
    ''' first cell.
    ''' </summary>
    Private Function sabt_khososiat_erore() As Boolean

 
        ' Setting the result to False first means every Exit Function below returns False without
        ' setting it again.
        sabt_khososiat_erore = False

        ' When editing a stored record with a blank issue year, this reloads the stored year
        ' first, so the year checks below see a value. TextBoxX_fensaroAll1 and
        ' TextboxX_chekadAll1 are the same control, because VB names ignore case.
        If TextBoxX_fensaroAll1.Text <> "" And Trim(TextBoxX1.Text) = "" Then TextBoxX1.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_taahodat_khososiat where code_makhfi='" & Val(TextBoxX_fensaroAll1.Text) & "' and name_taahodat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.string).ToString)

        ' Reused as the result table for each of the database checks that follow.
        Dim dt1 As New DataTable

        ' ۱_ آیا تعهدات انتخاب شده ؟

        If Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تعهدات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            ' Switches to the tab that holds the obligation field, so the user can see what is
            ' missing.
            TabControl2.SelectedTab = TabItem1
            Exit Function
        End If
        ' ۲_ آیا شماره حساب انتخاب شده؟


        If Trim(TextBoxX3.Text) = "" And Ch1.Checked = False Then
            ' An account code is required only while Ch1 is unchecked.
            Pmsgbox.ShowMessage(1, "کد حساب انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            Exit Function
        End If

        '3_ آیا سال صدور حتما 4 رقمی وارد شده است

        If Len(Trim(TextBoxX1.Text)) < 4 Or Val(TextBoxX1.Text) < 1000 Then
            ' Rejects a trimmed year shorter than four characters, or one whose numeric value is
            ' below 1000. For example, "0999" passes the length test, but Val gives 999, so it is
            ' rejected.
            Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            TextBoxX1.Focus()
            Exit Function
        End If

        '4- آیا ماه صدور انتخاب شده است همان ماه ؟

        If ComboBox1.SelectedItem Is Nothing Then
            ' Months are taken as SelectedIndex + 1 throughout, so the first list item is month 1.
            Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            ComboBox1.Focus()
            Exit Function

        End If

        ' 4-5  آیا اطلاعات حقوقی برای پرسنل انتخاب شده وارد شده است یا خیر
        If TextBoxX1.Enabled = True Then
            ' These checks run only while the issue year can be edited. A True result from
            ' in_Etelate_mahane for this employee, year and month stops validation.
            If in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex + 1), True, "") Then Exit Function
            ' In a single-line If, the statements joined by colons all belong to the Then branch,
            ' so focus moves and the function exits only when the date check fails.
            If controle_tarikh_rooz((Val(TextBoxX1.Text)), (Val(ComboBox1.SelectedIndex) + 1), "صدور", "<=now") = False Then TextBoxX1.Focus() : Exit Function

        End If

        ' 5_ آیا برای تاریخ های انتخابی قبل از آخرین تاریخ حقوق ثبت شده و خصوصیات مربوط به این تاریخ دیگر قابل ثبت و یا اصلاح نیست
        If TextboxX_chekadAll3.Text.Trim <> "" And TextBoxX1.Enabled = False Then
            ' Runs when a validity year is given and the issue year is locked.
            Dim dt_6 As New DataTable
            ' The union returns monthly-info rows marked sabt='1' and salary-calculation rows for
            ' this employee that fall after the validity year and month. Only the row count is
            ' used. For example, with validity 1400 and the sixth month, a row for 1401 or for
            ' 1400 month 7 blocks the save.
            dt_6 = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1'  and ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Combobox_fensaro1.SelectedIndex + 1 & "'))    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    union  SELECT  magdar,'0' as a  from p_M_Mohasebe_Hogog  where    ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Combobox_fensaro1.SelectedIndex + 1 & "'))   and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt_6.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                TextBoxX11.Focus()
                Exit Function

            End If
        End If

        ' 5_ آیا سال اجرا حتما 4 رقمی است

        If Len(Trim(TextBoxX11.Text)) < 4 Or Val(TextBoxX11.Text) < 1000 Then
            ' Same four-digit rule as the issue year, applied to the execution year.
            Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            TextBoxX11.Focus()
            Exit Function
        End If

        '6_ آیا ماه اجرا انتخاب شده

        If ComboBox7.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            ComboBox7.Focus()
            Exit Function
        End If

        ' 7_ آیا تاریخ اجرا بزرگتر یا مساوی تاریخ راه اندازی سیستم است؟

        If sal_system > Val(TextBoxX11.Text) Or (sal_system = Val(TextBoxX11.Text) And mah_system > Val(ComboBox7.SelectedIndex + 1)) Then
            ' Compares the year first, then the month within the same year. With a start of 1398
            ' month 7, an execution of 1398 month 5 is rejected, while 1399 with any month passes.
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            TextBoxX11.Focus()
            Exit Function
        End If
        ' 10_ آیا مبنای محاسبه انتخاب شده است

        If ComboBox8.SelectedItem Is Nothing And ComboBox8.Enabled = True Then
            ' The calculation basis is required only while ComboBox8 is enabled.
            Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            ComboBox8.Focus()
            Exit Function
        End If


        If Trim(TextBoxX_fensaroAll1.Text) = "" Then
            ' For a new record, any stored row with the same issue month and year, obligation and
            ' employee counts as a duplicate. The obligation name is sent as a Unicode literal
            ' with its quotes doubled, and numbers pass through Val.
            dt1 = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_taahodat_khososiat where mahe_sodor ='" & Val(ComboBox1.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX1.Text) & "' and name_taahodat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        Else
            ' When editing, the record's own code_makhfi is excluded, so it does not collide with
            ' itself.
            dt1 = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_taahodat_khososiat where mahe_sodor ='" & Val(ComboBox1.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX1.Text) & "' and name_taahodat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and  code_makhfi <> '" & Val(TextBoxX_fensaroAll1.Text) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If

        If dt1.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            TextBoxX1.Focus()
            Exit Function
        End If

        ' 11_ بررسی بیشترین تاریخ صدور و مقایسه آن با تاریخ حاضر

        If Val(TextBoxX_fensaroAll1.Text) < 1 Then
            ' For a new record, fetches the latest stored issue date of this obligation and
            ' employee, sorted by year, then month, both descending.
            dt1 = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_taahodat_khososiat where name_taahodat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
        Else
            ' When editing, only records with a code_makhfi below the current one are considered.
            dt1 = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor  FROM  p_av_taahodat_khososiat where  code_makhfi<'" & Val(TextBoxX_fensaroAll1.Text) & "' and name_taahodat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)

        End If

        If dt1.Rows.Count > 0 Then
            ' Rejects an issue date before that latest one. With a stored 1400 month 8, entering
            ' 1400 month 6 fails, while 1400 month 8 or 1401 month 1 passes this test.
            If (Val(dt1.Rows(0).Item(0).ToString) > Val(TextBoxX1.Text) Or (Val(dt1.Rows(0).Item(0).ToString) = Val(TextBoxX1.Text) And (Val(dt1.Rows(0).Item(1).ToString) > Val(ComboBox1.SelectedIndex + 1)))) Then
                Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                TextBoxX1.Focus()
                Exit Function
            End If
        End If
        '12_ آیا تاریخ اعتبار 4 رقمی است

        If (Val(TextboxX_chekadAll3.Text) < 1000 And Combobox_fensaro1.SelectedItem <> Nothing) Or (Val(TextboxX_chekadAll3.Text) > 1000 And Combobox_fensaro1.SelectedItem = Nothing) Or (Len(Trim(TextboxX_chekadAll3.Text)) > 0 And Val(Trim(TextboxX_chekadAll3.Text)) < 1000) Then


            ' The validity year and month must be given together, and a non-blank year must be at
            ' least 1000. A blank year with no month selected passes, so validity is optional.
            Pmsgbox.ShowMessage(1, "لطفا سال و ماه اعتبار را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
            TextboxX_chekadAll3.Focus()
            Exit Function

        End If

        '13_ آیا تاریخ اعتبار کوچکتر از تاریخ اجرا وارد شده است؟

        If Val(TextboxX_chekadAll3.Text) > 1000 Then

            ' Runs only when a validity year is given. The validity date may not precede the
            ' execution date: with execution 1400 month 7, validity 1400 month 5 is rejected,
            ' while 1400 month 7 passes.
            If Val(TextBoxX11.Text) > Val(TextboxX_chekadAll3.Text) Or (Val(TextboxX_chekadAll3.Text) = Val(TextBoxX11.Text) And Val(ComboBox7.SelectedIndex + 1) > Val(Combobox_fensaro1.SelectedIndex + 1)) Then

                Pmsgbox.ShowMessage(1, "تاریخ اعتبار نمی تواند از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                TextBoxX11.Focus()
                Exit Function
            End If
        End If

        '8_ آیا محاسبات برای پرسنل وارد شده

        If ComboBox6.SelectedIndex = 1 Then
            ' When ComboBox6 has its second item selected, at least one calculation row must exist
            ' for this record's code, employee and obligation.
            dt1 = objDbfunctions.FunQry("select code_khososiat from p_avtaahodat_mohasebat where code_khososiat='" & Val(TextboxX_chekadAll1.Text) & "' and code_estekhdam='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and name_taahodat=N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            ' A blank code fails even before the row count is considered.
            If Trim(TextboxX_chekadAll1.Text) = "" Or dt1.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا محاسبات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle))
                ButtonX1.Focus()
                Exit Function
            End If
        End If

        ' بررسی کد استخدام
        dt1 = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Checks again that the employee still exists, since the message says another user may
        ' have deleted it since the grid was loaded.
        If dt1.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, CType(0, MsgBoxStyle)) : Exit Function


        ' Reached only after every check above has passed.
        sabt_khososiat_erore = True

    End Function

#End Region

End Class
