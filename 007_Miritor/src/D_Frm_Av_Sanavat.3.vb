' Runs the create, edit, save and delete cycle for one Sanavat row in p_av_moarefi_Sanavat, using
' the Enabled state of the toolbar buttons as the form's mode. TextBox2.Tag holds the name as last
' saved and is the key for lookups, updates and deletes, while TextBox2.Text is the name being
' typed. edit_Sanavat sets the row to sabt 0 and flag 1 and opens the controls through
' set_sabt_edit_Sanavat. sabt_Sanavat validates the input, checks again after confirmation, then
' inserts or updates and writes sabt 1 and flag 0. set_sabt_Sanavat reads those two columns to
' choose which controls are enabled, and the key handlers move focus from name to type to account
' code.
Imports Miritor.ClsFunction
Partial Public Class D_Frm_Av_Sanavat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only after a row is written; every early exit leaves the result False. Checks
    ''' run in this order: name, type, duplicate name, account code, account existence. Each failure
    ''' shows an error and puts focus on the control at fault.
    ''' </summary>
    Private Function sabt_Sanavat() As Boolean
        Dim ans As Boolean = False
        ' A disabled Save button means the form is not in a savable mode, so the call does nothing
        ' and returns False.
        If SaveToolStripButton.Enabled = False Then Exit Function
        '*******چک کردن ای که تکست باکس خالی باشد
        If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) <> "" Then
            ' An empty name box falls back to the saved name in Tag instead of failing, so
            ' clearing the box while editing keeps the old name.
            TextBox2.Text = Trim(TextBox2.Tag)
        ElseIf Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا نام سنوات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        If Trim(ComboBox4.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا نوع سنوات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox4.Focus()
            Exit Function
        End If

        dt = objDbfunctions.FunQry("SELECT name_Sanavat FROM p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & _
                                                      "'", DataType.DataTable)
        ' The name counts as a duplicate only when it differs from the saved name or nothing has
        ' been saved yet. Example: Tag "A", Text "A", row found passes, because it is the record's
        ' own name. Tag "A", Text "B" with B already stored is rejected.
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "نام سنوات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        ' Account code fields are required only when NoeMali is nonzero; otherwise the code_*
        ' values are saved as they stand.
        If Trim(TextBoxX3.Text) = "" And NoeMali <> 0 Then
            Call Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Function
        End If
        ' A filled code box with an empty TextBoxX2 is treated as an account code that did not
        ' resolve.
        If Trim(TextBoxX2.Text) = "" And NoeMali <> 0 Then
            Call Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus()
            Exit Function
        End If
        If NoeMali <> 0 Then
            ' Confirms that hasab_kol still has the account for id_salmali with this code and the
            ' stored code_g, code_k, code_m and code_t. ShartCodeHesab is inserted verbatim before
            ' the salmali condition, so its text must form valid SQL with what follows.
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & _
              Replace(Trim(TextBoxX3.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Call Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
                                 MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
                Exit Function
            End If
        End If

        ' Answering No ends the call without writing anything.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function


        ' The duplicate-name and account checks run again after the dialog, so a change saved
        ' elsewhere while the dialog was open is still caught before the write.
        dt = objDbfunctions.FunQry("SELECT name_Sanavat FROM p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & _
                                   "'", DataType.DataTable)
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Call Pmsgbox.ShowMessage(1, "نام سنوات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Function
        End If

        If NoeMali <> 0 Then
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & _
              Replace(Trim(TextBoxX3.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Call Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
                                 MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus()
                Exit Function
            End If
        End If
        ' Chooses between insert and update by whether the saved name in Tag is still stored. With
        ' no row, a new row is inserted; otherwise the row under the old name is updated, which
        ' also allows renaming.
        dt = objDbfunctions.FunQry("SELECT name_Sanavat FROM p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & _
                                   "'", DataType.DataTable)
        Dim objCmd As New SqlClient.SqlCommand
        objCmd.Connection = setcon()
        If dt.Rows.Count < 1 Then
            objCmd.CommandText = "insert into p_av_moarefi_Sanavat" & _
            "(name_Sanavat, noe_Sanavat, code_t, code_m, code_k, code_g, sabt, flag,olaviat,parameter)" & _
            "values(@name_Sanavat, @noe_Sanavat, @code_t, @code_m, @code_k, @code_g, @sabt, @flag,@olaviat,@parameter)"
            ' Only new rows get an ordering value. Example: max_olaviat 5 gives @parameter
            ' "Sanavat5" and @olaviat 5.
            objCmd.Parameters.AddWithValue("@parameter", "Sanavat" & max_olaviat.ToString)
            objCmd.Parameters.AddWithValue("@olaviat", max_olaviat)
        Else
            ' The update leaves olaviat and parameter unchanged, so a rename keeps the row's
            ' position and parameter text.
            objCmd.CommandText = " update p_av_moarefi_Sanavat set name_Sanavat=@name_Sanavat, noe_Sanavat=@noe_Sanavat, code_t=@code_t, code_m=@code_m, code_k=@code_k, code_g=@code_g, sabt=@sabt, flag=@flag where name_Sanavat=@old_name"
            objCmd.Parameters.AddWithValue("@old_name", Trim(TextBox2.Tag))
        End If
        objCmd.Parameters.AddWithValue("@name_Sanavat", Trim(TextBox2.Text))
        objCmd.Parameters.AddWithValue("@noe_Sanavat", Trim(ComboBox4.Text))
        objCmd.Parameters.AddWithValue("@code_t", code_t)
        objCmd.Parameters.AddWithValue("@code_m", code_m)
        objCmd.Parameters.AddWithValue("@code_k", code_k)
        objCmd.Parameters.AddWithValue("@code_g", code_g)
        ' sabt 1 with flag 0 clears the edit marker set by edit_Sanavat, so set_sabt_Sanavat later
        ' shows the record as saved and read-only.
        objCmd.Parameters.AddWithValue("@sabt", 1)
        objCmd.Parameters.AddWithValue("@flag", 0)
        objCmd.ExecuteNonQuery()
        SaveToolStripButton.Enabled = False
        ' Tag takes the new name so that later edit and delete calls find the row after a rename.
        TextBox2.Tag = Trim(TextBox2.Text)
        TabControl2.SelectedTab = TabItem3
        ans = True
        Return ans
    End Function
    ''' <summary>
    ''' Deletes the row named by Tag, but only if that row still exists and the user confirms.
    ''' </summary>
    Private Sub delete_Sanavat()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT name_Sanavat FROM p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & _
                                   "'", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, "سنوات  " & Trim(TextBox2.Tag) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            Try
                ' Any exception from the delete is reported as the record being in use.
                ' reset_Sanavat runs only after a delete succeeds.
                objDbfunctions.FunQry("delete from p_av_moarefi_Sanavat where name_Sanavat=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", DataType.DataTable)
                Call reset_Sanavat()
            Catch ex As Exception
                Call Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
                   MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Enters edit mode only if the saved row still exists, is not flagged by another session and
    ''' passes MyRecord.Edit_Enable. If the row is gone, the form is reset.
    ''' </summary>
    Private Sub edit_Sanavat()
        If EditToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox2.Text) = "" Then
            Call Pmsgbox.ShowMessage(1, "لطفا نام سنوات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
              MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT name_Sanavat FROM p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & _
                                   "'", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Call Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
             MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Call reset_Sanavat()
            Exit Sub
        End If
        ' A true flag means another session has already opened this row for editing, so the edit
        ' is refused.
        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & _
                           "'", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            End If
        End If

        If MyRecord.Edit_Enable("p_av_moarefi_Sanavat", Trim(TextBox2.Tag), True) = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, _
          MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Edit_Enable and the flag check run again after the confirmation dialog, because another
        ' session could have opened the row while it waited.
        If MyRecord.Edit_Enable("p_av_moarefi_Sanavat", Trim(TextBox2.Tag), True) = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & _
                          "'", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Then
                Call Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
                  MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            End If
        End If
        ' sabt 0 with flag 1 marks the row as open for editing. That is the value that blocks
        ' other edit attempts until sabt_Sanavat writes flag 0.
        objDbfunctions.FunQry("update p_av_moarefi_Sanavat set sabt='0',flag='1' where name_Sanavat=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & _
                                      "'", DataType.DataTable)
        Call set_sabt_edit_Sanavat()
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Puts the form in edit mode. Edit and New are disabled, so only Save or Delete ends the
    ''' session.
    ''' </summary>
    Private Sub set_sabt_edit_Sanavat()
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True
        ' The type combo stays locked once the name appears in p_av_Sanavat_khososiat, so a type
        ' already referenced there cannot change.
        dt = objDbfunctions.FunQry("select name_Sanavat from p_av_Sanavat_khososiat where name_Sanavat = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'  ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ComboBox4.Enabled = True
        Else
            ComboBox4.Enabled = False
        End If
        ' TextBoxX3 is only switched on here, never off, so with NoeMali zero it keeps its earlier
        ' state.
        If NoeMali <> 0 Then
            TextBoxX3.Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Looks up by the typed name in Text rather than Tag, with three outcomes: a saved or flagged
    ''' row makes the form read-only, an unsaved and unflagged row opens edit mode, and no row opens
    ''' new-entry mode.
    ''' </summary>
    Private Sub set_sabt_Sanavat()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & _
                          "'", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Either column being true locks every input and leaves only Edit and New available.
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then
                TextBox2.Enabled = False
                ComboBox4.Enabled = False
                TextBoxX3.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                Call set_sabt_edit_Sanavat()
            End If
        Else
            ' No matching row means a new record: Save is enabled, Delete and Edit are not, and
            ' the account box follows NoeMali.
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
            ComboBox4.Enabled = True
            If NoeMali <> 0 Then
                TextBoxX3.Enabled = True
            Else
                TextBoxX3.Enabled = False
            End If
        End If
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        ' Enter or Down moves to the type combo when it is enabled, otherwise to ButtonX4. An
        ' empty name shows an error and keeps focus.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                If ComboBox4.Enabled = True Then
                    ' Handled is set only on the move to the combo, so the key does not reach the
                    ' control that gets focus.
                    e.Handled = True
                    ComboBox4.Focus()
                Else
                    ButtonX4.Focus()
                End If
            Else
                Call Pmsgbox.ShowMessage(1, "لطفا نام سنوات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
           MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If

        End If
    End Sub
    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        ' Enter or Left moves forward and Right moves back to the name box, following a
        ' right-to-left field order.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox4.Text) <> "" Then
                e.Handled = True
                If TextBoxX3.Enabled = True Then
                    TextBoxX3.Focus()
                    ' An empty account code opens the account picker as a modal dialog after
                    ' setting its active_form to this form's name. The picker is disposed as soon
                    ' as it closes.
                    If TextBoxX3.Text = "" Then
                        Form_entakhab_hasab_asli.active_form = "D_Frm_Av_Sanavat"
                        Form_entakhab_hasab_asli.ShowDialog()
                        Form_entakhab_hasab_asli.Dispose()
                    End If
                Else
                    ButtonX4.Focus()
                End If
            Else
                Call Pmsgbox.ShowMessage(1, "لطفا نوع سنوات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox4.Focus()
            End If

        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox2.Focus()
        End If
    End Sub
End Class
