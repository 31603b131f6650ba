' Maintains tax tables (rows of p_jadvale_maliati) in this form: loading one by its code_makhfi,
' locking it for edit, deleting it with its linked rows, and filtering the list grid. Every query
' is scoped by the same set_data keys (code_a, code_sh, code_b, code_da, code_dy). Typing a code
' in TextboxX_chekadAll3 loads the row and calls set_sabt_jadvale_maliati, which sets the toolbar
' and input enablement from the row's sabt and flag columns. An edit is marked both by flag='1' on
' the row and by a FrmFlag row named after the form plus "_4". The delete removes that FrmFlag row
' again.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource

Imports CrystalDecisions.Windows.Forms
Imports System.Data.SqlClient

Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when no p_jadvale_peyvast row refers to the current code_makhfi. When a
    ''' reference exists it shows the "in use" error and returns False, because the function value
    ''' was set to False first.
    ''' </summary>
    Private Function delete_jadvale_maliati_chek() As Boolean
        delete_jadvale_maliati_chek = False
        Dim dt1 As New DataTable
        Dim qry As String = ""
        qry = "SELECT code_p FROM p_jadvale_peyvast where code_makhfi = '" & Val(TextboxX_chekadAll3.Text) & _
        "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        If qry <> "" Then
            dt1 = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delete_jadvale_maliati_chek = True

    End Function
    Private Sub delete_jadvale_maliati()
        ' Fills the form-level dt, not a local one, and only checks that a row exists for the
        ' typed code before anything is deleted.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_jadvale_maliati where code_makhfi ='" & Val(TextboxX_chekadAll3.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ اجرای فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End If

        ' delete_etelaat_chek runs both before and after the Yes/No prompt, so a state change
        ' while the dialog is open still stops the delete.
        If delete_etelaat_chek() = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        If delete_etelaat_chek() = False Then Exit Sub
        Try
            ' Removes only the current user's FrmFlag entry for this code, which releases the edit
            ' marker that edit_jadvale_maliati inserted.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_4'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll3.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The linked rows in p_jadval_peyvastmaliat are deleted before the parent
            ' p_jadvale_maliati row. The form is reset only if all three statements succeed.
            objDbfunctions.FunQry("delete from p_jadval_peyvastmaliat where  code_makhfi = '" & Val(TextboxX_chekadAll3.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete from p_jadvale_maliati where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            reset_jadvale_maliati()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub edit_jadvale_maliati()
        ' The execution date in TextBoxX27 must be non-blank and must pass IsDate after tabdil
        ' converts it. Otherwise the method stops and returns focus to that box.
        If Trim(TextBoxX27.Text) = "" Or IsDate(tabdil(Trim(TextBoxX27.Text))) = False Then Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBoxX27.Focus() : Exit Sub

        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT flag from p_jadvale_maliati where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' A true flag means the row is already marked as being edited, because this method
            ' itself sets flag='1' further down.
            If dt.Rows(0).Item(0) = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        End If
        ' FrmFlagShow is searched for an entry on this form and code held by a different
        ' CodeKarbar. The first such row's NameKarbar is shown in the message.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_4'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll3.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub
        ' The year and month are cut from fixed positions of the issue date. For "1399/05/12",
        ' Mid(...,1,4) gives 1399 and Mid(...,6,2) gives "05", so the month is 5. A True result
        ' from in_Etelate_mahane blocks the edit.
        If in_Etelate_mahane(0, CInt(Val(Mid(TextboxX_chekadAll27.Text, 1, 4))), CInt(Val(Mid(TextboxX_chekadAll27.Text, 6, 2))), True, "") = True Then TextboxX_chekadAll27.Focus() : Exit Sub

        If Not Edit_Enable("p_jadvale_maliati", Trim(TextboxX_chekadAll3.Text), True) Then Exit Sub
        ' Looks for another table in the same code_gorohe_maliati whose tarikh_sodor is later than
        ' this one. This is a string comparison, so it orders correctly only for fixed-width dates
        ' such as yyyy/mm/dd.
        dt = objDbfunctions.FunQry("SELECT tarikh_sodor FROM p_jadvale_maliati where tarikh_sodor >N'" & Replace(Trim(TextboxX_chekadAll27.Text), "'", "''") & "'and code_gorohe_maliati='" & Val(TextBoxX21.Text) & "' and code_makhfi <> '" & Val(TextboxX_chekadAll3.Text) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The later-table rule applies only while Save is enabled.
        If dt.Rows.Count > 0 And SaveToolStripButton.Enabled = True Then Pmsgbox.ShowMessage(1, "بعد از جدول فوق جدول دیگری ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextboxX_chekadAll27.SelectAll() : TextboxX_chekadAll27.Focus() : Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Edit_Enable, the monthly check and the other-user lookup run again after the
        ' confirmation dialog, because another user may have taken the row while it was open.
        If Not Edit_Enable("p_jadvale_maliati", Trim(TextboxX_chekadAll3.Text), True) Then Exit Sub
        If in_Etelate_mahane(0, CInt(Val(Mid(TextboxX_chekadAll27.Text, 1, 4))), CInt(Val(Mid(TextboxX_chekadAll27.Text, 6, 2))), True, "") = True Then TextboxX_chekadAll27.Focus() : Exit Sub
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_4'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll3.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString()) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub


        ' The edit lock is recorded in two places. The FrmFlag row is keyed by user, form name
        ' plus "_4" and code, and the table row gets flag='1'. sabt is cleared so the row counts
        ' as unsaved.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_4','" & Val(TextboxX_chekadAll3.Text) & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("update p_jadvale_maliati set sabt='0',flag='1' where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        set_sabt_jadvale_edit_maliati()
        TextBoxX22.Focus()
    End Sub

    ''' <summary>
    ''' Edit mode: the inputs and Save/Delete are enabled, while Edit and New are disabled.
    ''' TextboxX_chekadAll26 is disabled, which also makes the filter TextChanged handlers do
    ''' nothing.
    ''' </summary>
    Private Sub set_sabt_jadvale_edit_maliati()
        TextboxX_chekadAll26.Enabled = False
        TextBoxX27.Enabled = True
        TextboxX_chekadAll27.Enabled = True
        TextBoxX22.Enabled = True
        TextBoxX21.Enabled = True
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        NewToolStripButton.Enabled = False
    End Sub
    ''' <summary>
    ''' Picks one of three UI states. A saved or flagged row is read-only with Edit/New available.
    ''' An unsaved, unflagged row goes to edit mode. No row means new-entry mode with Delete and
    ''' Edit off.
    ''' </summary>
    Private Sub set_sabt_jadvale_maliati()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_jadvale_maliati where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        If dt.Rows.Count > 0 Then


            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then

                TextboxX_chekadAll26.Enabled = True
                TextBoxX27.Enabled = False
                TextboxX_chekadAll27.Enabled = False
                TextBoxX22.Enabled = False
                TextBoxX21.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_jadvale_edit_maliati()
            End If
        Else
            TextboxX_chekadAll26.Enabled = True
            TextBoxX27.Enabled = True
            TextboxX_chekadAll27.Enabled = True
            TextBoxX22.Enabled = True
            TextBoxX21.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
        End If

    End Sub

    Private Sub TextboxX_chekadAll3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll3.TextChanged
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT name_jadval,code_gorohe_maliati,tarikh_ejra,tarikh_sodor from p_jadvale_maliati where code_makhfi='" & Val(TextboxX_chekadAll3.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Me.TextBoxX22.Text = Trim(dt.Rows(0).Item(0).ToString())
            Me.TextBoxX21.Text = Val(dt.Rows(0).Item(1).ToString())
            Me.TextBoxX27.Text = Trim(dt.Rows(0).Item(2).ToString())
            ' Keeps the execution date as loaded, so later code can compare it against the edited
            ' value.
            tarikh_gable_update = Trim(dt.Rows(0).Item(2).ToString())
            Me.TextboxX_chekadAll27.Text = Trim(dt.Rows(0).Item("tarikh_sodor").ToString())
        Else
            Me.TextBoxX22.Text = ""
            Me.TextBoxX21.Text = ""
            Me.TextBoxX27.Text = ""
            tarikh_gable_update = ""

            Me.TextboxX_chekadAll27.Text = ""
        End If


        ' The UI state is set before the check below, so a zero or negative code is first treated
        ' as "no row" and then cleared.
        set_sabt_jadvale_maliati()
        ' Val below 1 covers empty, non-numeric, zero and negative input. Clearing an already
        ' empty box does not raise TextChanged again, so this does not loop.
        If Val(TextboxX_chekadAll3.Text) < 1 Then TextboxX_chekadAll3.Clear() : Exit Sub


    End Sub

    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        ' Right arrow moves focus from the grid to TextboxX_chekadAll4 after the row is taken.
        If e.KeyCode = Keys.Right Then TextboxX_chekadAll4.Focus()

    End Sub

    ''' <summary>
    ''' Entering one filter box clears the other filter inputs, so the shared s1 filter reflects
    ''' only one criterion at a time.
    ''' </summary>
    Private Sub TextBoxX25_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX25.Enter
        TextBoxX20.Clear()
        TextboxX_chekadAll4.Clear()
    End Sub

    Private Sub TextBoxX25_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX25.TextChanged
        ' Filtering is ignored while TextboxX_chekadAll26 is disabled, that is, while a row is
        ' read-only or being edited.
        If TextboxX_chekadAll26.Enabled = False Then Exit Sub

        If Trim(TextBoxX25.Text) <> "" Then
            ' Single quotes are doubled before the text is placed inside the N'%...%' LIKE
            ' pattern. An empty box sets s1 to "" so the grid shows unfiltered.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_jadval like N'%" & Replace(Trim(TextBoxX25.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_Jadvale_maliati()
        ' Clearing the selected code fires its TextChanged, which empties the detail fields and
        ' returns the form to new-entry mode.
        TextboxX_chekadAll3.Clear()

    End Sub

    Private Sub TextBoxX20_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.Enter
        TextBoxX25.Clear()
        TextboxX_chekadAll4.Clear()
    End Sub

    Private Sub TextBoxX20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        If TextboxX_chekadAll26.Enabled = False Then Exit Sub

        If Trim(TextBoxX20.Text) <> "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" name_gorohe_maliati like N'%" & Replace(Trim(TextBoxX20.Text), "'", "''") & "%' ")
        Else
            s1 = ""

        End If
        dg_show_Jadvale_maliati()
        TextboxX_chekadAll3.Clear()

    End Sub

    Private Sub TextBoxX25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX25.KeyDown
        ' Enter moves into the grid and selects its first row. Both Try blocks swallow the
        ' exception that Rows.Item(0) raises when the filter leaves the grid empty.
        If e.KeyCode = Keys.Enter Then

            Try

                DataGridView2.CurrentCell = Nothing

            Catch ex As Exception

            End Try

            ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows.Item(0).Cells(0)

                DataGridView2.Rows.Item(0).Selected = True

            Catch ex As Exception

            End Try

        End If

        ' Left and Right arrows move between the filter boxes and TextboxX_chekadAll4.
        If e.KeyCode = Keys.Left Then TextBoxX20.Focus()
        If e.KeyCode = Keys.Right Then TextboxX_chekadAll4.Focus()

    End Sub

    Private Sub TextBoxX20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX20.KeyDown
        ' Same Enter handling as TextBoxX25: focus moves to the grid's first row, and an empty
        ' grid is ignored.
        If e.KeyCode = Keys.Enter Then

            Try

                DataGridView2.CurrentCell = Nothing

            Catch ex As Exception

            End Try

            ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows.Item(0).Cells(0)

                DataGridView2.Rows.Item(0).Selected = True

            Catch ex As Exception

            End Try

        End If

        ' From this box only the Right arrow is handled, returning focus to TextBoxX25.
        If e.KeyCode = Keys.Right Then TextBoxX25.Focus()

    End Sub
End Class
