' Validates the entry form before saving by running one ordered chain of checks over its text
' boxes, combo boxes and the current row of DataGridView3, and it can refill the issue year first.
' On the first failed check it shows an error through Pmsgbox, usually moves focus to the control
' at fault, and returns False. The database lookups query p_av_kosorat_khososiat,
' p_Ev_Etelaate_Mahane, p_M_Mohasebe_Hogog, p_avkosorat_mohasebat and p_estekhdam. Every one is
' scoped by the shared code_a, code_sh, code_b, code_da and code_dy values and by cell 0 of
' DataGridView3.CurrentRow, so a current row must exist.
Imports Fensaro
Imports Fensaro.My
Imports Miritor.MyRecord
Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when every check passes and the row in p_estekhdam still exists; every
    ''' other path returns False.
    ''' </summary>
    Private Function sabt_khososiat_erore() As Boolean

        ' Setting the result at the start makes each message branch and each Exit Function return
        ' False without assigning it again.
        sabt_khososiat_erore = False
        ' When TextboxX_chekadAll1 holds a code_makhfi key and the issue year is blank, the year
        ' is reloaded from the stored sale_sodor of that record, so the year checks below test the
        ' saved value.
        If TextboxX_chekadAll1.Text <> "" And Trim(TextBoxX1.Text) = "" Then
            TextBoxX1.Text = Trim(objDbfunctions.FunQry("select sale_sodor FROM p_av_kosorat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.string).ToString)
        End If
        ' dttable1 is reused for several lookups in turn, and each assignment replaces the
        ' previous result.
        Dim dttable1 As New DataTable
        ' The ElseIf chain stops at the first failure, so only one message appears per call.
        If Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کسورات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TabControl2.SelectedTab = TabItem1
        ElseIf Trim(TextBoxX3.Text) = "" And Trim(TextBoxX10.Text) = "" And code_kosorat <> 9 And Ch1.Checked = False Then
            Pmsgbox.ShowMessage(1, "کد حساب یا کد سازمان مربوطه انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        ElseIf Len(Trim(TextBoxX1.Text)) < 4 Or Val(TextBoxX1.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX1.Focus()
        ElseIf ComboBox1.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox1.Focus()
        ElseIf Not controle_tarikh_rooz(Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex) + 1, "صدور", "<=now") Then
            TextBoxX1.Focus()

        ElseIf Len(Trim(TextBoxX11.Text)) < 4 Or Val(TextBoxX11.Text) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()
        ElseIf ComboBox7.SelectedItem Is Nothing Then
            Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox7.Focus()
        ElseIf sal_system > Val(TextBoxX11.Text) Or (sal_system = Val(TextBoxX11.Text) And mah_system > Val(ComboBox7.SelectedIndex + 1)) Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرا نمی تواند کوچکتر از تاریخ راه اندازی سیستم باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX11.Focus()

        ElseIf (Val(TextboxX_chekadAll3.Text) < 1000 And Combobox_fensaro1.SelectedItem <> Nothing) Or (Val(TextboxX_chekadAll3.Text) > 1000 And Combobox_fensaro1.SelectedItem = Nothing) Or Len(Trim(TextboxX_chekadAll3.Text)) > 0 And Val(Trim(TextboxX_chekadAll3.Text)) < 1000 Then
            Pmsgbox.ShowMessage(1, "لطفا سال و ماه اعتبار را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
        Else
            ' The year box was already checked above, so this block runs only when a full validity
            ' year has been entered.
            If Val(TextboxX_chekadAll3.Text) > 1000 Then
                ' And binds tighter than Or, so the test rejects a later execution year, or the
                ' same year with a later execution month. Execution 1402 month 7 against validity
                ' 1402 month 6 is rejected.
                If Val(TextBoxX11.Text) > Val(TextboxX_chekadAll3.Text) Or Val(TextboxX_chekadAll3.Text) = Val(TextBoxX11.Text) And (Val(ComboBox7.SelectedIndex + 1) > Val(Combobox_fensaro1.SelectedIndex + 1)) Then
                    Pmsgbox.ShowMessage(1, "تاریخ اعتبار نمی تواند از تاریخ اجرا کوچکتر باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX11.Focus()
                    Exit Function
                End If
            End If

            ' The calculation-basis combo is required only while it is enabled.
            If ComboBox8.SelectedItem Is Nothing And ComboBox8.Enabled = True Then
                Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox8.Focus()
            Else

                ' AndAlso skips in_Etelate_mahane when the issue year box is disabled. A True
                ' result from that call stops validation and returns False.
                If TextBoxX1.Enabled = True AndAlso in_Etelate_mahane(Val(DataGridView3.CurrentRow.Cells(0).Value.ToString), Val(TextBoxX1.Text), Val(ComboBox1.SelectedIndex + 1), True, "") Then
                    Exit Function
                End If

                ' When the issue year is locked and a validity date is set, this block looks for
                ' records dated after the validity month.
                If Not TextboxX_chekadAll3.Text.Trim = "" And TextBoxX1.Enabled = False Then

                    Dim dt As New DataTable
                    ' Combines rows from p_Ev_Etelaate_Mahane that have sabt '1' with rows from
                    ' p_M_Mohasebe_Hogog, both dated after the validity year and month. The second
                    ' SELECT supplies magdar and a constant only so the UNION column counts match.
                    dt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari" & _
         " FROM p_Ev_Etelaate_Mahane where sabt='1' " & _
         " and  " & _
         "((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Combobox_fensaro1.SelectedIndex + 1 & "'))" & _
         "    and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & _
        "    union " & _
        " SELECT  magdar,'0' as a " & _
          " from p_M_Mohasebe_Hogog " & _
         " where " & _
          " " & _
        "  ((sal_jari>'" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' )or (sal_jari='" & TextboxX_chekadAll3.Text.Trim.Replace("'", "''") & "' and mah_jari>'" & Combobox_fensaro1.SelectedIndex + 1 & "'))" & _
        "   and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

                    ' Any matching row from either table blocks the save.
                    If dt.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "بعد از تاریخ اعتبار فوق حقوق ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX11.Focus()
                        Exit Function
                    End If
                End If

                ' Checks that no other record has the same issue year and month. When a
                ' code_makhfi key is present, that record itself is excluded so it does not count
                ' as a duplicate of itself.
                If Trim(TextboxX_chekadAll1.Text) = "" Then

                    dttable1 = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_kosorat_khososiat where mahe_sodor ='" & Val(ComboBox1.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                Else
                    dttable1 = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_kosorat_khososiat where mahe_sodor ='" & Val(ComboBox1.SelectedIndex + 1) & "' and sale_sodor = '" & Val(TextBoxX1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and  code_makhfi <> '" & Val(TextboxX_chekadAll1.Text) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                End If

                If dttable1.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "تاریخ صدور فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX1.Focus()
                    Exit Function
                End If

                ' Val of an empty box is 0, so a blank key takes this branch and compares against
                ' the latest record overall. Otherwise only records with a smaller code_makhfi are
                ' considered.
                If Val(TextboxX_chekadAll1.Text) < 1 Then
                    dttable1 = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor " & _
            " FROM  p_av_kosorat_khososiat" & _
            " where name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)
                Else
                    dttable1 = objDbfunctions.FunQry("SELECT  top 1 sale_sodor, mahe_sodor " & _
             " FROM  p_av_kosorat_khososiat" & _
             " where  code_makhfi<'" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   order by sale_sodor desc, mahe_sodor desc", ClsFunction.DataType.DataTable)

                End If

                If dttable1.Rows.Count > 0 Then

                    ' AndAlso binds tighter than Or, so the check rejects a new issue date earlier
                    ' than the latest one found. A latest date of 1401 month 8 against a new date
                    ' of 1401 month 6 fails, while a later year passes.
                    If Val(dttable1.Rows(0).Item(0).ToString) > Val(TextBoxX1.Text) Or Val(dttable1.Rows(0).Item(0).ToString) = Val(TextBoxX1.Text) AndAlso Val(dttable1.Rows(0).Item(1).ToString) > Val(ComboBox1.SelectedIndex + 1) Then
                        Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند کمتر از تاریخ صدور آخرین خصوصیت ثبت شده باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextBoxX1.Focus()
                        Exit Function
                    End If

                End If

                ' When ComboBox6 index 1 is selected, at least one p_avkosorat_mohasebat row must
                ' exist for this key.
                If ComboBox6.SelectedIndex = 1 Then
                    dttable1 = objDbfunctions.FunQry("select code_khososiat from p_avkosorat_mohasebat where code_khososiat='" & Val(TextboxX_chekadAll1.Text) & "' and code_estekhdam='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' and name_kosorat=N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                    ' A blank key also fails, because its query used a code_khososiat of 0. Focus
                    ' moves to ButtonX1.
                    If Trim(TextboxX_chekadAll1.Text) = "" Or dttable1.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, "لطفا محاسبات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        ButtonX1.Focus()

                        Exit Function
                    End If
                End If

                ' This last step rechecks that the row in p_estekhdam for the current grid row
                ' still exists under the same scoping codes.
                dttable1 = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

                ' When the row is gone, the message is shown and the function falls through,
                ' returning False.
                If dttable1.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else

                    Return True
                End If

            End If

        End If

    End Function

End Class
