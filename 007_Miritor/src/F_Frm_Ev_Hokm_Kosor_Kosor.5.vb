' Moves the two grids of a deduction order between a read-only view and edit mode, and deletes the
' first grid's rows. edite1 and edite2 run the same checks in the same order: the toolbar button
' is enabled, the person is active, the order exists, its rows still exist, no other user holds
' the form lock, and the monthly check on the issue date passes. Then comes a confirmation, a
' second lock check, the lock insert, a second monthly check, and the update that marks the rows.
' They share the form field dt, the order number sh_hokm, the person code in t1 and the set_data
' scope codes, which are appended to every query. delete1 removes the first grid's rows and this
' user's "_1" lock.
Imports Fensaro.clsDataBase.ConnectionFactory
Imports System.Data.SqlClient
Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Doubles each single quote so typed text can sit inside a quoted SQL literal, e.g. ab'c
    ''' becomes ab''c; a Nothing value throws instead of returning.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return value.Replace("'", "''")
    End Function

    Private Sub edite1()
        ' The button's Enabled state acts as the mode flag: a successful run disables
        ' ToolStripButton19, so a second call does nothing until the button is re-enabled.
        If ToolStripButton19.Enabled = False Then Exit Sub


        'اگر پرسنل فعال نباشد
        If DateFunction.test_personelmotabar(Trim(t1.Text)) = False Then Exit Sub


        '------------------------------
        dt = objDbfunctions.FunQry("select * from p_M_Mohasebe_Hogog where noe_amalkar like 's%' and name_amalkar =N'" & SqlText(Trim(t1.Text)) & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)


        '------------------------
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Hokm_Kosor_moshakhasat where shomare='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' No header row for this order number and person within the current scope codes means
        ' there is nothing to edit.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        '---------------
        dt = objDbfunctions.FunQry("SELECT sabt,flag  from p_Ev_kosorat_hokm_kosor where shomare='" & sh_hokm & "'  and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' The deduction rows are gone, so the grid and its sabt state are reloaded to match the
        ' database before leaving.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show1()
            set_sabt_kosor()
            Exit Sub
        End If
        '----------------
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' FrmFlagShow rows with this form name plus "_1", the same order number and a different
        ' CodeKarbar mean another user holds the lock; the first such row supplies the name shown.
        ' The edit stops before anything is written.
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '-----------------
        dt = objDbfunctions.FunQry("SELECT date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' The year is read from characters 1–4 and the month from characters 6–7 of the trimmed
        ' date_sodor. A value whose characters 6–7 are "05" gives month 5, and a non-numeric part
        ' gives 0 through Val. A True result ends the edit before any lock is taken.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)), Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)), True, Trim(t1.Text)) Then Exit Sub

        '###########################################
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The lock check is repeated after the dialog because another user could have opened the
        ' order while the question was on screen.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_1','" & sh_hokm & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)

        dt = objDbfunctions.FunQry("SELECT date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' The issue date is read again and the same monthly check is repeated now that the lock is
        ' held.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)), Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)), True, Trim(t1.Text)) Then Exit Sub


        ' Every deduction row of this order and person is marked sabt='0', flag='1' before the
        ' grid is unlocked for editing.
        objDbfunctions.FunQry("update p_Ev_kosorat_hokm_kosor set sabt='0',flag='1' where  shomare='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' The whole grid is unlocked, then column 0 is set back to read-only so that only columns
        ' 1 and 2 can be edited.
        DataGridView1.ReadOnly = False
        DataGridView1.Columns.Item(0).ReadOnly = True
        DataGridView1.Columns.Item(1).ReadOnly = False
        DataGridView1.Columns.Item(2).ReadOnly = False


        ' ToolStripButton20 becomes enabled here, and delete1 checks it, so deleting is reached
        ' only after edit mode has been entered.
        ToolStripButton18.Enabled = True
        ToolStripButton20.Enabled = True
        ToolStripButton19.Enabled = False
        ' An empty grid has no Rows(0), and the swallowed exception keeps that case from undoing
        ' the edit mode already set.
        Try
            Me.ActiveControl = DataGridView1
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Same sequence as edite1 for the second grid: table p_Ev_taahodat_hokm_kosor, lock suffix
    ''' "_2", DataGridView2, and buttons 3 (entry), 2 and 4 (enabled afterward).
    ''' </summary>
    Private Sub edite2()
        If ToolStripButton3.Enabled = False Then Exit Sub

        'اگر پرسنل فعال نباشد
        If DateFunction.test_personelmotabar(Trim(t1.Text)) = False Then Exit Sub

        '---------------------------------
        dt = objDbfunctions.FunQry("SELECT shomare FROM p_Ev_Hokm_Kosor_moshakhasat where shomare='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' Only shomare is selected, because this check only needs to know whether the order header
        ' exists.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        '---------------
        dt = objDbfunctions.FunQry("SELECT sabt,flag  from p_Ev_taahodat_hokm_kosor where shomare='" & sh_hokm & "'  and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' A missing commitment row means it was deleted elsewhere; the second grid and its sabt
        ' state are reloaded before exiting.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            dg_show2()
            set_sabt_taahodat()
            Exit Sub
        End If
        '----------------
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' The lock check uses the "_2" suffix, so a lock on the first grid does not block editing
        ' the second, and the reverse also holds.
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        '-----------
        dt = objDbfunctions.FunQry("SELECT date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' Same year/month extraction from date_sodor as in edite1; a True result ends the edit
        ' before the confirmation.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)), Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)), True, Trim(t1.Text)) Then Exit Sub


        '##############################################
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Rechecked after the confirmation for the same reason as in edite1.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        ' Records this user's "_2" lock on the order.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "_2','" & sh_hokm & "','0','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)


        dt = objDbfunctions.FunQry("SELECT date_sodor FROM p_Ev_Hokm_Kosor_moshakhasat where shomare ='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' The monthly check runs again on a freshly read issue date after the lock is written.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)), Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)), True, Trim(t1.Text)) Then Exit Sub


        ' Every commitment row is marked sabt='0', flag='1' before DataGridView2 is opened for
        ' editing.
        objDbfunctions.FunQry("update p_Ev_taahodat_hokm_kosor set sabt='0',flag='1' where  shomare='" & sh_hokm & "' and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        DataGridView2.ReadOnly = False
        DataGridView2.Columns.Item(0).ReadOnly = True
        DataGridView2.Columns.Item(1).ReadOnly = False
        DataGridView2.Columns.Item(2).ReadOnly = False

        ' ToolStripButton3 is disabled, so edite2 cannot run again until another handler
        ' re-enables it.
        ToolStripButton2.Enabled = True
        ToolStripButton4.Enabled = True
        ToolStripButton3.Enabled = False
        ' The focus move is wrapped so an empty DataGridView2 does not raise an error here.
        Try

            Me.ActiveControl = DataGridView2
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(1)
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Focus is moved off the grid to BindingNavigator1 first; edite1 puts it back on DataGridView1
    ''' if edit mode is entered.
    ''' </summary>
    Private Sub ToolStripButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton19.Click
        Me.ActiveControl = BindingNavigator1
        edite1()
    End Sub
    ''' <summary>
    ''' Runs only when ToolStripButton20 is enabled, which edite1 does when it enters edit mode.
    ''' </summary>
    Private Sub delete1()
        '-------------------
        If ToolStripButton20.Enabled = False Then Exit Sub


        ' Answering No leaves the rows, the lock and the edit state untouched.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Removes every deduction row of this order and person within the current scope codes, not
        ' only the selected grid row.
        objDbfunctions.FunQry("delete from p_Ev_kosorat_hokm_kosor  where  shomare='" & sh_hokm & "'and code_p='" & SqlText(Trim(t1.Text)) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.DataTable)

        ' Only the current user's "_1" lock is deleted (CodeKarbar = this user), so other users'
        ' locks on the same order remain.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' After the delete, the grid and sabt state are rebuilt from what is left in the database.
        t4.Clear()
        dg_show1()
        set_sabt_kosor()

    End Sub
End Class
