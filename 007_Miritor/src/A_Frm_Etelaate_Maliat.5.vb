' Validates the header of a tax table, stores it as a new p_jadvale_maliati row when needed, marks
' it open with flag 1 and then opens its rows in the A_Frm_jadvale_Peivast dialog. Every query is
' limited to the same five set_data codes (code_a, code_sh, code_b, code_da, code_dy). The key in
' TextboxX_chekadAll3 decides between the new and edit branches: empty means not yet stored.
' SaveToolStripButton.Enabled decides which checks apply and which follow-up routine runs after
' the dialog. The flag is set before the dialog opens and is cleared afterwards only when saving
' is disabled.
Imports System.Data.SqlClient
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Validates the tax table in a fixed order: row still present, issue date, effective date,
    ''' open flag, period start, effective date unused in the group, name, and tax group. It then
    ''' inserts the table if it is new, locks it, and opens its rows. Each failed check shows a
    ''' message, focuses the field concerned, and stops.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click


        ' The same table variable holds each query's result in turn, so each check reads only the
        ' rows of the query just before it.
        Dim dt_etelaate = New DataTable

        ' Declared here so the Catch clause further down can reuse this variable instead of
        ' declaring its own.
        Dim ex_etelaate As Exception

        ' Runs only when the grid has a selection, but the key comes from cell index 4 of
        ' CurrentRow, not from SelectedRows.
        If Me.DataGridView2.SelectedRows.Count > 0 Then
            dt_etelaate = objDbfunctions.FunQry("select  tarikh_ejra FROM p_jadvale_maliati where code_makhfi  = '" & Replace(Trim(Me.DataGridView2.CurrentRow.Cells(4).Value.ToString()), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' No matching row means the table shown in the grid no longer exists. The form is
            ' reset and the handler stops before any field is checked.
            If (dt_etelaate.Rows.Count < 1) Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_jadvale_maliati()
                Exit Sub
            End If
        End If
        ' The Shamsi issue date is converted to Gregorian first. If IsDate rejects the converted
        ' text, the entry is treated as malformed and nothing else runs.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(Me.TextboxX_chekadAll27.Text))) = False Then

            Pmsgbox.ShowMessage(1, "لطفا تاریخ صدور را صحیح وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextboxX_chekadAll27.SelectAll()
            Me.TextboxX_chekadAll27.Focus()

        ElseIf Trim(Me.TextboxX_chekadAll27.Text) > MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day) Then

            ' Reached when the issue date is later than today's date, which is taken from
            ' dRemoteDate and converted to Shamsi. The two sides are compared as text, so they
            ' order correctly only when both use the same zero-padded year/month/day layout.
            Pmsgbox.ShowMessage(1, "تاریخ صدور از تاریخ روز بزرگتر می باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Me.TextboxX_chekadAll27.SelectAll()
            Me.TextboxX_chekadAll27.Focus()

        Else
            ' Looks for another table in the same tax group whose issue date is on or after the
            ' entered one. An empty key becomes 0 through Val, so for a new table the exclusion
            ' filters code_makhfi 0.
            dt_etelaate = objDbfunctions.FunQry("SELECT tarikh_sodor FROM p_jadvale_maliati where tarikh_sodor >=N'" & Replace(Trim(Me.TextboxX_chekadAll27.Text), "'", "''") & "'and code_gorohe_maliati='" & Val(Me.TextBoxX21.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_makhfi <> '" & Val(Me.TextboxX_chekadAll3.Text) & "'  ", ClsFunction.DataType.DataTable)
            ' This ordering rule applies only while SaveToolStripButton is enabled. Otherwise
            ' existing later tables do not block the dialog.
            If (dt_etelaate.Rows.Count > 0 And Me.SaveToolStripButton.Enabled = True) Then

                Pmsgbox.ShowMessage(1, "تاریخ صدور نمی تواند از تاریخ آخرین صدور کمتر یا مساوی  ثبت شود", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.TextboxX_chekadAll27.SelectAll()
                Me.TextboxX_chekadAll27.Focus()
            Else


                ' For an existing table whose effective-date box is empty, the stored tarikh_ejra
                ' is loaded first so the date check below has a value to test.
                If Me.TextboxX_chekadAll3.Text <> "" And Me.TextBoxX27.Text = "" Then
                    Me.TextBoxX27.Text = Trim(objDbfunctions.FunQry("select tarikh_ejra FROM p_jadvale_maliati where code_makhfi ='" & Replace(Trim(Me.TextboxX_chekadAll3.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.[string]).ToString())
                End If

                ' When DateFunction.controle_tarikh_system rejects the effective date, this
                ' handler only moves focus back to the box and does nothing more.
                If DateFunction.controle_tarikh_system(Trim(Me.TextBoxX27.Text), "اجرا") = False Then

                    Me.TextBoxX27.Focus()
                Else

                    ' Reads the open flag of the current table. For a new table the empty key
                    ' matches no row, so the lock test below is skipped.
                    dt_etelaate = objDbfunctions.FunQry("SELECT flag from p_jadvale_maliati where code_makhfi ='" & Replace(Trim(Me.TextboxX_chekadAll3.Text), "'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    ' A True flag means the table is already open elsewhere, and the handler
                    ' stops. The test runs only while TextboxX_chekadAll26 is enabled.
                    If (dt_etelaate.Rows.Count > 0 And Me.TextboxX_chekadAll26.Enabled = True) Then
                        If dt_etelaate.Rows(0).Item(0) = True Then
                            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Exit Sub
                        End If
                    End If

                    ' If the fiscal year row is missing, shoro stays empty. No string compares
                    ' less than an empty string, so the period-start check below then always
                    ' passes.
                    Dim shoro As String = ""
                    dt_etelaate = objDbfunctions.FunQry(" select shoro from sal_mali where code='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt_etelaate.Rows.Count > 0 Then
                        shoro = Trim(dt_etelaate.Rows(0).Item(0).ToString)
                    End If
                    ' This is a text comparison. For example, effective date 1401/12/29 against
                    ' shoro 1402/01/01 is smaller at the fourth character, so the date is
                    ' rejected, but only while saving is enabled.
                    If Trim(Me.TextBoxX27.Text) < shoro And Me.SaveToolStripButton.Enabled = True Then
                        Pmsgbox.ShowMessage(1, "تاریخ اجرا از تاریخ شروع دوره کوچکتر می باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Me.TextBoxX27.Focus()

                    Else


                        ' A new table checks every row in the group for the same effective date.
                        ' An existing table leaves itself out through code_makhfi <>, so re-saving
                        ' it does not count as a duplicate.
                        If Trim(Me.TextboxX_chekadAll3.Text) = "" Then
                            dt_etelaate = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where tarikh_ejra ='" & Replace(Trim(Me.TextBoxX27.Text), "'", "''") & "'  and code_gorohe_maliati='" & Val(Me.TextBoxX21.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                        Else
                            dt_etelaate = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where tarikh_ejra ='" & Replace(Trim(Me.TextBoxX27.Text), "'", "''") & "' and code_gorohe_maliati='" & Val(Me.TextBoxX21.Text) & "' and code_makhfi <> '" & Val(Me.TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                        End If

                        ' A duplicate effective date blocks the action only while
                        ' SaveToolStripButton is enabled. The name check still runs in both
                        ' states.
                        If dt_etelaate.Rows.Count > 0 And Me.SaveToolStripButton.Enabled = True Then
                            Pmsgbox.ShowMessage(1, "تاریخ اجرا مورد نظر قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Me.TextBoxX27.Focus()
                        ElseIf Trim(Me.TextBoxX22.Text) = "" Then
                            Pmsgbox.ShowMessage(1, "لطفا نام جدول را وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            Me.TextBoxX22.Focus()

                        Else
                            ' Name uniqueness covers all tax groups under the current set_data
                            ' codes, not just the selected group.
                            If Trim(Me.TextboxX_chekadAll3.Text) = "" Then
                                dt_etelaate = objDbfunctions.FunQry("SELECT name_jadval FROM p_jadvale_maliati where name_jadval =N'" & Replace(Trim(Me.TextBoxX22.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                            Else
                                dt_etelaate = objDbfunctions.FunQry("SELECT name_jadval FROM p_jadvale_maliati where name_jadval =N'" & Replace(Trim(Me.TextBoxX22.Text), "'", "''") & "' and code_makhfi <> '" & Val(Me.TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                            End If
                            ' Any matching name stops the action, whether saving is enabled or
                            ' not.
                            If dt_etelaate.Rows.Count > 0 Then
                                Pmsgbox.ShowMessage(1, "نام جدول مورد نظر قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Me.TextBoxX22.Focus()
                            Else
                                If dt_etelaate.Rows.Count > 1 And Trim(Me.TextboxX_chekadAll3.Text) = "" Then
                                    Pmsgbox.ShowMessage(1, "نام جدول مورد نظر قبلا ثبت شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    Me.TextBoxX22.Focus()
                                Else


                                    ' Val returns 0 for empty or non-numeric text, and stops at
                                    ' the first non-digit, so "abc" gives 0 and "12x" gives 12. A
                                    ' 0 counts as no group chosen.
                                    If Val(Me.TextBoxX21.Text) = 0 Then
                                        Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را انتخاب نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        Me.TextBoxX21.Focus()
                                    Else
                                        ' Confirms that the chosen group still exists in
                                        ' p_gorohe_maliati before anything is written.
                                        dt_etelaate = objDbfunctions.FunQry(" select code_gorohe_maliati from p_gorohe_maliati where code_gorohe_maliati='" & Val(Me.TextBoxX21.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                        If dt_etelaate.Rows.Count < 1 Then
                                            ' When TextBoxX26 holds text, the group is reported as
                                            ' deleted by another user. The group code is then
                                            ' cleared and F1_Frm_goroh_maliati opens modally with
                                            ' frm_name set. When TextBoxX26 is empty, the group is
                                            ' reported as not existing.
                                            If Trim(Me.TextBoxX26.Text) = "" = False Then
                                                Pmsgbox.ShowMessage(1, "گروه مالیاتی " & Val(Me.TextBoxX21.Text) & " توسط کاربر دیگری حذف شده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                Me.TextBoxX21.Clear()
                                                F1_Frm_goroh_maliati.frm_name = "Form_Etelaate_maliat"
                                                F1_Frm_goroh_maliati.ShowDialog()
                                                F1_Frm_goroh_maliati.Dispose()
                                            Else
                                                Pmsgbox.ShowMessage(1, "گروه مالیاتی " & Val(Me.TextBoxX21.Text) & " موجود نمی باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                            End If
                                            ' Both failure paths end here with focus on the group
                                            ' code. No row is inserted.
                                            Me.TextBoxX21.Focus()
                                        Else

                                            ' max_code starts as the current key, or 0 when the
                                            ' key is empty, and is replaced below for a new table.
                                            Dim max_code As Integer = Val(Me.TextboxX_chekadAll3.Text)


                                            ' No row for the current key means the table has not
                                            ' been stored yet, so it is inserted before its rows
                                            ' are opened.
                                            dt_etelaate = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where code_makhfi ='" & Val(Me.TextboxX_chekadAll3.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                                            If (dt_etelaate.Rows.Count < 1) Then
                                                ' Passes the issue year and month, read by position
                                                ' from a yyyy/mm/dd string, to
                                                ' MyRecord.in_Etelate_mahane. For example,
                                                ' 1402/05/10 gives 1402 and 5. A True result cancels
                                                ' the insert.
                                                If MyRecord.in_Etelate_mahane(0, Val(Mid(Me.TextboxX_chekadAll27.Text, 1, 4)), Val(Mid(Me.TextboxX_chekadAll27.Text, 6, 2)), True, "") = True Then
                                                    Me.TextboxX_chekadAll27.Focus()
                                                    Exit Sub
                                                End If
                                                ' A new table gets its key from max_code_makhfi for
                                                ' the current five codes. That key is written back
                                                ' to the form after the insert.
                                                If Trim(Me.TextboxX_chekadAll3.Text) = "" Then
                                                    max_code = max_code_makhfi(set_data.code_a, set_data.code_sh, set_data.code_b, set_data.code_da, set_data.code_dy)
                                                End If

                                                ' The insert uses parameters, so the entered text
                                                ' goes in as values. The row starts with sabt 0 and
                                                ' flag 1, which means it is already marked open when
                                                ' the dialog appears.
                                                Dim cmd As SqlCommand = New SqlCommand
                                                cmd.Connection = ClsFunction.setcon()
                                                cmd.CommandText = "insert into p_jadvale_maliati( tarikh_ejra, name_jadval, code_gorohe_maliati, sabt,code_makhfi,flag,tarikh_sodor ,  code_a, code_sh, code_b, code_da, code_dy)values(@tarikh_ejra,@name_jadval,@code_gorohe_maliati,@sabt,@code_makhfi,@flag,@tarikh_sodor ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                                                cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(Me.TextBoxX27.Text))
                                                cmd.Parameters.AddWithValue("@name_jadval", Trim(Me.TextBoxX22.Text))
                                                cmd.Parameters.AddWithValue("@code_gorohe_maliati", Val(Me.TextBoxX21.Text))
                                                cmd.Parameters.AddWithValue("@sabt", 0)
                                                cmd.Parameters.AddWithValue("@code_makhfi", max_code)
                                                cmd.Parameters.AddWithValue("@flag", 1)
                                                cmd.Parameters.AddWithValue("@tarikh_sodor", Trim(Me.TextboxX_chekadAll27.Text))
                                                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                                                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                                                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                                                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                                                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                                                ' If the insert fails, the database message is shown
                                                ' and the handler stops. The dialog is not opened
                                                ' and the key box keeps its old value.
                                                Try
                                                    cmd.ExecuteNonQuery()
                                                Catch ex_etelaate
                                                    Pmsgbox.ShowMessage(1, ex_etelaate.Message, "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                                    Exit Sub
                                                End Try
                                            End If

                                            ' Passes the effective year (the first four
                                            ' characters) and the table name to the rows dialog
                                            ' before it is shown.
                                            A_Frm_jadvale_Peivast.TextBoxX1.Text = Mid(Trim(Me.TextBoxX27.Text), 1, 4)
                                            A_Frm_jadvale_Peivast.TextBox5.Text = Trim(Me.TextBoxX22.Text)
                                            ' The Integer key goes back into the text box, so the
                                            ' update queries below and the follow-up routines use
                                            ' the new key.
                                            Me.TextboxX_chekadAll3.Text = max_code

                                            ' Also marks an existing table as open (flag 1), so an
                                            ' edit is seen as locked by the flag check in the same
                                            ' way as a new insert.
                                            objDbfunctions.FunQry("update p_jadvale_maliati set flag='1' where code_makhfi='" & Val(Me.TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


                                            ' ShowDialog blocks until the rows dialog closes.
                                            ' After Dispose, the next use of the default instance
                                            ' A_Frm_jadvale_Peivast creates a fresh form.
                                            A_Frm_jadvale_Peivast.ShowDialog()
                                            A_Frm_jadvale_Peivast.Dispose()
                                            ' With saving disabled, the flag is reset to 0 and
                                            ' set_sabt_jadvale_maliati runs. With saving enabled
                                            ' and a key present, set_sabt_jadvale_edit_maliati
                                            ' runs instead, and the flag is not changed here.
                                            If Me.SaveToolStripButton.Enabled = False Then
                                                objDbfunctions.FunQry("update p_jadvale_maliati set flag='0' where code_makhfi='" & Val(Me.TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

                                                set_sabt_jadvale_maliati()
                                            ElseIf Me.TextboxX_chekadAll3.Text <> "" Then
                                                set_sabt_jadvale_edit_maliati()
                                            End If
                                            ' After a successful pass with saving enabled, focus
                                            ' moves to the navigator's Save button.
                                            If SaveToolStripButton.Enabled = True And Me.TextboxX_chekadAll3.Text <> "" Then

                                                Me.ActiveControl = Me.BindingNavigator1
                                                Me.SaveToolStripButton.Select()
                                            End If

                                        End If

                                    End If
                                End If
                            End If
                        End If

                    End If
                End If
            End If
        End If

    End Sub

End Class
