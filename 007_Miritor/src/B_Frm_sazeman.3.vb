' Saves an organization record for the current scope and decides whether one may be deleted.
' sabt_sazeman validates the form fields and rejects a name already used with the same branch and
' type. It confirms the branch still exists, asks the user, repeats the duplicate check, then
' inserts or updates p_sazeman and resets the form. delete_sazeman_chek looks for the code in the
' tables that refer to it and returns whether deletion may go ahead. Both methods take the code
' from TextboxX_chekadAll7 and filter their p_ table queries by the five set_data scope keys, so
' records from another scope are not matched.
Imports System.Data.SqlClient
Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

#Region "Declare"
#End Region

    ''' <summary>
    ''' The checks run in order and stop at the first failure, focusing the field at fault so the
    ''' user can correct it and save again.
    ''' </summary>
    Private Sub sabt_sazeman()
        If Trim(TextboxX_chekadAll8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام سازمان را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
        ElseIf Trim(TextBox3.Text) = "" Or code_shobe = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا شعبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
        ElseIf ComboBox1.SelectedIndex = 0 And Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره حساب را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
        Else
            ' Looks for another record with the same trimmed name, branch and type in this scope.
            ' The code_sazeman <> current code test keeps an edited record from matching itself:
            ' editing code 5 excludes 5, while an existing code 8 with the same name, branch and
            ' type blocks the save and the message reports 8. Quotes are doubled to keep the names
            ' inside the SQL literals.
            dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman <>'" & Val(TextboxX_chekadAll7.Text) & "' and name_sazeman = N'" & Replace(Trim(TextboxX_chekadAll8.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_shobe = '" & code_shobe & "' and noe=N'" & Replace(Trim(ComboBox1.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا با کد " & Val(dt.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll8.Focus()
            Else
                ' Confirms the chosen branch row still exists, since it may have been removed
                ' after it was picked.
                dt = objDbfunctions.FunQry("SELECT code_shobe FROM p_shobe where code_shobe ='" & code_shobe & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "شعبه فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Else
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                        Exit Sub
                    End If

                    ' The same duplicate query runs again because the confirmation dialog can stay
                    ' open while another user saves a matching record.
                    dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman <>'" & Val(TextboxX_chekadAll7.Text) & "' and name_sazeman = N'" & Replace(Trim(TextboxX_chekadAll8.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and code_shobe = '" & code_shobe & "' and noe=N'" & Replace(Trim(ComboBox1.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count > 0 Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا با کد " & Val(dt.Rows(0).Item(0).ToString) & " ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        TextboxX_chekadAll8.Focus()
                        Exit Sub
                    End If

                    ' s holds the code to store; it is replaced only when a new record is saved
                    ' with an empty code box.
                    Dim s As Integer = Val(TextboxX_chekadAll7.Text)
                    ' Whether the code already exists in this scope decides between insert and
                    ' update; a typed code that is not found is inserted with that code rather
                    ' than rejected.
                    dt = objDbfunctions.FunQry("SELECT code_sazeman FROM p_sazeman where code_sazeman ='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    Dim insert As New SqlClient.SqlCommand
                    insert.Connection = ClsFunction.setcon()
                    If dt.Rows.Count < 1 Then
                        If Trim(TextboxX_chekadAll7.Text) = "" Then
                            ' A blank code box means a new record, and max_code_sazeman provides
                            ' its code.
                            s = max_code_sazeman()
                        End If
                        insert.CommandText = "insert into p_sazeman(code_sazeman,name_sazeman,code_shobe,sabt,geyre_faal,noe,flag, " & _
                            " code_a, code_sh, code_b, code_da, code_dy,Shomarehesab)values(@code_sazeman,@name_sazeman,@code_shobe,@sabt,@geyre_faal,@noe,@flag , " & _
                            " @code_a, @code_sh, @code_b, @code_da, @code_dy,@Shomarehesab)"
                        ' The key and scope columns are parameters only on the insert path; the
                        ' update fixes them through literals in its WHERE clause and never changes
                        ' them, so its text must not name these parameters.
                        insert.Parameters.AddWithValue("@code_sazeman", s)
                        insert.Parameters.AddWithValue("@code_a", set_data.code_a)
                        insert.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        insert.Parameters.AddWithValue("@code_b", set_data.code_b)
                        insert.Parameters.AddWithValue("@code_da", set_data.code_da)
                        insert.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                    Else
                        ' The update matches by code and scope only, so it may rename the record
                        ' or move it to another branch; the duplicate checks above are what keep
                        ' name, branch and type unique.
                        insert.CommandText = " update p_sazeman set flag=@flag,name_sazeman=@name_sazeman,code_shobe=@code_shobe,sabt=@sabt,geyre_faal=@geyre_faal,noe=@noe,Shomarehesab=@Shomarehesab where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                    End If

                    ' These parameters are shared by both statements, so they are added once after
                    ' the insert/update choice.
                    insert.Parameters.AddWithValue("@name_sazeman", Trim(TextboxX_chekadAll8.Text))
                    insert.Parameters.AddWithValue("@code_shobe", code_shobe)
                    insert.Parameters.AddWithValue("@geyre_faal", CheckBox1.Checked)
                    insert.Parameters.AddWithValue("@noe", Trim(ComboBox1.Text))
                    ' sabt is always saved as 1 and flag as 0, on both insert and update.
                    insert.Parameters.AddWithValue("@sabt", 1)
                    insert.Parameters.AddWithValue("@flag", 0)
                    insert.Parameters.AddWithValue("@Shomarehesab", Trim(TextboxX_chekadAll3.Text))
                    Try
                        insert.ExecuteNonQuery()
                        ' Runs only after a successful save and removes this user's FrmFlag entry
                        ' for this form, keyed by the form name with "_1" appended and by the code
                        ' box value. For a new record the box is still blank here, so the key uses
                        ' the box's value rather than s.
                        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" + Me.Name.Trim + "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll7.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    Catch ex As SqlException
                        ' This matches SQL Server's message text for FK_p_sazeman_p_shobe. The
                        ' text covers the case where the branch was deleted after the check above
                        ' but before this save. The branch picker is then reopened. Any other
                        ' SqlException is shown and the form keeps the user's input.
                        If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_sazeman_p_shobe'. The conflict occurred in database 'Chekad'") Then
                            Pmsgbox.ShowMessage(1, "شعبه فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            TextBox3.Focus()
                            ' The branch picker is told which form opened it through frm_name
                            ' before it is shown modally, and it is disposed once closed.
                            F1_Frm_ShobeA.frm_name = "Form_sazeman"
                            F1_Frm_ShobeA.ShowDialog()
                            F1_Frm_ShobeA.Dispose()
                            Exit Sub
                        End If
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                    ' The allocated code is announced only for a record saved without a typed
                    ' code; edits and typed codes save silently.
                    If Trim(TextboxX_chekadAll7.Text) = "" Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & s & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                    ' Reached only after a successful save; every failure path above exits first.
                    reset_sazeman()
                    Try
                        ' Moves the grid cursor to the last row and then clears its highlight.
                        ' With an empty grid the index is -1, the assignment throws, and the empty
                        ' Catch ignores it.
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
                        DataGridView1.CurrentCell.Selected = False
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the current code is not used elsewhere; otherwise it shows a message and
    ''' returns False, and a delete should proceed only on True.
    ''' </summary>
    Private Function delete_sazeman_chek() As Boolean
        delete_sazeman_chek = False
        ' This local dt shadows the dt that sabt_sazeman uses, so the check leaves that one
        ' untouched.
        Dim dt As New DataTable
        Dim qry As String = ""
        ' Each SELECT returns one column of matching codes, and UNION merges them, so a single row
        ' from any of these tables is enough to block the delete.
        qry = "SELECT code_sazeman FROM p_bank where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_sazeman FROM p_etelaate_maliat where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_sazeman FROM p_kargah where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_sazeman FROM p_ep_Bank where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_sazeman FROM p_av_moarefi_kosorat where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_sazeman FROM p_av_moarefi_taahodat where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_sazeman FROM p_av_moarefi_vam where code_sazeman='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "

        ' p_Ev_Ahkam_Sayer refers to the organization through three different columns, each
        ' checked separately; a match in any one counts as use.
        qry = qry & " union SELECT code_bimedarmani FROM p_Ev_Ahkam_Sayer where code_bimedarmani='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_bimedana FROM p_Ev_Ahkam_Sayer where code_bimedana='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        qry = qry & " union SELECT code_bimealborz FROM p_Ev_Ahkam_Sayer where code_bimealborz='" & Val(TextboxX_chekadAll7.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        ' qry is always filled above, so the query always runs.
        If Not qry = "" Then
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            ' Any row at all means the code is referenced, so the function leaves with the False
            ' set at its start.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        delete_sazeman_chek = True
    End Function
End Class
