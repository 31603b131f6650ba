' Edits the salary rows (p_Ev_Ahkam_Hogog) of one decree, keyed by sh_hokm plus code_a, code_sh,
' code_b, code_da and code_dy, through a grid and toolbar. edite opens editing: it checks that the
' decree exists and that no other user holds it, writes a FrmFlag lock row, and marks the rows
' sabt='0', flag='1'. sabt saves by setting sabt='1', flag='0' and removing the lock, and can then
' open F_Frm_Ev_Ahkam_Sayer; delete removes the rows and the lock. The Enabled state of
' ToolStripButton8, 9 and 10 records which mode the form is in and guards each action. The fields
' dt, s and s1 are shared across methods.
Partial Public Class F_Frm_Ev_Ahkam_Hogog
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns True when the save finishes or when there is nothing to save. Returns False when a
    ''' check fails or the user declines.
    ''' </summary>
    Private Function sabt() As Boolean
        ' If t3 held text, clearing it fires t3_TextChanged, which blanks s and s1 and reloads the
        ' grid, so the save starts from the unfiltered list.
        t3.Clear()
        sabt = False

        ' A disabled save button means edite has not opened edit mode. Returning True lets callers
        ' such as ButtonX4_Click carry on.
        If ToolStripButton8.Enabled = False Then
            sabt = True
            Exit Function
        End If
        ' Saving is allowed only while the first item of F_Frm_Ev_Ahkam.c1 is selected.
        If F_Frm_Ev_Ahkam.c1.SelectedItem <> F_Frm_Ev_Ahkam.c1.Items(0) Then
            Pmsgbox.ShowMessage(1, "پرسنل فعال انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Function
        End If

        Try
            ' Commits the cell being typed in so its value is in the grid before the database is
            ' updated; any exception is ignored.
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try


        ' If the decree header is gone, the parent form's grid is refreshed and this form closes.
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            F_Frm_Ev_Ahkam.dg2_show()
            Me.Close()
            Exit Function
        End If


        ' Val of an empty or non-numeric Tag gives 0, so an unset t4.Tag blocks the save.
        If Val(t4.Tag) < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات وارد نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Function
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Function
        End If

        ' The header is checked again after the confirmation prompt, so a deletion made while the
        ' prompt was open is still caught; this time the form stays open.
        dt = objDbfunctions.FunQry("SELECT * FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Function
        End If

        ' Reverses the sabt='0', flag='1' marking written by edite, which marks the decree as
        ' saved.
        objDbfunctions.FunQry("update p_Ev_Ahkam_Hogog set sabt='1',flag='0' where  sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        set_sabt()

        ' Looks for this personnel code's decree rows with one fixed noe_hokm value. If there are
        ' none, it falls back to p_Ev_Anvae_Hokm rows for the title anvan with one of two vaziat
        ' values. Whichever result ends up in dt decides whether the dialog below opens.
        dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat_show where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_hokm =N'حقوق'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            dt = objDbfunctions.FunQry("SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & anvan & "' and (vaziat=N'تغییر نوع بیمه' or vaziat=N'تغییر نوع مالیات')       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        End If
        ' Releases the FrmFlag lock row that edite inserted for this user and decree.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' Success is set before the dialog check, so the save counts as done whether or not the
        ' dialog opens.
        sabt = True
        If dt.Rows.Count < 1 Then Exit Function
        ' Hands the decree number and the t1/t2 texts to the dialog, shows it modally, then
        ' disposes it after it closes.
        F_Frm_Ev_Ahkam_Sayer.sh_hokm = sh_hokm
        F_Frm_Ev_Ahkam_Sayer.t1.Text = Trim(t1.Text)
        F_Frm_Ev_Ahkam_Sayer.t2.Text = Trim(t2.Text)
        F_Frm_Ev_Ahkam_Sayer.ShowDialog()
        F_Frm_Ev_Ahkam_Sayer.Dispose()

    End Function

    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        If sabt() = False Then
            Exit Sub

        End If
    End Sub

    ''' <summary>
    ''' Switches the form into edit mode after checking the decree header, other users' locks and
    ''' in_Etelate_mahane. The result is shown only by the button states and the database flags.
    ''' </summary>
    Private Sub edite()
        Dim estakhdam As Integer

        If ToolStripButton9.Enabled = False Then Exit Sub
        If F_Frm_Ev_Ahkam.c1.SelectedItem <> F_Frm_Ev_Ahkam.c1.Items(0) Then
            Pmsgbox.ShowMessage(1, "پرسنل فعال انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If


        ' code_estakhdam is read through Val, so a null or non-numeric value becomes 0.
        dt = objDbfunctions.FunQry("SELECT code_estakhdam FROM p_Ev_Ahkam_Moshakhasat where sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "حکم مورد نظر موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        estakhdam = Val(dt.Rows(0).Item(0).ToString)
        ' A FrmFlagShow row from any other CodeKarbar means someone else has this decree open.
        ' That user's NameKarbar is shown and the edit stops.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        dt = objDbfunctions.FunQry("SELECT date_sodor FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' For a date_sodor shaped yyyy/mm/dd, Mid(...,1,4) gives the year and Mid(...,6,2) the
        ' month. When in_Etelate_mahane returns True, the edit stops.
        If in_Etelate_mahane(estakhdam, Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)), Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)), True, Trim(t1.Text)) = True Then
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The monthly check and the lock check are repeated after the prompt, because another user
        ' may have locked the decree while it was open.
        dt = objDbfunctions.FunQry("SELECT date_sodor FROM p_Ev_Ahkam_Moshakhasat where sh_hokm =N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If in_Etelate_mahane(estakhdam, Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 1, 4)), Val(Mid(Trim(dt.Rows(0).Item(0).ToString), 6, 2)), True, Trim(t1.Text)) = True Then
            Exit Sub
        End If

        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' This lock row is what the check above finds for other users, and what sabt and delete
        ' later remove.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & sh_hokm & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry("update p_Ev_Ahkam_Hogog set sabt='0',flag='1' where  sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        ' Only columns 1 and 2 become editable; column 0 stays read-only.
        Me.DataGridView1.ReadOnly = False
        Me.DataGridView1.Columns(0).ReadOnly = True
        Me.DataGridView1.Columns(1).ReadOnly = False
        Me.DataGridView1.Columns(2).ReadOnly = False


        ' These Enabled flags are the guards tested at the top of sabt, edite and delete. Save and
        ' delete become usable, and edit is blocked until the next save.
        ToolStripButton8.Enabled = True
        ToolStripButton10.Enabled = True
        ToolStripButton13.Enabled = True
        ToolStripButton9.Enabled = False

        If set_narmafzar.NoeMali = 3 And estakhdam = 1 Then

        End If


    End Sub
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        edite()
    End Sub
    ''' <summary>
    ''' Runs only in edit mode, because ToolStripButton10 is enabled by edite. It deletes every
    ''' p_Ev_Ahkam_Hogog row of the decree, not only the selected row, and releases this user's
    ''' lock.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton10.Enabled = False Then Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception
        End Try

        objDbfunctions.FunQry("delete from p_Ev_Ahkam_Hogog  where  sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

        t4.Clear()
        dg_show()
        set_sabt()

        Try
            ' Moves to column 1 of the first row; the Try absorbs the error when the reloaded grid
            ' has no rows.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)

        Catch ex As Exception
        End Try

    End Sub
    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        delete()
    End Sub
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' A lone "0" empties the box, so a zero amount shows as blank.
        If Trim(t4.Text) = "0" Then t4.Clear()

    End Sub
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' Builds two name_mazaya LIKE conditions: s as plain text and s1 passed through
        ' ClsFunction.toPersianSQL with an N prefix. Single quotes in the search text are doubled.
        ' For blank input, both become a single space, so concatenating them adds no condition.
        ' The grid is then reloaded with dg_show.
        If Trim(t3.Text) <> "" Then
            s = " and   name_mazaya  like  '%" & Replace(Trim(t3.Text), "'", "''") & "%'"
            s1 = " and " & ClsFunction.toPersianSQL("  name_mazaya  like  N'%" & Replace(Trim(t3.Text), "'", "''") & "%' ")
        Else
            s = " "
            s1 = " "
        End If
        dg_show()
    End Sub
    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        ' Enter jumps from the search box to column 1 of the first grid row; an empty grid is
        ' absorbed by the Try.
        If e.KeyCode = Keys.Enter Then
            Try
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)

            Catch ex As Exception
            End Try
        End If

    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' The Right key clears the grid selection and sends focus back to the search box t3.
        If e.KeyCode = Keys.Right = True Then
            Try
                Me.DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            t3.Focus()
        End If
        Try
            ' Enter or Down on the last row commits the edit and moves focus to the save button.
            ' When CurrentCell is Nothing, for example after the Right key cleared it, the
            ' exception is caught.
            If Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.Rows.Count - 1 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
                Me.DataGridView1.EndEdit()
                Me.ActiveControl = BindingNavigator1
                ToolStripButton8.Select()
                Me.DataGridView1.CurrentCell.Selected = False
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Opens F_Frm_Ev_Ahkam_Sayer only if either query finds rows; otherwise an error is shown.
    ''' Outside edit mode the dialog opens directly, and the later sabt() call returns True at once.
    ''' In edit mode the dialog is skipped here, and sabt() saves and may open it itself.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        dt = objDbfunctions.FunQry("select olaviat FROM p_Ev_Ahkam_Moshakhasat_show where  code_p='" & Replace(Trim(t1.Text), "'", "''") & "' and sh_hokm=N'" & sh_hokm & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and  noe_hokm =N'حقوق'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            dt = objDbfunctions.FunQry(" SELECT noe,vaziat FROM p_Ev_Anvae_Hokm where anvan =N'" & anvan & "' and (vaziat=N'تغییر نوع بیمه' or vaziat=N'تغییر نوع مالیات')       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "سایر عوامل برای حکم مورد نظر غیر فعال است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                Exit Sub
            End If
        End If

        If ToolStripButton8.Enabled = False Then
            Try
                F_Frm_Ev_Ahkam_Sayer.sh_hokm = sh_hokm
                F_Frm_Ev_Ahkam_Sayer.t1.Text = Trim(t1.Text)
                F_Frm_Ev_Ahkam_Sayer.t2.Text = Trim(t2.Text)
                F_Frm_Ev_Ahkam_Sayer.ShowDialog()
                F_Frm_Ev_Ahkam_Sayer.Dispose()
            Catch ex As Exception

            End Try
        End If

        If sabt() = False Then Exit Sub


    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Me.Close()

    End Sub

End Class
