' Manages a deduction definition on the form: delete, start an edit, and switch the form's buttons
' and input controls between new, read-only and editable modes. Each database statement finds the
' row by the deduction name and the five set_data codes, with single quotes in the name doubled
' for the SQL literal. Editing and deleting go through FrmFlag rows in the system database, where
' form name plus "_1" and the deduction name form a per-user lock. edit_kosorat writes that lock
' and then calls set_sabt_edit_kosorat, and set_sabt_kosorat calls the same method for a row that
' is neither sabt nor flag. The key handlers move focus among the fields and open lookup dialogs.
Imports System.Data.OleDb
Imports Janus.Windows
Imports Fensaro.Class_fensaro
Imports Miritor.D_Frm_Av_marefi_kosorat
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form


#Region "Frm_Code_Kosorat"
#End Region

#Region " Delete_kosorat "
    ''' <summary>
    ''' Runs only while the delete button is enabled; set_sabt_edit_kosorat and set_sabt_kosorat are
    ''' the code that switches that button.
    ''' </summary>
    Private Sub delete_kosorat()
        Dim cmd As String
        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If

        ' If Edit_Enable returns False the delete stops, but an exception in this check, such as
        ' one from DataGridView3 having no current row, is caught and the delete goes on.
        Try
            cmd = "p_av_kosorat_khososiat"
            ' The key is TextBoxX7, grid cell 0 and TextboxX_chekadAll1 joined by "~", for
            ' example "A~B~C".
            If MyRecord.Edit_Enable(cmd, Trim(TextBoxX7.Text) & "~" & Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "~" & Trim(TextboxX_chekadAll1.Text), True) = False Then
                Exit Sub
            End If
        Catch ex As Exception
        End Try

        ' The row is found by TextBox2.Tag, not by the text being typed, so renaming the field
        ' before deleting still targets the loaded record.
        dt = objDbfunctions.FunQry("SELECT name_kosorat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کسورات  " & Trim(TextBox2.Tag) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' delete_chek runs both before and after the confirmation dialog, so a change made while
        ' the dialog is open still stops the delete.
        If delete_chek() = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        If delete_chek() = False Then Exit Sub
        Try
            ' Deletes the definition, then its rows in p_kosorat_estekhdam_hesab, then this user's
            ' lock; no transaction is opened here, so an exception partway leaves the earlier
            ' deletes in place and shows the in-use error.
            objDbfunctions.FunQry("delete from p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

            objDbfunctions.FunQry("delete from p_kosorat_estekhdam_hesab where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

            ' Removes only the current user's lock row (CodeKarbar equal, salmali '0'), leaving
            ' any row of another user.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

            reset_kosorat()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
#End Region

#Region " Edit_kosorat "
    ''' <summary>
    ''' Starts an edit: checks that the record still exists, checks that no other user holds it,
    ''' asks for confirmation, then writes a lock and marks the row before unlocking the controls.
    ''' </summary>
    Private Sub edit_kosorat()

        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextBox2.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا نام کسورات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox2.Focus() : Exit Sub

        dt = objDbfunctions.FunQry("SELECT name_kosorat,olaviat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : reset_kosorat() : Exit Sub
        Else
            ' Val turns a blank or non-numeric olaviat into 0.
            olaviat_kosorat = Val(dt.Rows(0).Item(1).ToString)
        End If
        ' FrmFlagShow is read for rows of other users (CodeKarbar <>) on this record; the first
        ' one's NameKarbar is shown in the refusal.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The lock check is repeated after the confirmation dialog because another user can take
        ' the record while it is open.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Writes this user's lock row; delete_kosorat removes the same key.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_1',N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", DataType.DataTable)

        ' Marks the row sabt='0' and flag='1' in the business database.
        objDbfunctions.FunQry("update p_av_moarefi_kosorat set sabt='0',flag='1' where name_kosorat =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        set_sabt_edit_kosorat()
        TextBox2.Focus()
    End Sub
    ''' <summary>
    ''' Puts the form in edit mode and then takes back rights the record does not allow, so later
    ''' checks in the method override earlier ones.
    ''' </summary>
    Private Sub set_sabt_edit_kosorat()
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
        TextBox2.Enabled = True
        Ch1.Enabled = True
        ' A matching row in p_av_kosorat_khososiat locks CheckBx3 and ComboBox6; without one,
        ' ComboBox6 is editable only while CheckBx3 is unchecked.
        dt = objDbfunctions.FunQry("select name_kosorat,olaviat from p_av_kosorat_khososiat where name_kosorat=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            CheckBx3.Enabled = True
            If CheckBx3.Checked = True Then
                ComboBox6.Enabled = False
            Else
                ComboBox6.Enabled = True
            End If

        Else
            CheckBx3.Enabled = False
            ComboBox6.Enabled = False
        End If
        ' When Ch1 is checked, TextBoxX3 and TextBoxX9 keep whatever state they already had; only
        ' ButtonX8 is switched.
        If Ch1.Checked = False Then
            TextBoxX3.Enabled = True
            TextBoxX9.Enabled = True
            ButtonX8.Enabled = False
        Else
            ButtonX8.Enabled = True
        End If
        ' Rows(0) throws when no row exists, and the empty Catch then skips the lock.
        dt = objDbfunctions.FunQry("select name_kosorat,olaviat from p_av_moarefi_kosorat where name_kosorat=N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
        Try
            ' Priorities below 9 lock the name, type and delete; for example an olaviat of 5
            ' locks, 9 or more does not, and a blank value gives Val 0 and locks.
            If Val(dt.Rows(0).Item(1).ToString) < 9 Then
                deleteToolStripButton.Enabled = False
                TextBox2.Enabled = False
                ComboBox6.Enabled = False
                CheckBx3.Enabled = False

            End If
        Catch ex As Exception

        End Try
        ' Or evaluates both calls every time; either a refused edit or use of the name in
        ' calculations locks name, type and CheckBx3.
        If MyRecord.Edit_Enable("p_av_moarefi_kosorat", Trim(TextBox2.Tag), False) = False Or amel_in_mohasebat(Trim(TextBox2.Tag), "kosorat", False) Then
            TextBox2.Enabled = False
            ComboBox6.Enabled = False
            CheckBx3.Enabled = False

        End If
    End Sub
#End Region

#Region " Set_sabt_kosorat "
    ''' <summary>
    ''' Chooses the mode after a name is entered: no matching row gives new-record mode, a row with
    ''' sabt or flag set gives read-only mode, and any other row goes to set_sabt_edit_kosorat.
    ''' </summary>
    Private Sub set_sabt_kosorat()
        dt = objDbfunctions.FunQry("SELECT sabt,flag,olaviat FROM p_av_moarefi_kosorat where name_kosorat =N'" & Replace(Trim(TextBox2.Text), "'", "''") & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A DBNull in sabt or flag is compared with True here without a null check.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBox2.Enabled = False
                ComboBox6.Enabled = False
                TextBoxX3.Enabled = False
                TextBoxX9.Enabled = False
                CheckBx3.Enabled = False
                Ch1.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit_kosorat()

            End If


            Try
                ' code_kosorat keeps its previous value if olaviat cannot be read.
                code_kosorat = Val(dt.Rows(0).Item(2).ToString)
            Catch ex As Exception

            End Try

            ' Priorities 1, 2, 6 and 9 cannot be edited; for example olaviat 6 gives code_kosorat
            ' 6 and turns the edit button off even in read-only mode.
            If code_kosorat = 1 Or code_kosorat = 2 Or code_kosorat = 6 Or code_kosorat = 9 Then editToolStripButton.Enabled = False
        Else
            ' New-record mode: save is on, delete and edit are off, and the inputs open, with
            ' TextBoxX3 and TextBoxX9 depending on Ch1 as in edit mode.
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBox2.Enabled = True
            ComboBox6.Enabled = True
            If Ch1.Checked = False Then
                TextBoxX3.Enabled = True
                TextBoxX9.Enabled = True
                ButtonX8.Enabled = False
            Else
                ButtonX8.Enabled = True
            End If
            CheckBx3.Enabled = True
            Ch1.Enabled = True
        End If
    End Sub
#End Region

#Region " KeyDown "
    ''' <summary>
    ''' Enter or Down leaves the name only when it is not blank, going to the first enabled of
    ''' ComboBox6, TextBoxX3 and TextBoxX9.
    ''' </summary>
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                e.Handled = True
                If ComboBox6.Enabled = True Then
                    ComboBox6.Focus()
                ElseIf TextBoxX3.Enabled = True Then
                    TextBoxX3.Focus()
                ElseIf TextBoxX9.Enabled = True Then
                    TextBoxX9.Focus()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام کسورات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Left moves forward and Right moves back; with a type chosen, the next empty field
    ''' opens its lookup dialog.
    ''' </summary>
    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If Trim(ComboBox6.Text) <> "" Then
                If TextBoxX3.Enabled = True Then
                    TextBoxX3.Focus()
                    If TextBoxX3.Text = "" Then
                        ' Disposing the My.Forms default instance makes the next access create a
                        ' new one, so active_form is set again before every ShowDialog.
                        My.Forms.Form_entakhab_hasab_asli_vabaste12.active_form = "D_Frm_Av_moarefi_kosorat"
                        My.Forms.Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                        My.Forms.Form_entakhab_hasab_asli_vabaste12.Dispose()
                    End If
                Else
                    TextBoxX9.Focus()
                    If Trim(TextBoxX9.Text) = "" Then
                        My.Forms.F1_Frm_Sazeman.frm_name = "form_av_kosorat"
                        My.Forms.F1_Frm_Sazeman.ShowDialog()
                        My.Forms.F1_Frm_Sazeman.Dispose()
                    End If
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع کسورات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox6.Focus()
            End If
        End If
        ' Right returns to the name field whatever the combo holds.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' Chr of a top-row digit key gives a digit, for example D5 (53) gives "5" and sets Tag to
        ' 1; numpad keys (96 to 105) give letters and leave Tag unchanged.
        If IsNumeric(Chr(e.KeyCode)) Then TextBoxX3.Tag = 1
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox6.Focus()
        End If
        ' Enter is not marked handled here, so the key still reaches the text box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBoxX9.Focus()
        If e.KeyCode = Keys.F1 Then
            My.Forms.Form_entakhab_hasab_asli_vabaste12.active_form = "D_Frm_Av_moarefi_kosorat"
            My.Forms.Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            My.Forms.Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Up goes back to TextBoxX3 when it is enabled, otherwise to ComboBox6; F1 opens the
    ''' F1_Frm_Sazeman lookup with frm_name set first, as in ComboBox6_KeyDown.
    ''' </summary>
    Private Sub TextBoxX9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX9.KeyDown
        If e.KeyCode = Keys.Up Then
            If TextBoxX3.Enabled = True Then
                TextBoxX3.Focus()
            Else
                e.Handled = True
                ComboBox6.Focus()
            End If
        End If
        ' Enter or Down moves on to ButtonX4.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then ButtonX4.Focus()
        If e.KeyCode = Keys.F1 Then
            My.Forms.F1_Frm_Sazeman.frm_name = "form_av_kosorat"
            My.Forms.F1_Frm_Sazeman.ShowDialog()
            My.Forms.F1_Frm_Sazeman.Dispose()
        End If
    End Sub
#End Region

End Class
