' Handles keyboard navigation between the signatory text boxes and maintains the p_raste rows that
' belong to the current scope, which is the five set_data codes (code_a, code_sh, code_b, code_da,
' code_dy). Enter and the arrow keys move focus along the signatory boxes and run a conditional
' check, and the last box hands focus to the navigator's save button. The "sabt raste" region uses
' max_code_raste to pick new codes and dg_show_raste to fill DataGridView5, and it inserts,
' updates and deletes rows. Deletion first checks p_ep_maliat for references. These methods share
' the class-level dt table and the s1 filter string. Each successful save or delete ends in
' reset_raste, which clears s1 and reloads the grid.
Imports System.Data.SqlClient

Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

#Region "Initialize Variable"
#End Region

    ''' <summary>
    ''' Up moves back to TextboxX_fensaroAll22, and Down or Enter runs the check and then moves on
    ''' to TextboxX_fensaroAll24. The two If statements are tested separately, but no key matches
    ''' both.
    ''' </summary>
    Private Sub TextboxX_fensaroAll23_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll23.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_fensaroAll22.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' The surname is required only once TextboxX_fensaroAll21 has text. Until then the
            ' field may be left blank.
            If Trim(TextboxX_fensaroAll23.Text) = "" And Trim(TextboxX_fensaroAll21.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی صاحب امضاء مجاز(دوم) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll23.Focus()
            Else
                TextboxX_fensaroAll24.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Applies the same conditional rule as the previous box, with TextboxX_fensaroAll21 deciding
    ''' whether the field is required. Because this is the last box in the chain, a passing check
    ''' leaves the text boxes and goes to the save button.
    ''' </summary>
    Private Sub TextboxX_fensaroAll24_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll24.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_fensaroAll23.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextboxX_fensaroAll24.Text) = "" And Trim(TextboxX_fensaroAll21.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا سمت صاحب امضاء مجاز(دوم) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll24.Focus()
            Else
                ' The navigator becomes the active control before the button is selected, so
                ' keyboard focus moves onto the tool strip that holds SaveToolStripButton.
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Every typed character is replaced with ChrW(0), which throws the keystroke away. ComboBox1
    ''' and ComboBox2 therefore take no typed text, and a value can only be picked from the list.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox1.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
#Region "sabt raste"

    ''' <summary>
    ''' Returns the next code in the current scope. MAX returns NULL when no rows match, ToString
    ''' turns that into an empty string, and Val turns it into 0, so the first code is 1. For
    ''' example, a current max of 41 gives 42, and a max of 9999 gives 10000, which is turned into
    ''' 0.
    ''' </summary>
    Private Function max_code_raste() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_raste) as [max] FROM p_raste  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_raste = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_raste = 1
        End If
        If max_code_raste > 9999 Then
            max_code_raste = 0
        End If
    End Function
    ''' <summary>
    ''' Reloads the grid for the current scope. s1 is appended as extra SQL after the scope
    ''' conditions, and an empty s1 shows every row. AutoGenerateColumns is False, so the designer's
    ''' columns are bound by position: column 0 gets code_raste and column 1 gets name_raste. If
    ''' clearing DataSource throws, the reload is skipped.
    ''' </summary>
    Public Sub dg_show_raste()
        Try
            DataGridView5.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT code_raste,name_raste from p_raste  where  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & s1 & " order by code_raste", ClsFunction.DataType.DataTable)
        DataGridView5.AutoGenerateColumns = False
        DataGridView5.DataSource = dt
        DataGridView5.Columns(0).DataPropertyName = "code_raste"
        DataGridView5.Columns(1).DataPropertyName = "name_raste"
        ' CurrentRow is Nothing on an empty grid, so the exception this causes is swallowed.
        Try
            DataGridView5.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Clears the code box, the name box and TextBox5/6, and empties s1 so the reload is not
    ''' filtered. Focus then goes to the name box, ready for the next entry.
    ''' </summary>
    Private Sub reset_raste()
        ' Setting a space before Clear changes Text twice, so TextChanged handlers still run when
        ' the box was already empty.
        TextboxX_fensaroAll5.Text = " "
        TextboxX_fensaroAll5.Clear()
        TextBox5.Clear()
        TextBox6.Clear()
        s1 = ""
        dg_show_raste()
        TextboxX_fensaroAll6.Focus()
        Try
            DataGridView5.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves the name in TextboxX_fensaroAll6 under the code in TextboxX_fensaroAll5. The name must
    ''' not be blank, and it must not already belong to a different code in this scope. With a blank
    ''' code box, Val gives 0, so the duplicate check leaves out code 0 only.
    ''' </summary>
    Private Sub sabt_raste()
        If Trim(TextboxX_fensaroAll6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام رسته را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll6.Focus()
            Exit Sub
        Else
            dt = objDbfunctions.FunQry("SELECT name_raste FROM p_raste where name_raste =N'" & Trim(TextboxX_fensaroAll6.Text).Replace("'", "''") & "' and code_raste <> '" & Val(TextboxX_fensaroAll5.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "رسته مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll6.Focus()
                Exit Sub
            End If
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                Exit Sub
            Else
                ' The duplicate check runs again after the confirmation dialog, so a matching row
                ' saved while the question was open is still caught.
                dt = objDbfunctions.FunQry("SELECT name_raste FROM p_raste where name_raste =N'" & Trim(TextboxX_fensaroAll6.Text).Replace("'", "''") & "' and code_raste <> '" & Val(TextboxX_fensaroAll5.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "رسته مورد نظر قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_fensaroAll6.Focus()
                    Exit Sub
                End If

                Dim code As Integer
                ' Val reads the leading number, for example "12" gives 12 and a blank box gives 0.
                ' A blank box is then replaced by a generated code in the insert branch.
                code = Val(TextboxX_fensaroAll5.Text)
                dt = objDbfunctions.FunQry("SELECT code_raste FROM p_raste where code_raste ='" & code & "'     and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon

                ' Whether this inserts or updates depends on whether the code already exists in
                ' this scope. A blank box always inserts. A typed code that is not found is
                ' inserted as typed.
                If dt.Rows.Count < 1 Or Trim(TextboxX_fensaroAll5.Text) = "" Then   'add new
                    ' For example, with a blank code box and a current max of 7, the row is
                    ' inserted as code 8, and the message at the end reports 8.
                    If Trim(TextboxX_fensaroAll5.Text) = "" Then code = max_code_raste()
                    cmd.CommandText = "insert into p_raste(code_raste,name_raste,sabt,flag  ,  code_a, code_sh, code_b, code_da, code_dy)values(@code_raste,@name_raste,@sabt,@flag ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    ' Only the insert needs the scope parameters, because the update writes the
                    ' scope values straight into its WHERE text.
                    cmd.Parameters.AddWithValue("@code_raste", code)
                    cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                    cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                    cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                    cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                    cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                Else                            'update
                    ' An update keeps the code and scope and rewrites the name. It also sets sabt
                    ' back to 1 and flag back to 0.
                    cmd.CommandText = " update p_raste set flag=@flag,name_raste=@name_raste,sabt=@sabt where code_raste='" & Val(TextboxX_fensaroAll5.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
                End If
                ' These three parameters are added after the branch because both the insert and
                ' the update use them.
                cmd.Parameters.AddWithValue("@name_raste", Trim(TextboxX_fensaroAll6.Text))
                cmd.Parameters.AddWithValue("@sabt", 1)
                cmd.Parameters.AddWithValue("@flag", 0)
                cmd.ExecuteNonQuery()
                ' Removes this user's FrmFlag row with the "_3" suffix and salmali '0' for the
                ' code in the box, in the current scope.
                objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll5.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                ' The code is reported only when it was generated, since in that case the user
                ' never typed it.
                If Trim(TextboxX_fensaroAll5.Text) = "" Then Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_raste()
                Try
                    ' After reset_raste reloads the grid, the current cell moves to the last row,
                    ' which holds the highest code because of the order by, and is then
                    ' deselected. The Try swallows the error raised on an empty grid.
                    DataGridView5.CurrentCell = DataGridView5.Rows(DataGridView5.Rows.Count - 1).Cells(0)
                    DataGridView5.CurrentCell.Selected = False
                Catch ex As Exception
                End Try
            End If
        End If


    End Sub

    ''' <summary>
    ''' Returns True when no p_ep_maliat row in this scope uses the code. Otherwise it shows an
    ''' error and leaves through Exit Function while result is still False. qry is never empty, so
    ''' the lookup always runs.
    ''' </summary>
    Private Function delete_raste_chek() As Boolean
        Dim result As Boolean = False
        Dim dt As New DataTable
        Dim qry As String = ""
        qry = "SELECT code_p FROM p_ep_maliat where code_raste ='" & Val(TextboxX_fensaroAll5.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   "
        If qry <> "" Then
            dt = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
        End If
        result = True
        Return result
    End Function
    ''' <summary>
    ''' Deletion needs four things in order: a code in the box, a matching row in this scope, no
    ''' p_ep_maliat reference, and the user's confirmation.
    ''' </summary>
    Private Sub delete_raste()
        If Trim(TextboxX_fensaroAll5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_fensaroAll5.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_raste FROM p_raste where code_raste ='" & Val(TextboxX_fensaroAll5.Text) & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_fensaroAll5.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Not delete_raste_chek() Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The reference check runs a second time after the dialog, so a reference added while the
        ' question was open still stops the delete.
        If Not delete_raste_chek() Then Exit Sub
        Try
            ' The flag rows cleared here use the suffixes "_3" (category code) and "_1" (code from
            ' TextboxX_fensaroAll7) for this user.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_3'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll5.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_1'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & Val(TextboxX_fensaroAll7.Text) & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' The row is deleted after its flag rows are cleared. Any exception inside the Try,
            ' including one from this delete, shows the "in use" error, and then reset_raste does
            ' not run.
            objDbfunctions.FunQry("delete from p_raste where code_raste='" & Val(TextboxX_fensaroAll5.Text) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            reset_raste()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub


#End Region

End Class
