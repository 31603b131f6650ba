' Lets a user create, edit and delete rows of p_darsade_bazneshastegi, one row per tarikh_ejra
' date, with a per-user lock row in FrmFlag so two users cannot edit the same date at once.
' Picking a grid row or typing a code into TextboxX_chekadAll7 raises TextChanged, which loads the
' row and then calls set_sabt_bazneshastegi to switch the form between read-only and editable
' states. Editing must go through edit_bazneshastegi, which takes the lock and marks the row,
' before sabt_bazneshastegi saves it and releases the lock. All queries share the form-level dt
' table, so each step overwrites the previous result.
Imports System.Math
Imports System.Data.SqlClient
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form


#Region "baznshastegi"
    Private Sub reset_bazneshastegi()
        ' Setting a space before clearing makes the text change twice, so TextChanged fires and
        ' reloads default values even when the box was already empty; setting an unchanged value
        ' would raise no event.
        TextboxX_chekadAll7.Text = " "
        TextboxX_chekadAll7.Clear()
        t1.Clear()
        dg_show_bazneshastegi()
        t1.Focus()
        Try
            ' CurrentRow is Nothing when the grid has no rows, and the exception is swallowed.
            DataGridView5.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    Private Function max_code_bazneshastegi() As Integer
        ' An aggregate without GROUP BY returns one row even on an empty table, so an empty table
        ' gives Val of empty text, 0, plus 1, so 1; a stored maximum of 41 gives 42.
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_darsade_bazneshastegi ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_bazneshastegi = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_bazneshastegi = 1
        End If
        ' Codes above six digits wrap to 0 rather than growing further.
        If max_code_bazneshastegi > 999999 Then
            max_code_bazneshastegi = 0
        End If

    End Function
    Private Sub sabt_bazneshastegi()
        ' The save button is disabled in read-only mode, so keyboard shortcuts that reach here
        ' cannot save an unlocked row.
        If saveToolStripButton1.Enabled = False Then Exit Sub

        Dim code_makhfi As Integer
        ' A loaded row whose date box was emptied gets its stored date back, so the date checks
        ' below still have a value.
        If TextboxX_chekadAll7.Text <> "" And t1.Text = "" Then
            t1.Text = Trim(objDbfunctions.FunQry("select tarikh_ejra FROM p_darsade_bazneshastegi where code_makhfi ='" & Replace(Trim(TextboxX_chekadAll7.Text), "'", "''") & "'", ClsFunction.DataType.[string]).ToString)

        End If

        If DateFunction.controle_tarikh_system(Trim(t1.Text), "اجرا") = False Then
            t1.Focus()
            Exit Sub
        End If

        ' With no code this is a new row, so any row with the same date is a clash; with a code,
        ' the row itself is excluded so resaving the same date passes.
        If Trim(TextboxX_chekadAll7.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where tarikh_ejra ='" & Replace(Trim(t1.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where tarikh_ejra ='" & Replace(Trim(t1.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX_chekadAll7.Text) & "' ", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        If Trim(t2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد دستگاه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If


        ' The duplicate check is repeated after the confirmation dialog, because another user may
        ' have saved the same date while the dialog was open.
        If Trim(TextboxX_chekadAll7.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where tarikh_ejra ='" & Replace(Trim(t1.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where tarikh_ejra ='" & Replace(Trim(t1.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX_chekadAll7.Text) & "' ", ClsFunction.DataType.DataTable)
        End If

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        ' Val gives 0 for an empty box; a new row gets its real code from max_code_bazneshastegi
        ' below.
        code_makhfi = Val(TextboxX_chekadAll7.Text)

        ' The row looked up by code decides between insert and update, and supplies the date under
        ' which the lock was taken.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where code_makhfi ='" & Val(TextboxX_chekadAll7.Text) & "'", ClsFunction.DataType.DataTable)
        ' The lock was taken under the date the row had when it was opened for editing.
        Dim tarikh_ghabli As String = Trim(t1.Text)
        If dt.Rows.Count > 0 Then tarikh_ghabli = Trim(dt.Rows(0).Item(0).ToString)

        Dim cm = New SqlCommand
        cm.Connection = ClsFunction.setcon
        ' A typed code with no matching row is inserted under that code; only a blank code gets a
        ' generated one.
        If dt.Rows.Count < 1 Then
            If Trim(TextboxX_chekadAll7.Text) = "" Then
                code_makhfi = max_code_bazneshastegi()
            End If
            cm.CommandText = "insert into p_darsade_bazneshastegi(tarikh_ejra,sahme_karfarma,sahme_karkonan,sabt,code_makhfi,flag,code_dastgah,Address )values(@tarikh_ejra,@sahme_karfarma,@sahme_karkonan,@sabt,@code_makhfi,@flag,@code_dastgah,@Address)"
            cm.Parameters.AddWithValue("@code_makhfi", code_makhfi)

        Else
            ' The update is keyed by code, so the date itself can be changed by an edit.
            cm.CommandText = " update p_darsade_bazneshastegi set code_dastgah=@code_dastgah,tarikh_ejra=@tarikh_ejra,sahme_karfarma=@sahme_karfarma,sahme_karkonan=@sahme_karkonan,sabt=@sabt,flag=@flag,Address=@Address where code_makhfi='" & code_makhfi & "'"
        End If


        cm.Parameters.AddWithValue("@tarikh_ejra", Trim(t1.Text))
        ' Each share is parsed with Val and rounded to two places, so 13.456 is stored as 13.46
        ' and non-numeric text as 0.
        cm.Parameters.AddWithValue("@sahme_karfarma", Round(Val(TextBoxX6.Text), 2))
        cm.Parameters.AddWithValue("@sahme_karkonan", Round(Val(TextBoxX8.Text), 2))
        cm.Parameters.AddWithValue("@code_dastgah", Round(Val(t2.Text), 2))

        ' sabt 1 and flag 0 return the row to the saved state that set_sabt_bazneshastegi shows as
        ' read-only.
        cm.Parameters.AddWithValue("@sabt", 1)
        cm.Parameters.AddWithValue("@flag", 0)
        cm.Parameters.AddWithValue("@Address", t3.Text.Trim)

        cm.ExecuteNonQuery()
        ' The lock is removed by the previous date, since an edit may have changed t1 after the
        ' lock was inserted under the old date.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar =" & code_karbar & " and code ='" & Replace(tarikh_ghabli, "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        reset_bazneshastegi()


        Try
            ' On an empty grid the index is -1 and the exception is swallowed.
            DataGridView5.CurrentCell = DataGridView5.Rows(DataGridView5.Rows.Count - 1).Cells(0)
            DataGridView5.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub delete_bazneshastegi()
        If deleteToolStripButton1.Enabled = False Then Exit Sub
        ' The stored row is found by code, not by the date box, so an edited but unsaved date
        ' still deletes the right row.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where code_makhfi ='" & Val(TextboxX_chekadAll7.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ اجرای " & Trim(t1.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            ' The lock is removed before the row is deleted, so it is released whether or not the
            ' delete then succeeds. It is keyed by the stored date, under which it was taken.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar =" & code_karbar & " and code ='" & Replace(Trim(dt.Rows(0).Item(0).ToString), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' Any exception from the delete, including a database refusal, lands in the catch and
            ' shows a message instead of failing.
            objDbfunctions.FunQry("delete from p_darsade_bazneshastegi where code_makhfi='" & Val(TextboxX_chekadAll7.Text) & "'", ClsFunction.DataType.DataTable)
            reset_bazneshastegi()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub
    Private Sub edit_bazneshastegi()
        If editToolStripButton1.Enabled = False Then Exit Sub

        If Trim(t1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        ' The row must still exist under the typed date; if another user removed it, the form is
        ' reset.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_darsade_bazneshastegi where tarikh_ejra ='" & Replace(Trim(t1.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            reset_bazneshastegi()
            Exit Sub
        End If
        ' FrmFlagShow is queried for a lock by a different user on the same date and company
        ' codes, and that user's NameKarbar is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar <>" & code_karbar & " and code ='" & Replace(Trim(t1.Text), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' The lock check is repeated after the confirmation dialog, since another user could have
        ' locked the date while it was open.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar <>" & code_karbar & " and code ='" & Replace(Trim(t1.Text), "'", "''") & "' and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The lock row uses the date as its code and the form name with suffix _3, the same key
        ' that sabt_bazneshastegi and delete_bazneshastegi use to remove it.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "_3','" & Replace(Trim(t1.Text), "'", "''") & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        ' sabt 0 and flag 1 mark the row as open for editing until a save resets them.
        objDbfunctions.FunQry("update p_darsade_bazneshastegi set sabt='0',flag='1' where tarikh_ejra='" & Replace(Trim(t1.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        set_sabt_edit_bazneshastegi()

        t2.Focus()
    End Sub
    Private Sub set_sabt_edit_bazneshastegi()
        ' The code box is disabled while editing, so neither typing nor grid selection can load
        ' another row over unsaved changes.
        TextboxX_chekadAll7.Enabled = False
        t1.Enabled = True
        saveToolStripButton1.Enabled = True
        deleteToolStripButton1.Enabled = True
        editToolStripButton1.Enabled = False
        newToolStripButton1.Enabled = False
        TextBoxX6.Enabled = True
        TextBoxX8.Enabled = True
        t2.Enabled = True
        t3.Enabled = True
    End Sub
    Private Sub set_sabt_bazneshastegi()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_darsade_bazneshastegi where tarikh_ejra ='" & Replace(Trim(t1.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A row with either sabt or flag set is shown read-only with only edit and new
            ' available; a row with both clear opens straight into edit mode.
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_chekadAll7.Enabled = True
                t1.Enabled = False
                TextBoxX6.Enabled = False
                TextBoxX8.Enabled = False
                t2.Enabled = False
                t3.Enabled = False
                saveToolStripButton1.Enabled = False
                deleteToolStripButton1.Enabled = False
                editToolStripButton1.Enabled = True
                newToolStripButton1.Enabled = True
            Else
                set_sabt_edit_bazneshastegi()
                TextboxX_chekadAll7.Enabled = True
            End If
        Else
            ' No row for this date means a new entry, so everything except delete and edit is
            ' enabled.
            TextboxX_chekadAll7.Enabled = True
            t1.Enabled = True
            saveToolStripButton1.Enabled = True
            deleteToolStripButton1.Enabled = False
            editToolStripButton1.Enabled = False
            newToolStripButton1.Enabled = True
            TextBoxX6.Enabled = True
            TextBoxX8.Enabled = True
            t2.Enabled = True
            t3.Enabled = True
        End If

    End Sub
    Private Sub TextboxX_fensaroAll7_TextChanged(sender As Object, e As EventArgs) Handles TextboxX_chekadAll7.TextChanged
        Dim dt = New DataTable

        ' Val turns the typed code into a number, so text such as 12a is looked up as 12.
        dt = objDbfunctions.FunQry("SELECT sahme_karfarma,sahme_karkonan,tarikh_ejra,code_dastgah,Address from p_darsade_bazneshastegi where code_makhfi='" & Val(TextboxX_chekadAll7.Text) & "' ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then

            Me.TextBoxX6.Text = Val(dt.Rows(0).Item(0).ToString)
            Me.TextBoxX8.Text = Val(dt.Rows(0).Item(1).ToString)
            t1.Text = Trim(dt.Rows(0).Item(2).ToString)
            t2.Text = Val(dt.Rows(0).Item(3).ToString)
            t3.Text = Trim(dt.Rows(0).Item("Address").ToString)

        Else
            ' A code with no matching row gets the fixed default shares 13.5 and 9 and empty other
            ' fields.
            TextBoxX6.Text = 13.5
            TextBoxX8.Text = 9
            t1.Text = ""
            t2.Text = ""
            t3.Clear()
        End If
        ' The button state is chosen by the date just loaded into t1, so it must run after the
        ' fields are filled.
        set_sabt_bazneshastegi()

        ' A code below 1, such as 0 or non-numeric text, is cleared; the resulting TextChanged
        ' reloads the defaults once, and clearing an already empty box raises no further event.
        If Val(TextboxX_chekadAll7.Text) < 1 Then
            TextboxX_chekadAll7.Clear()
        End If
    End Sub
    Private Sub dg5_select()
        ' Selection is ignored while the code box is disabled, which is the case during an edit.
        If TextboxX_chekadAll7.Enabled = False Then Exit Sub

        Try
            ' Column 0 holds the date used to check that the row still exists before loading it.
            dt = objDbfunctions.FunQry("select tarikh_ejra FROM p_darsade_bazneshastegi where tarikh_ejra = '" & Trim(DataGridView5.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_bazneshastegi()
                Exit Sub
            End If

            ' Column 4 holds the code; setting it raises TextChanged, which loads the row and sets
            ' the form state.
            TextboxX_chekadAll7.Text = Trim(DataGridView5.CurrentRow.Cells(4).Value.ToString)

            DataGridView5.CurrentRow.Selected = True
        Catch ex As Exception

        End Try

    End Sub
    Private Sub DataGridView5_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView5.CellClick
        dg5_select()

    End Sub
    Private Sub DataGridView5_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView5.KeyUp
        dg5_select()

    End Sub
    Private Sub TextboxX28_KeyDown(sender As Object, e As KeyEventArgs) Handles t1.KeyDown
        ' Enter or Down moves on to t2 only when the date passes validation; otherwise focus stays
        ' on t1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If DateFunction.controle_tarikh_system(Trim(t1.Text), "اجرا") = True Then
                t2.Focus()
            Else
                t1.Focus()
            End If
        End If
    End Sub
#End Region

End Class
