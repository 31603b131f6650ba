' Deletes a personnel record and its dependent rows, or opens it for editing under a per-user
' lock. The record is identified by the code typed in TextBox1 together with the five scope codes
' in set_data (code_a, code_sh, code_b, code_da, code_dy). delete_p checks that the record exists,
' then calls delet_chek before and after the confirmation dialog, and finally removes rows from
' the main table and each related table. edit_p checks FrmFlagShow for another user holding the
' same record, asks for confirmation and checks again, then writes its own FrmFlag row and calls
' set_sabt_edit_p. Both methods reuse the shared dt table for their lookups.
Imports CHekad_ClassConection.ClsDatabase
Imports system.io
Partial Public Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These toolbar buttons also act as mode flags. delete_p and edit_p return at once when their
    ''' own button is disabled, and set_sabt_edit_p changes which buttons are enabled.
    ''' </summary>
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents editToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextboxX_chekadAll1 As fensaro.TextboxX_chekadAll

    ''' <summary>
    ''' Returns True only when no row in p_Ev_Ahkam_Moshakhasat refers to the current code and
    ''' scope. When such a row is found, it shows an error and returns False.
    ''' </summary>
    Private Function delet_chek() As Boolean
        ' The result is set to False first, so the early Exit Function returns False. Execution
        ' reaches the True assignment at the end only when the lookup finds no rows.
        delet_chek = False
        ' A local table is used here, so this check does not overwrite the shared dt that delete_p
        ' has just filled.
        Dim dt_2 As New DataTable
        Dim strselect As String
        strselect = ""
        ' Single quotes in the typed code are doubled before it is placed inside the N'...'
        ' literal. For example, O'Neil becomes O''Neil. The set_data codes are inserted as they
        ' are.
        strselect = "SELECT code_p FROM p_Ev_Ahkam_Moshakhasat where code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        If strselect <> "" Then
            dt_2 = objDbfunctions.FunQry(strselect, ClsFunction.DataType.DataTable)
            ' Any matching row, even one, blocks the delete.
            If dt_2.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Function
            End If
        End If
        delet_chek = True
    End Function
    ''' <summary>
    ''' Deletes the record for the code in TextBox1 within the current scope. The steps are: button
    ''' guard, empty-code check, existence check, usage check, confirmation, a second usage check,
    ''' then the deletes.
    ''' </summary>
    Private Sub delete_p()
        ' Ensures the delete logic runs only while the delete button is enabled, whatever
        ' triggered the call.
        If Me.deleteToolStripButton.Enabled = False Then Exit Sub
        ' Trim means a code made only of spaces counts as empty and puts focus back on the code
        ' box.
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد پرسنلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBox1.Focus()
            Exit Sub
        End If
        ' The existence lookup uses the same filter as the deletes below. If it finds no row, the
        ' method stops before asking anything.
        dt = objDbfunctions.FunQry("SELECT code_p FROM p_etlate_persnel where code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' This first usage check rejects a blocked record before the user is asked to confirm.
        If delet_chek() = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' The usage check is repeated after the dialog closes. The delete therefore depends on the
        ' table contents at the moment of deletion, not on what they were before the user
        ' answered.
        If delet_chek() = False Then Exit Sub
        Try
            ' The main personnel row is removed first, then each related table with the same code
            ' and scope filter. The statements run one after another. If any of them throws, the
            ' remaining deletes and reset_p are skipped, and the catch block shows its message.
            objDbfunctions.FunQry("delete from p_etlate_persnel where code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_Ep_sayer where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_famil where   code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_tahsilat where   code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_adres where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_maliat where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from  p_ep_bank where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_sabege where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_bime_darmani where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_bime_Ejtemai where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_bime_sarbarg where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_ep_hasab where     code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from P_zamayem where     code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Removes this user's lock row for this form and code. The code is compared
            ' numerically through Val, so "0123" matches 123 and "12a" matches 12. salmali is
            ' fixed at '0', the same value edit_p writes when it takes the lock.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            'Delet Ghanon_dehyari
            objDbfunctions.FunQry(" delete from  p_etlate_persnelDeh where    code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' These two deletes compare code_p with a plain '...' literal instead of N'...'.
            objDbfunctions.FunQry("  delete from p_ep_hasab_kosorat  where code_p ='" & Trim(TextBox1.Text).Replace("'", "''") & "'  and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("  delete from p_ep_hasab_mazaya  where code_p ='" & Trim(TextBox1.Text).Replace("'", "''") & "'  and  code_a='" & set_data.code_a & "'  and  code_sh='" & set_data.code_sh & "' and  code_b='" & set_data.code_b & "' and  code_da='" & set_data.code_da & "' and  code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' Runs only after every delete above has succeeded.
            reset_p()
        Catch ex As Exception
            ' Any exception from the delete sequence is reported with the same text as the in-use
            ' error from delet_chek.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End Try

    End Sub
    ''' <summary>
    ''' Switches an existing record into edit mode after confirming that no other user holds it.
    ''' </summary>
    Private Sub edit_p()
        If Me.editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد پرسنلی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            TextBox1.Focus()
            Exit Sub
        End If
        ' The record must exist in p_etlate_persnel within the current scope before a lock is
        ' considered.
        dt = objDbfunctions.FunQry("SELECT code_p FROM p_etlate_persnel where code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' Looks for lock entries on the same form, code and scope that belong to a different user
        ' (CodeKarbar <> code_karbar). Entries held by the current user do not block editing.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Only the first matching row's NameKarbar is shown, even if several users hold
            ' entries.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        ' Answering No leaves the database untouched. No lock is written and the record's flags
        ' stay as they were.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = System.Windows.Forms.DialogResult.No Then Exit Sub

        ' The lock lookup is repeated after the dialog, because another user may have opened the
        ' record while this user was deciding.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextBox1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        Else
            ' Records this user as holder of the record. The code is stored as Val(TextBox1.Text),
            ' matching the numeric comparison that delete_p uses to remove the lock.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(TextBox1.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
            ' Sets sabt to '0' and flag to '1' on the main row once the lock row has been written.
            objDbfunctions.FunQry("update p_etlate_persnel set sabt='0',flag='1' where code_p=N'" & Trim(TextBox1.Text).Replace("'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The form enters edit mode only after both database writes above have been issued.
            set_sabt_edit_p()
            ' Focus moves to the first editable field, since TextBox1 becomes disabled in edit
            ' mode.
            TextBox2.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Puts the form into edit mode. Save and delete stay available, while edit and new are
    ''' disabled, so edit_p cannot run again until another method re-enables its button.
    ''' </summary>
    Private Sub set_sabt_edit_p()
        SaveToolStripButton.Enabled = True : deleteToolStripButton.Enabled = True : editToolStripButton.Enabled = False : NewToolStripButton.Enabled = False
        ' TextBox1 is disabled so the code cannot change while the lock row and the pending save
        ' refer to it. All other data-entry controls are enabled.
        TextBox1.Enabled = False : TextBox2.Enabled = True : TextboxX_chekadAll1.Enabled = True : TextboxX_chekadAll2.Enabled = True : TextBox3.Enabled = True : TextBox4.Enabled = True : TextBox5.Enabled = True : TextBox6.Enabled = True : TextBox7.Enabled = True : TextBox8.Enabled = True : TextBox9.Enabled = True : TextBox10.Enabled = True : TextBox11.Enabled = True : TextBoxX2.Enabled = True : TextBoxX1.Enabled = True : ComboBox1.Enabled = True : ComboBox2.Enabled = True : Me.CheckBox8.Enabled = True : Me.ButtonX3.Enabled = True : Me.ButtonX4.Enabled = True
        ' ToolStripButton1 and ToolStripButton4 are turned off for as long as edit mode lasts.
        ToolStripButton1.Enabled = False : ToolStripButton4.Enabled = False

    End Sub


End Class
