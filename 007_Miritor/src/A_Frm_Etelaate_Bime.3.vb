' Lists, saves and deletes p_kargah rows and binds them to DataGridView1. Every query is filtered
' by the five set_data codes (code_a, code_sh, code_b, code_da, code_dy). TextboxX_chekadAll9
' holds the code of the row being edited. When it is empty, sabt_kargah inserts a row with a code
' from max_code_kargah; otherwise it updates that code. Save and delete both repeat their checks
' after the user confirms, then call reset_kargah, which clears the code box and rebinds the grid
' through dg_show_kargah. Most steps fill the shared dt and read it straight away.
Imports System.Data.SqlClient
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the grid from the p_kargah_show view for the current scope, ordered by code_kargah.
    ''' Columns are mapped by position, so the designer grid needs at least eight columns in the
    ''' order code_kargah, shomare_kargah, name_kargah, geyre_faal, radif_peyman, name_karfarma,
    ''' name_shobe, address.
    ''' </summary>
    Public Sub dg_show_kargah()
        Try
            ' If unbinding throws, the method gives up and leaves the old binding in place.
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT code_kargah,shomare_kargah,name_kargah,geyre_faal,radif_peyman,name_karfarma,name_shobe,address from p_kargah_show  where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by code_kargah ", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_kargah"
        DataGridView1.Columns(1).DataPropertyName = "shomare_kargah"
        DataGridView1.Columns(2).DataPropertyName = "name_kargah"
        DataGridView1.Columns(3).DataPropertyName = "geyre_faal"
        DataGridView1.Columns(4).DataPropertyName = "radif_peyman"
        DataGridView1.Columns(5).DataPropertyName = "name_karfarma"
        DataGridView1.Columns(6).DataPropertyName = "name_shobe"
        DataGridView1.Columns(7).DataPropertyName = "address"
        ' CurrentRow is Nothing when the grid is empty; the exception is swallowed so an empty
        ' result still loads, with no row selected.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' An empty TextboxX_chekadAll9 is what makes the next save an insert, so resetting must
    ''' leave it empty.
    ''' </summary>
    Private Sub reset_kargah()
        ' Setting a space first means Clear always changes the text, rather than clearing a box
        ' that is already empty.
        TextboxX_chekadAll9.Text = " "
        TextboxX_chekadAll9.Clear()
        ' Rebinding here makes the grid show the row that was just saved or deleted.
        dg_show_kargah()
        TextboxX_chekadAll24.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates the form, asks for confirmation, then inserts a new p_kargah row or updates the
    ''' one whose code is in TextboxX_chekadAll9. Each failed check shows an error, focuses the box
    ''' at fault and exits without writing.
    ''' </summary>
    Private Sub sabt_kargah()
        Dim cod_ As Integer

        If Trim(TextboxX_chekadAll24.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد کارگاه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll24.Focus()
            Exit Sub
        End If

        ' Checks for a duplicate shomare_kargah within scope, excluding the row being edited. Val
        ' of an empty code box is 0, so for a new record only code_kargah '0' is excluded and any
        ' match counts as a duplicate. When editing code 12, row 12 is excluded so it can keep its
        ' own number. Apostrophes are doubled so the typed number may contain one.
        dt = objDbfunctions.FunQry("SELECT shomare_kargah FROM p_kargah where shomare_kargah =" & "'" & Replace(Trim(TextboxX_chekadAll24.Text), "'", "''") & "' and code_kargah <> '" & Val(TextboxX_chekadAll9.Text) & "'" & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد کارگاه فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll24.Focus()
            Exit Sub
        End If

        If Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام کارگاه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If


        If Trim(TextboxX_chekadAll11.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام کارفرما را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll11.Focus()
            Exit Sub
        End If
        ' A branch needs both display text and a nonzero code_sazeman; text alone is rejected.
        If Trim(TextboxX_chekadAll6.Text) = "" Or code_sazeman = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا شعبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll6.Focus()
            Exit Sub
        End If

        If Trim(TextboxX_chekadAll12.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا آدرس را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll12.Focus()
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' Repeats the duplicate check after the confirmation dialog, so a matching row saved while
        ' the dialog was open is still caught.
        dt = objDbfunctions.FunQry("SELECT shomare_kargah FROM p_kargah where shomare_kargah =" & "'" & Replace(Trim(TextboxX_chekadAll24.Text), "'", "''") & "' and code_kargah <> '" & Val(TextboxX_chekadAll9.Text) & "'" & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد کارگاه فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll24.Focus()
            Exit Sub
        End If

        ' Val stops at the first non-numeric character, so "15a" gives 15 and "" gives 0; an empty
        ' box is replaced by max_code_kargah below.
        cod_ = Val(TextboxX_chekadAll9.Text)
        If Trim(TextboxX_chekadAll9.Text) = "" Then
            cod_ = max_code_kargah()
        End If
        ' Whether cod_ already exists in scope decides the statement: no row means insert,
        ' otherwise update.
        dt = objDbfunctions.FunQry("SELECT code_kargah FROM p_kargah where code_kargah ='" & cod_ & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Dim com As New SqlCommand
        com.Connection = ClsFunction.setcon()
        If dt.Rows.Count < 1 Then
            If Trim(TextboxX_chekadAll9.Text) = "" Then
                cod_ = max_code_kargah()
            End If
            ' Only the insert takes @code_kargah; the update's WHERE clause uses Val of the code
            ' box instead.
            com.CommandText = "insert into p_kargah( code_kargah, shomare_kargah, name_kargah, radif_peyman, name_karfarma, code_sazeman, address, nerkhe_hage_bime, geyre_faal, sabt,flag ,  code_a, code_sh, code_b, code_da, code_dy)values( @code_kargah, @shomare_kargah, @name_kargah, @radif_peyman, @name_karfarma, @code_sazeman, @address, @nerkhe_hage_bime, @geyre_faal, @sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            com.Parameters.AddWithValue("@code_kargah", cod_)
        Else
            com.CommandText = " update p_kargah set shomare_kargah=@shomare_kargah, name_kargah=@name_kargah, radif_peyman=@radif_peyman, name_karfarma=@name_karfarma, code_sazeman=@code_sazeman, address=@address, nerkhe_hage_bime=@nerkhe_hage_bime, geyre_faal=@geyre_faal, sabt=@sabt,flag=@flag where code_kargah='" & Val(TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        End If
        com.Parameters.AddWithValue("@shomare_kargah", Trim(TextboxX_chekadAll24.Text))
        com.Parameters.AddWithValue("@name_kargah", Trim(TextboxX_chekadAll1.Text))
        com.Parameters.AddWithValue("@radif_peyman", Trim(TextboxX_chekadAll10.Text))

        com.Parameters.AddWithValue("@name_karfarma", Trim(TextboxX_chekadAll11.Text))
        com.Parameters.AddWithValue("@code_sazeman", code_sazeman)
        com.Parameters.AddWithValue("@address", Trim(TextboxX_chekadAll12.Text))
        ' Val turns non-numeric or empty text into 0, so an empty rate box saves 0 rather than
        ' raising an error.
        com.Parameters.AddWithValue("@nerkhe_hage_bime", Val(TextboxX_chekadAll13.Text))
        com.Parameters.AddWithValue("@geyre_faal", CheckBox1.Checked)
        ' Every save, whether insert or update, writes sabt = 1 and flag = 0.
        com.Parameters.AddWithValue("@sabt", 1)
        com.Parameters.AddWithValue("@flag", 0)
        ' The insert stores these scope values in its columns; the update fixes scope in its WHERE
        ' text, so these parameters only take effect on insert.
        com.Parameters.AddWithValue("@code_a", set_data.code_a)
        com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        com.Parameters.AddWithValue("@code_b", set_data.code_b)
        com.Parameters.AddWithValue("@code_da", set_data.code_da)
        com.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Try
            com.ExecuteNonQuery()
            ' After a successful write, this removes the current user's FrmFlag row for this form
            ' name with the suffix _1 and the edited code. For a new record the code term is Val
            ' of an empty box, which is 0.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll9.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Catch ex As System.Data.SqlClient.SqlException
            ' InStr returns 0 when the text is absent. Only the foreign-key conflict on
            ' code_sazeman gets its own message and moves focus to the branch box; any other
            ' SqlException shows its raw text. Both paths exit before reset, so the typed values
            ' stay for correction.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_kargah_p_sazeman'. The conflict occurred in database 'Fensaro'") <> 0 Then
                Pmsgbox.ShowMessage(1, "شعبه فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll6.Focus()
                Exit Sub
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' The box is still empty only after an insert from a blank code, so only new records
        ' report the assigned cod_.
        If Trim(TextboxX_chekadAll9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & cod_ & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        reset_kargah()
        Try
            ' Moves the current cell to the last grid row without leaving it highlighted. On an
            ' empty grid, Rows.Count - 1 is -1 and the resulting exception is swallowed.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Returns False, after showing an error, when p_Ev_Ahkam_Sayer has a row in scope whose
    ''' code_taminejtemai equals the code in TextboxX_chekadAll9; otherwise returns True. Declaring
    ''' a local dt keeps this check from overwriting the shared dt.
    ''' </summary>
    Private Function delete_kargah_chek() As Boolean


        ' Assigning to the function name sets the return value, so an early Exit Function returns
        ' False.
        delete_kargah_chek = False
        Dim dt As New DataTable
        Dim str As String
        str = "SELECT code_kargah FROM p_Ev_Ahkam_Sayer where code_taminejtemai ='" & Val(TextboxX_chekadAll9.Text) & "'" & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
        If str <> "" Then
            dt = objDbfunctions.FunQry(str, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If

        End If

        delete_kargah_chek = True
    End Function

    ''' <summary>
    ''' Deletes the p_kargah row whose code is in TextboxX_chekadAll9, but only after checking that
    ''' the row exists and is not referenced, and that the user confirms.
    ''' </summary>
    Private Sub delete_kargah()
        If Trim(TextboxX_chekadAll9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll9.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_kargah FROM p_kargah where code_kargah ='" & Val(TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_chekadAll9.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If delete_kargah_chek() = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub


        ' The reference check runs again after the dialog, so a reference added while it was open
        ' still blocks the delete.
        If delete_kargah_chek() = False Then Exit Sub
        Try
            ' The FrmFlag row is removed before the p_kargah row, so it is already gone if the
            ' second delete then fails.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_chekadAll9.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete from p_kargah where code_kargah='" & Val(TextboxX_chekadAll9.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            reset_kargah()
        Catch ex As Exception
            ' Any exception from either delete is reported as the in-use message, and reset is
            ' skipped so the code stays in the box.
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

End Class
