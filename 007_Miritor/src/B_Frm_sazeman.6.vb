' Saves and deletes p_shobe rows from the values in this form's text boxes, with every query
' limited to the current code_a, code_sh, code_b, code_da and code_dy values in set_data.
' sabt_shobe validates the inputs and rejects a row that duplicates another code's name, number
' and registration values. It then either inserts a new row, taking a code from max_code_shobe
' when the code box is empty, or updates the existing row through one parameterised command.
' delete_shobe confirms the row exists and calls delete_shobe_chek before and after the user's
' confirmation, so a reference from p_sazeman blocks the delete. Both paths clear the matching
' FrmFlag entry through FunQry_sys and end with reset_shobe, and the shared dt field carries each
' lookup's result to the check that follows it.
Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

#Region "شعبه"
    Private Sub sabt_shobe()
        Dim code As Integer
        Dim cmd As SqlClient.SqlCommand

        ' The name is always required, but the two account-code checks below apply only when
        ' set_narmafzar.NoeMali is nonzero.
        If Trim(TextboxX_fensaroAll2.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام شعبه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll2.Focus()
            Exit Sub
        End If
        If Trim(TextboxX3.Text) = "" And set_narmafzar.NoeMali <> 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX3.Focus()
            Exit Sub
        End If

        ' The message reports an empty TextBoxX2 as the account code typed in TextboxX3 not being
        ' found.
        If Trim(TextBoxX2.Text) = "" And set_narmafzar.NoeMali <> 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextboxX3.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX3.Focus()
            Exit Sub
        End If

        ' Excluding the current code means re-saving an edited row does not match itself. For
        ' example, editing code 5 unchanged passes, but if code 7 already holds the same name,
        ' number, registration and economic values, the save stops and reports 7. With an empty
        ' code box, Val gives 0, so every row in scope except code 0 is compared.
        dt = objDbfunctions.FunQry("SELECT code_shobe FROM p_shobe where code_shobe <>'" & Val(TextboxX_fensaroAll1.Text) & "' and name_shobe=N'" & Trim(TextboxX_fensaroAll2.Text).Replace("'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and shomare_shobe=N'" & Trim(TextboxX_fensaroAll9.Text).Replace("'", "''") & "'and shomare_sabt='" & Val(TextboxX_fensaroAll5.Text) & "'and code_egtesadi='" & Val(TextboxX_fensaroAll4.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا با کد " & Val(dt.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll2.Focus()
            Exit Sub
        End If


        If set_narmafzar.NoeMali <> 0 Then
        End If
        If set_narmafzar.NoeMali <> 0 Then
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' Runs the same duplicate lookup again after the confirmation dialog, so a matching row
        ' saved while the dialog was open is still rejected.
        dt = objDbfunctions.FunQry("SELECT code_shobe FROM p_shobe where code_shobe <>'" & Val(TextboxX_fensaroAll1.Text) & "' and name_shobe=N'" & Trim(TextboxX_fensaroAll2.Text).Replace("'", "''") & "'   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and shomare_shobe=N'" & Trim(TextboxX_fensaroAll9.Text).Replace("'", "''") & "'and shomare_sabt='" & Val(TextboxX_fensaroAll5.Text) & "'and code_egtesadi='" & Val(TextboxX_fensaroAll4.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا با کد " & Val(dt.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll2.Focus()
            Exit Sub
        End If

        If set_narmafzar.NoeMali <> 0 Then
        End If


        ' Val of an empty box is 0, so code starts at 0 for a new entry until max_code_shobe
        ' replaces it.
        code = CInt(Val(TextboxX_fensaroAll1.Text))


        ' Whether this code already exists in scope decides between INSERT and UPDATE.
        dt = objDbfunctions.FunQry("SELECT code_shobe FROM p_shobe where code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        cmd = New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' If no row exists but the user typed a code, that typed code is inserted as is, and only
        ' an empty box triggers automatic numbering.
        If dt.Rows.Count < 1 Then
            If Trim(TextboxX_fensaroAll1.Text) = "" Then

                code = max_code_shobe()
                ' max_code_shobe returning 0 is treated as no code being available, and nothing is
                ' written.
                If code = 0 Then
                    Pmsgbox.ShowMessage(1, "کد جدید قابل تخصیص نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_fensaroAll2.Focus()
                    Exit Sub
                End If
            End If
            cmd.CommandText = "insert into p_shobe(code_shobe,name_shobe,code_egtesadi,shomare_sabt,address,code_t,code_m,code_k,code_g,sabt,shomare_shobe,flag,code_t2,  code_a, code_sh, code_b, code_da, code_dy,CodeSazman,code_v1,code_v2)values(@code_shobe,@name_shobe,@code_egtesadi,@shomare_sabt,@address,@code_t,@code_m,@code_k,@code_g,@sabt,@shomare_shobe,@flag,@code_t2 ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@CodeSazman,@code_v1,@code_v2)"
            ' Only the insert binds the code and scope keys as parameters, because the update puts
            ' them in its WHERE text instead.
            cmd.Parameters.AddWithValue("@code_shobe", code)

            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Else

            ' The row is matched by the code box value plus the five scope keys, and the SET list
            ' uses the parameters added below.
            cmd.CommandText = " update p_shobe set flag=@flag,name_shobe=@name_shobe,code_egtesadi=@code_egtesadi,shomare_sabt=@shomare_sabt,address=@address,code_t=@code_t,code_m=@code_m,code_k=@code_k,code_g=@code_g,sabt=@sabt,shomare_shobe=@shomare_shobe,code_t2=@code_t2,CodeSazman=@CodeSazman,code_v1=@code_v1,code_v2=@code_v2  where code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

        End If

        ' These parameters are added after either statement has been chosen, so both INSERT and
        ' UPDATE share them.
        cmd.Parameters.AddWithValue("@name_shobe", Trim(TextboxX_fensaroAll2.Text))
        cmd.Parameters.AddWithValue("@code_egtesadi", Val(TextboxX_fensaroAll4.Text))
        cmd.Parameters.AddWithValue("@shomare_sabt", Val(TextboxX_fensaroAll5.Text))
        cmd.Parameters.AddWithValue("@address", Trim(TextboxX_fensaroAll6.Text))
        ' code_t, code_m, code_k, code_g, code_t2, code_v1 and code_v2 come from form-level fields
        ' rather than from controls, so they must be set before saving.
        cmd.Parameters.AddWithValue("@code_t", code_t)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_g", code_g)
        ' Every save writes sabt as 1 and flag as 0, whether it inserts or updates.
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.Parameters.AddWithValue("@shomare_shobe", Trim(TextboxX_fensaroAll9.Text))
        cmd.Parameters.AddWithValue("@code_t2", code_t2)
        cmd.Parameters.AddWithValue("@CodeSazman", Val(TCodeSazman.Text.Trim))
        cmd.Parameters.AddWithValue("@code_v1", code_v1)
        cmd.Parameters.AddWithValue("@code_v2", code_v2)
        cmd.ExecuteNonQuery()
        ' Removes the FrmFlag entry for this form (name plus "_2"), this user and this code with
        ' salmali '0'. After an automatic insert the box is empty, so code 0 is the value matched
        ' here.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Name.Trim & "_2'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' The assigned code is shown only when it was generated, since a typed code is already
        ' visible to the user.
        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        Call reset_shobe()
        ' Moves the grid to its last row and clears the selection. On an empty grid the index is
        ' -1, and the exception is swallowed so the save still completes.
        Try
            DataGridView2.CurrentCell = DataGridView2.Rows(DataGridView2.Rows.Count - 1).Cells(0)
            DataGridView2.CurrentCell.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns True only when no p_sazeman row in the current scope uses this code_shobe. Otherwise
    ''' it shows the in-use error and returns False, so callers only need to exit.
    ''' </summary>
    Private Function delete_shobe_chek() As Boolean
        delete_shobe_chek = False
        Dim dt_ As New DataTable
        Dim Str As String = ""


        Str = "SELECT code_shobe FROM p_sazeman where code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "


        If Str <> "" Then
            dt_ = objDbfunctions.FunQry((Str), ClsFunction.DataType.DataTable)
            If dt_.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delete_shobe_chek = True
    End Function
    ''' <summary>
    ''' Deletes the p_shobe row named by the code box once it exists, is unreferenced and the user
    ''' confirms.
    ''' </summary>
    Private Sub delete_shobe()

        If Trim(TextboxX_fensaroAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll1.Focus()
            Exit Sub
        End If

        ' Uses Val on the box, so a non-numeric entry becomes 0 and is reported as not existing
        ' unless a row with code 0 exists.
        dt = objDbfunctions.FunQry("SELECT code_shobe FROM p_shobe where code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If delete_shobe_chek() = False Then
            Exit Sub
        End If


        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        ' Repeats the reference check after the dialog, so a p_sazeman row added while the user
        ' was deciding still blocks the delete.
        If delete_shobe_chek() = False Then
            Exit Sub
        End If

        ' Any exception from either delete is reported with the same in-use message, and
        ' reset_shobe is then skipped, leaving the form as it was.
        Try
            objDbfunctions.FunQry(" delete from p_shobe where code_shobe ='" & Val(TextboxX_fensaroAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The FrmFlag entry is removed only after the p_shobe delete has returned without an
            ' exception.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Name.Trim & "_2'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll1.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            Call reset_shobe()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

#End Region

End Class
