' Saves, edits and deletes rows of p_av_moarefi_vam keyed by name_vam, checking the form's inputs
' against that table, p_av_moarefi_kosorat and, when set_narmafzar.NoeMali is nonzero, hasab_kol
' through FunQry_mali. TextBox2.Tag holds the name of the record loaded into the form and
' TextBox2.Text the name being typed, so an empty Tag means a new record and a differing Tag means
' a rename. The sabt and flag columns act as an edit claim: edit_vam writes sabt 0 and flag 1,
' sabt_vam writes sabt 1 and flag 0, and set_sabt_vam reads them to pick which controls are
' enabled. Each action first checks its toolbar button, so the button states set by set_sabt_vam
' and set_sabt_edit_vam decide which actions can run. The dt field is shared and overwritten by
' most queries here.
Partial Public Class D_Frm_Av_Marefi_Vam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the insert or update runs without a SqlException; every validation
    ''' failure, a No answer or a handled error leaves the function returning its default False.
    ''' </summary>
    Private Function sabt_vam() As Boolean
        Dim res As Boolean = False
        Dim cmd_save As SqlClient.SqlCommand
        If SaveToolStripButton.Enabled = False Then Exit Function
        ' When the box is cleared but a record is loaded, the old name from Tag is put back, so an
        ' edit keeps its original name.
        If Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام وام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus() : Exit Function
        ElseIf Trim(TextBox2.Text) = "" And Trim(TextBox2.Tag) <> "" Then
            TextBox2.Text = Trim(TextBox2.Tag)
        End If
        If Trim(ComboBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نوع وام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox6.Focus() : Exit Function
        ElseIf set_narmafzar.NoeMali <> 0 And Trim(TextBoxX2.Text) = "" And Trim(TextBoxX3.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX3.Focus() : Exit Function
        ElseIf Trim(TextBoxX10.Text) = "" And Trim(TextBoxX9.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "کد سازمان فوق موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX9.Focus() : Exit Function
        End If
        dt = objDbfunctions.FunQry("SELECT name_vam FROM p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' The name's own row is exempt: Tag "A" with Text "A" passes even though row A exists; Tag
        ' "A" with Text "B" fails if B exists; with an empty Tag any match fails.
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام وام فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus() : Exit Function
        End If
        ' The name must also be absent from p_av_moarefi_kosorat, with no exemption for the loaded
        ' record.
        dt = objDbfunctions.FunQry("SELECT name_kosorat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام فوق در کسورات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus() : Exit Function
        End If
        If set_narmafzar.NoeMali <> 0 And Trim(TextBoxX2.Text) <> "" Then
            ' ShartCodeHesab is placed straight before "salmali", so it has to be empty or a
            ' condition ending in a connector for the SQL to parse; code_g, code_k, code_m and
            ' code_t are the same fields later saved on the row.
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & " and code_h='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus() : Exit Function
            End If
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Function
        ' Both checks run again after the modal question, because rows can change while the dialog
        ' waits for an answer.
        dt = objDbfunctions.FunQry("SELECT name_vam FROM p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If (Trim(TextBox2.Tag) <> Trim(TextBox2.Text) Or Trim(TextBox2.Tag) = "") And dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "نام وام فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus() : Exit Function
        End If
        If set_narmafzar.NoeMali <> 0 Then
            If Trim(TextBoxX2.Text) <> "" Then
                dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & set_data.id_salmali & " and code_h='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextBoxX3.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextBoxX3.Focus() : Exit Function
                End If
            End If
        End If
        ' Insert or update is chosen by looking up the old name in Tag, not the typed name. Tag
        ' "A" with an existing row A and Text "B" gives an update that renames A to B through
        ' @old_name_vam.
        dt = objDbfunctions.FunQry("SELECT name_vam FROM p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        cmd_save = New SqlClient.SqlCommand
        cmd_save.Connection = ClsFunction.setcon()

        If dt.Rows.Count < 1 Then 'Insert Command
            cmd_save.CommandText = "insert into p_av_moarefi_vam( name_vam, noe_vam, code_t, code_m, code_k, code_g, code_sazeman, sabt, flag, olaviat, parameter)values( @name_vam, @noe_vam, @code_t, @code_m, @code_k, @code_g, @code_sazeman, @sabt, @flag, @olaviat, @parameter)"
            ' Only inserts set parameter and olaviat: max_olaviat 7 gives parameter "vam7" and
            ' olaviat 7, and updates leave both columns as they were.
            cmd_save.Parameters.AddWithValue("@parameter", "vam" & max_olaviat.ToString)
            cmd_save.Parameters.AddWithValue("@olaviat", max_olaviat)
        Else 'Update command
            cmd_save.CommandText = " update p_av_moarefi_vam set noe_vam=@noe_vam,name_vam=@name_vam, code_t=@code_t, code_m=@code_m, code_k=@code_k, code_g=@code_g, code_sazeman=@code_sazeman, sabt=@sabt, flag=@flag where name_vam=@old_name_vam"
            cmd_save.Parameters.AddWithValue("@old_name_vam", Trim(TextBox2.Tag))
        End If
        ' These parameters serve both commands; SqlClient binds them by name, so the order in
        ' which they are added does not matter.
        cmd_save.Parameters.AddWithValue("@noe_vam", Trim(ComboBox6.Text))
        cmd_save.Parameters.AddWithValue("@name_vam", Trim(TextBox2.Text))
        cmd_save.Parameters.AddWithValue("@code_t", code_t)
        cmd_save.Parameters.AddWithValue("@code_m", code_m)
        cmd_save.Parameters.AddWithValue("@code_k", code_k)
        cmd_save.Parameters.AddWithValue("@code_g", code_g)
        ' Val returns 0 for empty or non-numeric text, which stores NULL; "12" stores 12.
        If Val(TextBoxX9.Text) = 0 Then
            cmd_save.Parameters.AddWithValue("@code_sazeman", DBNull.Value)
        Else
            cmd_save.Parameters.AddWithValue("@code_sazeman", Val(TextBoxX9.Text))
        End If
        ' Writing sabt 1 and flag 0 releases the claim that edit_vam set.
        cmd_save.Parameters.AddWithValue("@sabt", 1)
        cmd_save.Parameters.AddWithValue("@flag", 0)
        Try
            cmd_save.ExecuteNonQuery()
        Catch exep As SqlClient.SqlException
            ' The foreign-key failure is recognised by a substring of the server's message, so
            ' this branch depends on that exact wording. It then opens F1_Frm_Sazeman with
            ' frm_name set before returning False.
            If InStr(exep.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_av_moarefi_vam_p_sazeman'. The conflict occurred in database 'Fensaro'") <> 0 Then
                Pmsgbox.ShowMessage(1, "سازمان فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX9.Focus()
                F1_Frm_Sazeman.frm_name = "form_av_vam"
                F1_Frm_Sazeman.ShowDialog() : F1_Frm_Sazeman.Dispose()
                Exit Function
            End If
            Pmsgbox.ShowMessage(1, exep.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End Try
        ' Save is disabled and the form reset only after the command has succeeded.
        SaveToolStripButton.Enabled = False
        res = True
        reset_vam()
        Return res
    End Function


    ''' <summary>
    ''' Returns False and shows an error when the name in Tag has rows in p_av_vam_khososiat;
    ''' otherwise returns True.
    ''' </summary>
    Private Function delete_chek() As Boolean
        Dim res As Boolean = False
        Dim dt As New DataTable
        Dim shart As String = ""
        shart = "SELECT name_vam FROM p_av_vam_khososiat where name_vam=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'"
        If shart <> "" Then
            dt = objDbfunctions.FunQry(shart, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمي باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        res = True
        Return res
    End Function

    ''' <summary>
    ''' Works on the name in Tag. The usage check runs both before and after the confirmation, so a
    ''' reference added while the dialog is open still blocks the delete.
    ''' </summary>
    Private Sub delete_vam()
        If deleteToolStripButton.Enabled = False Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT name_vam FROM p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "وام  " & Trim(TextBox2.Tag) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If delete_chek() = False Then Exit Sub
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            If delete_chek() = False Then Exit Sub
            Try
                ' Rows in p_vam_estekhdam_hesab with the same name are deleted next. Any exception
                ' from either statement shows the in-use message and skips reset_vam.
                objDbfunctions.FunQry("delete from p_av_moarefi_vam where name_vam=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
                objDbfunctions.FunQry("delete from p_vam_estekhdam_hesab where name_vam=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
                reset_vam()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Requires a typed name, an existing row for Tag and no use in p_av_vam_fardiA.
    ''' MyRecord.Edit_Enable is asked both before and after the confirmation.
    ''' </summary>
    Private Sub edit_vam()
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام وام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox2.Focus() : Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT name_vam FROM p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_vam() : Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT name_vam from p_av_vam_fardiA where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق در تخصیص وام استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If MyRecord.Edit_Enable("p_av_moarefi_vam", Trim(TextBox2.Tag), True) = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If MyRecord.Edit_Enable("p_av_moarefi_vam", Trim(TextBox2.Tag), True) = False Then Exit Sub
        ' flag True means another session already holds the record, so the edit stops without
        ' claiming it.
        dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
            End If
        End If
        ' Claims the record by setting sabt 0 and flag 1 before the controls switch to edit mode;
        ' sabt_vam later clears the claim.
        objDbfunctions.FunQry("update p_av_moarefi_vam set sabt='0',flag='1' where name_vam=N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
        set_sabt_edit_vam()
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode: save and delete are enabled and the name stays editable, but the type, TextBoxX9
    ''' and, when NoeMali is nonzero, the account code are locked.
    ''' </summary>
    Private Sub set_sabt_edit_vam()
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True
        ComboBox6.Enabled = False
        ' When NoeMali is zero, TextBoxX3 keeps whatever enabled state it already had.
        If set_narmafzar.NoeMali <> 0 Then TextBoxX3.Enabled = False
        TextBoxX9.Enabled = False
    End Sub
    ''' <summary>
    ''' Looks up by the typed name, not Tag, and picks one of three modes: a row with sabt or flag
    ''' True gives read-only view mode; a row with both False gives edit mode; no row gives
    ''' new-record mode.
    ''' </summary>
    Private Sub set_sabt_vam()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_av_moarefi_vam where name_vam =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox2.Enabled = False
                ComboBox6.Enabled = False
                TextBoxX3.Enabled = False
                TextBoxX9.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_vam()
            End If
        Else
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
            ComboBox6.Enabled = True
            ' The account code box is editable only when NoeMali is nonzero; TextBoxX9 stays
            ' disabled in every mode set here.
            If set_narmafzar.NoeMali <> 0 Then TextBoxX3.Enabled = True Else TextBoxX3.Enabled = False
            TextBoxX9.Enabled = False
        End If
    End Sub
End Class
