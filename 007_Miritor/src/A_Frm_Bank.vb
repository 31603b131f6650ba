' Maintains bank account records in the p_bank table: a grid lists them, a code box loads one
' record into the edit boxes, and Save, Edit, Delete and New are driven from the toolbar or by F4,
' F8, F5 and F2. Typing or picking a code raises TextboxX_chekadAll1_TextChanged, which fills the
' boxes and the public account fields code_g to code_t2, then calls set_sabt to decide whether the
' record is read-only, editable or new. edit() writes a FrmFlag lock row and marks the record with
' sabt=0 and flag=1. sabt() validates, inserts or updates with sabt=1 and flag=0, then removes
' that lock row. While a record is being edited, the code box is disabled, and that one flag
' blocks row picking, search filtering, New and closing the form.
Imports DevComponents.DotNetBar
Imports System.Data.SqlClient
''' <summary>
''' The shared field dt is overwritten by nearly every method, so each caller must read a query
''' result before calling anything else that queries.
''' </summary>
Public Class A_Frm_Bank
    Dim dt As New DataTable
    ''' <summary>
    ''' Holds the optional leading " where ..." fragment built by the two search boxes. dg_show
    ''' appends the fiscal-year condition to it, so it must be empty or start with "where".
    ''' </summary>
    Dim s1 As String
    ''' <summary>
    ''' The selected organisation and the account-tree codes of the chosen accounting account. They
    ''' are filled by the record loader and by the account-code lookup, and sabt writes them to the
    ''' database. They are public, so code outside this class can also set them.
    ''' </summary>
    Public code_sazeman, code_t, code_m, code_k, code_g, code_t2 As Integer
    ''' <summary>
    ''' When False, sabt asks the user to confirm before saving; when True, it saves without asking.
    ''' </summary>
    Dim sabte_closing As Boolean
    Public code_shobe As Integer

    ''' <summary>
    ''' Returns the next free bank code as one more than the current maximum. An aggregate with no
    ''' GROUP BY yields one row even on an empty table, so an empty table gives MAX = NULL, ToString
    ''' "", Val 0, and the result is 1. A maximum of 57 gives 58.
    ''' </summary>
    Private Function max_code() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_bank) as [max] FROM p_bank ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code = 1
        End If
        ' Results above 9999 are turned into 0. For example, a stored maximum of 9999 gives 10000,
        ' which becomes 0.
        If max_code > 9999 Then
            max_code = 0
        End If
    End Function

    ''' <summary>
    ''' Reloads the grid from p_bank_show with the current search filter s1. Rows are always limited
    ''' to the current fiscal year (id_salmali) or to rows with no year.
    ''' </summary>
    Public Sub dg_show()
        Dim str As String
        ' If the grid cannot be unbound, the refresh is abandoned rather than binding new data
        ' over it.
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' The year condition joins with "and" when s1 already supplies a WHERE clause and starts
        ' one otherwise. For example, s1 = " where shomare_hesab like N'%12%' " produces "... like
        ' N'%12%'  and (salmali=...)".
        If s1 <> "" Then
            str = " and (salmali='" & id_salmali & "' or salmali is null) "
        Else
            str = " where (salmali='" & id_salmali & "' or salmali is null) "
        End If
        dt = objDbfunctions.FunQry("SELECT code_bank,name_sazeman,shomare_hesab,name_shobe,shomare_shobe,address,code_h,name_h from p_bank_show  " & s1 & str & " order by code_bank", ClsFunction.DataType.DataTable)
        ' Columns are bound by name, not by query order, so the designer grid must have at least
        ' eight columns in this display order. Column 5 shows code_h even though address comes
        ' sixth in the SELECT.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_bank"
        DataGridView1.Columns(1).DataPropertyName = "name_sazeman"
        DataGridView1.Columns(2).DataPropertyName = "shomare_hesab"
        DataGridView1.Columns(3).DataPropertyName = "name_shobe"
        DataGridView1.Columns(4).DataPropertyName = "shomare_shobe"
        DataGridView1.Columns(5).DataPropertyName = "code_h"
        DataGridView1.Columns(6).DataPropertyName = "name_h"
        DataGridView1.Columns(7).DataPropertyName = "address"
        ' Leaves no row highlighted after a refresh. The Try absorbs the exception raised when the
        ' grid has no current row.
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Lets through only digits, '/' (47), '-' (45) and Backspace (8) in the account-number field
    ''' and its search box. Any other key is replaced by the null character, so nothing is typed.
    ''' </summary>
    Private Sub TextboxX_chekadAll3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox6.KeyPress, TextboxX_chekadAll3.KeyPress
        If IsNumeric(e.KeyChar) = False And Asc(e.KeyChar) <> 47 And Asc(e.KeyChar) <> 45 And Asc(e.KeyChar) <> 8 Then e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Returns the form to new-entry mode, clears both search filters and refreshes the grid.
    ''' </summary>
    Private Sub reset()
        ' A Tag of 0 stops the account-code lookup from opening the search dialog until a digit
        ' key is pressed again.
        TextboxX_chekadAll6.Tag = 0
        ' Setting a space first guarantees a text change, so Clear raises TextChanged even when
        ' the box was already empty. That handler then blanks the edit boxes, zeroes the account
        ' codes and calls set_sabt for a new record.
        TextboxX_chekadAll1.Text = " "
        TextboxX_chekadAll1.Clear()
        TextBoxX4.Clear()
        TextBox6.Clear()
        ' Clearing the search boxes may already have refreshed the grid through their TextChanged
        ' handlers. s1 is still reset here and the grid refreshed once more, so the grid is
        ' unfiltered even if neither box changed.
        s1 = ""
        dg_show()
        TextboxX_chekadAll8.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Validates the edit boxes, then inserts a new record or updates the loaded one. It returns
    ''' True only after a successful write. Each failed check shows a message, focuses the offending
    ''' box and returns False.
    ''' </summary>
    Private Function sabt() As Boolean
        Dim code, i As Integer
        Dim cmd As SqlClient.SqlCommand
        sabt = False
        ' The Save button's Enabled state is the mode flag set by set_sabt and set_sabt_edit, so
        ' F4 cannot save a read-only record.
        If SaveToolStripButton.Enabled = False Then Exit Function
        If Trim(TextboxX_chekadAll8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا نام بانک را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Function
        End If
        If Trim(TextboxX_chekadAll3.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا شماره حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Function
        End If
        ' Duplicate account number within the same organisation, excluding the record being
        ' edited. For a new record the blank code box gives Val 0, so "code_bank <> '0'" excludes
        ' nothing.
        dt = objDbfunctions.FunQry("SELECT code_bank FROM p_bank where code_sazeman ='" & code_sazeman & "' and code_bank <> '" & Val(TextboxX_chekadAll1.Text) & "' and  shomare_hesab='" & Trim(TextboxX_chekadAll3.Text).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "شماره حساب فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll3.Focus()
            Exit Function
        End If
        ' TextBoxX1 holds the account name resolved from the account code, so an empty name means
        ' the code did not resolve.
        If Trim(TextBoxX1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد حسابداری را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll6.Focus()
            Exit Function
        End If
        ' The same four account-tree codes may not be assigned to two bank records of one
        ' organisation.
        dt = objDbfunctions.FunQry("SELECT code_bank FROM p_bank where code_sazeman ='" & code_sazeman & "' and code_bank <> '" & Val(TextboxX_chekadAll1.Text) & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "کد حسابداری فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll6.Focus()
            Exit Function
        End If
        If Trim(TextboxX_chekadAll4.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تلفن را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll4.Focus()
            Exit Function
        End If
        ' The account-code checks apply only when NoeMali is non-zero. With NoeMali = 0 the load
        ' handler disables the account-code box.
        If Trim(TextboxX_chekadAll6.Text) = "" And NoeMali <> 0 Then
            Pmsgbox.ShowMessage(1, "لطفا کد حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll6.Focus()
            Exit Function
        End If
        If Trim(TextBoxX1.Text) = "" And NoeMali <> 0 Then
            Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextboxX_chekadAll6.Text) & " موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll6.Focus()
            Exit Function
        End If
        If NoeMali <> 0 Then
            ' Confirms that the chosen account code still exists in hasab_kol for this fiscal year
            ' with the same four tree codes.
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & Trim(TextboxX_chekadAll6.Text).Replace("'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextboxX_chekadAll6.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll6.Focus()
                Exit Function
            End If
        End If
        ' The account and account-number checks run again after the confirmation dialog. Another
        ' user may change the data while the dialog waits for an answer.
        If sabte_closing = False Then
            i = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            If i = DialogResult.No Then
                Exit Function
            End If
        End If
        If NoeMali <> 0 Then
            dt = objDbfunctions.FunQry_mali(" select code_g from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & Trim(TextboxX_chekadAll6.Text).Replace("'", "''") & "' and code_g='" & code_g & "' and code_k='" & code_k & "'  and code_m='" & code_m & "'  and code_t='" & code_t & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد حساب " & Trim(TextboxX_chekadAll6.Text) & " توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll6.Focus()
                Exit Function
            End If
        End If
        dt = objDbfunctions.FunQry("SELECT code_bank FROM p_bank where code_sazeman ='" & code_sazeman & "' and code_bank <> '" & Val(TextboxX_chekadAll1.Text) & "' and  shomare_hesab='" & Trim(TextboxX_chekadAll3.Text).Replace("'", "''") & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll8.Focus()
            Exit Function
        End If
        ' Insert is chosen when the code box is blank or holds a code with no stored row. A blank
        ' box takes its code from max_code; a typed unused code is inserted as typed. Otherwise
        ' the existing row is updated.
        code = Val(TextboxX_chekadAll1.Text)
        dt = objDbfunctions.FunQry("SELECT code_bank FROM p_bank where code_bank ='" & code & "'", ClsFunction.DataType.DataTable)
        cmd = New Data.SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon
        If dt.Rows.Count < 1 Or Trim(TextboxX_chekadAll1.Text) = "" Then
            If Trim(TextboxX_chekadAll1.Text) = "" Then
                code = max_code()
            End If
            cmd.CommandText = "insert into p_bank(code_bank,code_sazeman,shomare_hesab,telphone,code_t,code_m,code_k,code_g,address,sabt,flag,code_t2)values(@code_bank,@code_sazeman,@shomare_hesab,@telphone,@code_t,@code_m,@code_k,@code_g,@address,@sabt,@flag,@code_t2)"
            cmd.Parameters.AddWithValue("@code_bank", code)
        Else
            cmd.CommandText = " update p_bank set code_sazeman=@code_sazeman,shomare_hesab=@shomare_hesab,telphone=@telphone,code_t=@code_t,code_m=@code_m,code_k=@code_k,code_g=@code_g,address=@address,sabt=@sabt,flag=@flag,code_t2=@code_t2 where code_bank='" & code & "'"
        End If
        cmd.Parameters.AddWithValue("@code_sazeman", code_sazeman)
        cmd.Parameters.AddWithValue("@shomare_hesab", Trim(TextboxX_chekadAll3.Text))
        cmd.Parameters.AddWithValue("@telphone", Trim(TextboxX_chekadAll4.Text))
        cmd.Parameters.AddWithValue("@code_t", code_t)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_g", code_g)
        cmd.Parameters.AddWithValue("@address", Trim(TextboxX_chekadAll7.Text))
        ' sabt=1 with flag=0 is the stored state that set_sabt shows as read-only with Edit
        ' enabled.
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.Parameters.AddWithValue("@code_t2", code_t2)
        Try
            cmd.ExecuteNonQuery()
            ' Removes this user's edit lock written by edit(). For a new record the blank code box
            ' makes the code condition 0.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextboxX_chekadAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Catch ex As SqlClient.SqlException
            ' The foreign-key case is recognised by the exact server message text. It means the
            ' chosen organisation no longer exists, so the organisation picker is reopened. Any
            ' other SQL error is only displayed.
            If InStr(ex.Message, "statement conflicted with COLUMN FOREIGN KEY constraint 'FK_p_bank_p_sazeman'. The conflict occurred in database 'Chekad'") Then
                Pmsgbox.ShowMessage(1, "بانک فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll8.Focus()
                F1_Frm_Sazeman.frm_name = "Form_Bank"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                Exit Function
            End If
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End Try
        ' The assigned code is announced only for new records, because only then did the user not
        ' type it.
        If Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق با کد " & code & " ثبت شد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        reset()
        Try
            ' Moves the current cell to the last grid row and then unhighlights it. The Try
            ' absorbs the exception an empty grid raises for index -1.
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(0)
            DataGridView1.CurrentCell.Selected = False
        Catch ex As Exception
        End Try
        sabt = True
    End Function

    ''' <summary>
    ''' Deletes the record in the code box after checking that it exists and that the user confirms.
    ''' Its edit lock is removed first.
    ''' </summary>
    Private Sub delete()
        Dim i As Integer
        ' Delete is enabled only in edit mode (set_sabt_edit) or for an unlocked stored record, so
        ' F5 follows the same rule as the button.
        If deleteToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_bank FROM p_bank where code_bank ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " کد " & Val(TextboxX_chekadAll1.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        i = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If i = DialogResult.No Then Exit Sub
        ' Any failure, including a reference from other tables, is reported with the same message
        ' that the record is in use and cannot be deleted. The form is not reset in that case.
        Try
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(TextboxX_chekadAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry("delete from p_bank where code_bank='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
            reset()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Opens a saved record for editing. It refuses if the record is gone or if another user holds
    ''' a FrmFlag lock on it. Otherwise it takes the lock for the current user.
    ''' </summary>
    Private Sub edit()
        Dim i As Integer
        If editToolStripButton.Enabled = False Then Exit Sub
        If Trim(TextboxX_chekadAll1.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextboxX_chekadAll1.Focus()
            Exit Sub
        End If
        dt = objDbfunctions.FunQry("SELECT code_bank FROM p_bank where code_bank ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset()
            Exit Sub
        End If
        ' FrmFlagShow rows with a different CodeKarbar for this form and code mean another user
        ' has the record open. The first such user's NameKarbar is shown.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_chekadAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        i = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        If i = DialogResult.No Then Exit Sub

        ' The lock check is repeated after the confirmation dialog, because another user may take
        ' the lock while the dialog is open.
        dt = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(TextboxX_chekadAll1.Text) & " and salmali='0' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(dt.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)" & _
                                         "values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(TextboxX_chekadAll1.Text) & "','0','" & code_a & "','" & code_sh & "','" & code_b & "','" & code_da & "','" & code_dy & "')", ClsFunction.DataType.DataTable)

        ' sabt=0, flag=1 marks the stored row as being edited. If it is reloaded in that state,
        ' set_sabt still treats it as read-only because flag is set.
        objDbfunctions.FunQry("update p_bank set sabt='0',flag='1' where code_bank='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)

        ' Disables the code box and New. That makes the form refuse to close and stops grid
        ' picking until the record is saved.
        set_sabt_edit()
        TextboxX_chekadAll8.Focus()
    End Sub

    ''' <summary>
    ''' Chooses the form state for the code in the code box. A stored row marked sabt or flag is
    ''' shown read-only with Edit enabled. A stored row with neither set is editable, with the code
    ''' box left open. An unknown code opens new-entry mode.
    ''' </summary>
    Private Sub set_sabt()
        ' sabt and flag are read as booleans, so they are expected to be bit columns; either one
        ' being set makes the record read-only.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_bank where code_bank ='" & Val(TextboxX_chekadAll1.Text) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX_chekadAll1.Enabled = True
                TextboxX_chekadAll8.Enabled = False
                TextboxX_chekadAll3.Enabled = False
                TextboxX_chekadAll4.Enabled = False
                TextboxX_chekadAll6.Enabled = False
                TextboxX_chekadAll7.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                editToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit()
                TextboxX_chekadAll1.Enabled = True
            End If
            ' If sanad2 holds rows for this account whose noe_atf starts with "s", Edit is
            ' disabled. This applies in either branch above.
            dt = objDbfunctions.FunQry("select code_g from sanad2 where code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "' and code_t='" & code_t & "' and noe_atf like 's%'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                editToolStripButton.Enabled = False
            End If
        Else
            TextboxX_chekadAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            TextboxX_chekadAll8.Enabled = True
            TextboxX_chekadAll3.Enabled = True
            TextboxX_chekadAll4.Enabled = True
            TextboxX_chekadAll6.Enabled = True
            TextboxX_chekadAll7.Enabled = True
            NewToolStripButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Edit mode for a loaded record. Saving, deleting and the edit boxes are enabled, while the
    ''' code box and New are locked. FormClosing and the grid handlers read the locked code box as
    ''' "editing in progress".
    ''' </summary>
    Private Sub set_sabt_edit()
        TextboxX_chekadAll1.Enabled = False
        SaveToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = True
        editToolStripButton.Enabled = False
        TextboxX_chekadAll8.Enabled = True
        TextboxX_chekadAll3.Enabled = True
        TextboxX_chekadAll4.Enabled = True
        TextboxX_chekadAll6.Enabled = True
        TextboxX_chekadAll7.Enabled = True
        NewToolStripButton.Enabled = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the record for the typed code, or clears the boxes for a new one, then calls set_sabt.
    ''' Other code sets this box's text to drive the same path: row picking, reset and the search
    ''' boxes.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_sazeman,shomare_shobe,name_shobe,shomare_hesab,telphone,address,code_sazeman,code_t,code_m,code_k,code_g,code_h,name_h,code_t2 from p_bank_show where code_bank='" & Val(TextboxX_chekadAll1.Text) & "' and (salmali='" & id_salmali & "' or salmali is null) ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_chekadAll8.Text = Trim(dt.Rows(0).Item(0).ToString)
            ' Setting the branch name below raises TextboxX_chekadAll5_TextChanged, which looks up
            ' a code_h for that branch and puts it into the account-code box.
            TextboxX_chekadAll2.Text = Val(dt.Rows(0).Item(1).ToString)
            TextboxX_chekadAll5.Text = Trim(dt.Rows(0).Item(2).ToString)
            TextboxX_chekadAll3.Text = Trim(dt.Rows(0).Item(3).ToString)
            TextboxX_chekadAll4.Text = Trim(dt.Rows(0).Item(4).ToString)
            TextboxX_chekadAll7.Text = Trim(dt.Rows(0).Item(5).ToString)
            ' These stored values are assigned after the branch-name cascade has run.
            code_sazeman = Val(dt.Rows(0).Item(6).ToString)
            code_g = Val(dt.Rows(0)("code_g").ToString)
            code_k = Val(dt.Rows(0)("code_k").ToString)
            code_m = Val(dt.Rows(0)("code_m").ToString)
            code_t = Val(dt.Rows(0)("code_t").ToString)
            code_t2 = Val(dt.Rows(0)("code_t2").ToString)
            ' When this text changes, TextboxX_chekadAll6_TextChanged re-resolves code_g to
            ' code_t2 from hasab_kol. It can overwrite the values just read, or zero them if the
            ' lookup finds no row.
            TextboxX_chekadAll6.Text = Trim(dt.Rows(0)("code_h").ToString)
            TextBoxX1.Text = Trim(dt.Rows(0)("name_h").ToString)
        Else
            ' A code beyond the next free code is rejected. With a stored maximum of 57, typing 60
            ' reports that 58 is not yet saved. Typing 58 or any lower unused code opens it as a
            ' new record.
            If Val(TextboxX_chekadAll1.Text) > max_code() Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Clearing re-raises this handler with an empty box, which takes the new-record
                ' branch.
                TextboxX_chekadAll1.Clear()
                TextboxX_chekadAll1.Focus()
                Exit Sub
            Else
                TextboxX_chekadAll8.Text = ""
                TextboxX_chekadAll2.Text = ""
                TextboxX_chekadAll5.Text = ""
                TextboxX_chekadAll3.Text = ""
                TextboxX_chekadAll4.Text = ""
                TextboxX_chekadAll6.Text = ""
                TextboxX_chekadAll7.Text = ""
                TextBoxX1.Text = ""
                code_sazeman = 0
                code_g = 0
                code_k = 0
                code_m = 0
                code_t = 0
                code_t2 = 0
            End If
        End If
        set_sabt()
        ' Codes below 1, such as 0 or non-numeric text, are not kept. Clearing re-enters this
        ' handler once with an empty box.
        If Val(TextboxX_chekadAll1.Text) < 1 Then
            TextboxX_chekadAll1.Clear()
        Else
        End If
    End Sub

    ''' <summary>
    ''' With NoeMali = 0 the account-code box and the account-definition button start disabled.
    ''' </summary>
    Private Sub Frm_Bank_a_load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If NoeMali = 0 Then
            ButtonX5.Enabled = False
            TextboxX_chekadAll6.Enabled = False
        End If
        ' Runs the full reset before the grid is styled, so the grid is already bound when the
        ' form first appears.
        reset()
        Dim DefaultStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        DefaultStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = DefaultStyle
    End Sub

    ''' <summary>
    ''' The code box is disabled only in edit mode. Closing is cancelled until the edited record is
    ''' saved, which releases that mode through reset().
    ''' </summary>
    Private Sub Form_Bank_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If TextboxX_chekadAll1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & Trim(TextboxX_chekadAll1.Text) & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Keyboard shortcuts: F2 new, F4 save, F8 edit, F5 delete. F10 is marked handled so it does
    ''' not reach the default menu key handling. The form receives these keys while a child control
    ''' has focus only when KeyPreview is on.
    ''' </summary>
    Private Sub Form_Bank_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            ' F2 follows the New button's state, so it does nothing while a record is being
            ' edited.
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()
        End If
        If e.KeyCode = Keys.F4 Then sabt()
        If e.KeyCode = Keys.F8 Then edit()
        If e.KeyCode = Keys.F5 Then delete()
    End Sub

    ''' <summary>
    ''' Loads the grid's current row into the form by writing its code into the code box. Nothing
    ''' happens while a record is being edited.
    ''' </summary>
    Private Sub dg_select()
        If TextboxX_chekadAll1.Enabled = False Then Exit Sub
        Try
            ' The row is re-checked against p_bank, because the grid may show a row another user
            ' has since deleted.
            dt = objDbfunctions.FunQry("select code_bank FROM p_bank where code_bank = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset()
                Exit Sub
            End If
            TextboxX_chekadAll1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        ' Right arrow moves focus back to the account-number search box.
        If e.KeyCode = Keys.Right Then TextBox6.Focus()
    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    ''' <summary>
    ''' Entering either search box clears the other, so only one search filter applies at a time.
    ''' </summary>
    Private Sub TextBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter
        TextBoxX4.Clear()
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        ' Filtering is skipped during editing, because refreshing the grid and clearing the code
        ' box would discard the record.
        If TextboxX_chekadAll1.Enabled = False Then Exit Sub
        If Trim(TextBox6.Text) <> "" Then
            ' Matches account numbers containing the typed text. Single quotes are doubled so they
            ' stay inside the SQL literal.
            s1 = " where shomare_hesab like N'%" & Trim(TextBox6.Text).Replace("'", "''") & "%' "
        Else
            s1 = ""
        End If
        dg_show()
        ' Clearing the code box returns the edit area to new-entry mode after each filter change.
        TextboxX_chekadAll1.Clear()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        ' Enter moves focus into the grid and selects the first result. The Try blocks absorb the
        ' exceptions raised when the grid is empty.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        ' Left arrow moves to the organisation-name search box.
        If e.KeyCode = Keys.Left Then TextBoxX4.Focus()
    End Sub

    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        TextBox6.Clear()
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception
            End Try
        End If
        ' Right arrow moves to the account-number search box.
        If e.KeyCode = Keys.Right Then TextBox6.Focus()
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If TextboxX_chekadAll1.Enabled = False Then Exit Sub
        If Trim(TextBoxX4.Text) <> "" Then
            ' Matches organisation names containing the typed text. The condition passes through
            ' ClsFunction.toPersianSQL before it is placed after "where".
            s1 = " where  " & ClsFunction.toPersianSQL(" name_sazeman like N'%" & Trim(TextBoxX4.Text).Replace("'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
        TextboxX_chekadAll1.Clear()
    End Sub

    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        ' Enter or Down moves to the bank-name box. If no bank is chosen yet, the organisation
        ' picker opens with frm_name "Form_Bank".
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextboxX_chekadAll8.Focus()
            If Trim(TextboxX_chekadAll8.Text) = "" Then
                F1_Frm_Sazeman.frm_name = "Form_Bank"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
            End If
        End If
    End Sub

    Private Sub TextboxX_chekadAll8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll8.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll1.Focus()
        ' With an empty bank name, Enter first shows the error and then also opens the picker
        ' through the condition below.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll8.Text) <> "" Then
                TextboxX_chekadAll3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام بانک را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = Keys.F1 Or (Trim(TextboxX_chekadAll8.Text) = "" And e.KeyCode = Keys.Enter) Then
            F1_Frm_Sazeman.frm_name = "Form_Bank"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub


    Private Sub TextboxX_chekadAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll8.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll3.Text) <> "" Then
                TextboxX_chekadAll4.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شماره حساب را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll3.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves to the address box, skipping the account-code box.
    ''' </summary>
    Private Sub TextboxX_chekadAll4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll4.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll4.Text) <> "" Then
                TextboxX_chekadAll7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا تلفن را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll4.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_chekadAll6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll6.KeyDown
        ' Tag is set to 1 when the key code maps to a digit character (the top-row digit keys).
        ' That lets the TextChanged lookup open the search dialog for an ambiguous code.
        If IsNumeric(Chr(e.KeyCode)) = True Then TextboxX_chekadAll6.Tag = 1
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll4.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll6.Text) <> "" Then
                TextboxX_chekadAll7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد حساب را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll6.Focus()
            End If
        End If
        ' F1, or Enter or Down in an empty box, opens the account picker with active_form
        ' "A_Frm_Bank". With an empty box, Enter shows the error first and then opens the picker.
        If e.KeyCode = Keys.F1 Or (Trim(TextboxX_chekadAll6.Text) = "" And (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter)) Then
            Form_entakhab_hasab_asli.active_form = "A_Frm_Bank"
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If
    End Sub

    Private Sub TextboxX_chekadAll7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll7.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll4.Focus()
        ' Enter or Down puts focus on the Save button in the navigator bar.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    Private Sub TextboxX_chekadAll2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll2.TextChanged
        ' Clears any value below 1, including non-numeric text, for which Val gives 0.
        If Val(TextboxX_chekadAll2.Text) < 1 Then
            TextboxX_chekadAll2.Clear()
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    ''' <summary>
    ''' Sorting keeps the current row, so the selection is cleared. When not editing, the code box
    ''' is emptied so the edit area does not show a row that has moved.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Try
            If TextboxX_chekadAll1.Enabled = False Then
                Exit Sub
            Else
                TextboxX_chekadAll1.Text = ""
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub Frm_Bank_a_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextboxX_chekadAll8.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    ''' <summary>
    ''' Resolves the typed account code to its name and tree codes in hasab_kol for the current
    ''' fiscal year. Only codes also found under code_g = '1' with the shart_bank condition are
    ''' accepted.
    ''' </summary>
    Private Sub TextboxX_chekadAll6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll6.TextChanged
        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry_mali(" select code_h,code_g,code_k,code_m,code_t,name_h,code_t2 from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & Trim(TextboxX_chekadAll6.Text).Replace("'", "''") & "' and code_h  in (select code_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali) & " and code_g='1'  " & shart_bank & " ) ", ClsFunction.DataType.DataTable)
        ' No match leaves the name empty and zeroes the tree codes, which sabt then rejects
        ' because TextBoxX1 is empty.
        If dt1.Rows.Count < 1 Then
            TextboxX_chekadAll6.Tag = 0
            TextBoxX1.Text = ""
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0
        Else
            ' Several matches open the search dialog only after a digit key was typed (Tag = 1).
            ' The code filter is handed over through s3 first. Emptying the box re-enters this
            ' handler, which resets Tag to 0 before the dialog opens.
            If dt1.Rows.Count > 1 And TextboxX_chekadAll6.Tag = 1 Then
                Form_entakhab_hasab_asli.s3 = " and code_h='" & Trim(TextboxX_chekadAll6.Text).Replace("'", "''") & "'"
                TextboxX_chekadAll6.Text = ""
                Form_Search_Hesab.ShowDialog()
            Else
                ' Exactly one match fills the name and the tree codes. Several matches without a
                ' typed digit leave the previous values in place.
                If dt1.Rows.Count = 1 Then
                    TextBoxX1.Text = Trim(dt1.Rows(0).Item(5).ToString)
                    code_g = Val(dt1.Rows(0).Item(1).ToString)
                    code_k = Val(dt1.Rows(0).Item(2).ToString)
                    code_m = Val(dt1.Rows(0).Item(3).ToString)
                    code_t = Val(dt1.Rows(0).Item(4).ToString)
                    code_t2 = Val(dt1.Rows(0)("code_t2").ToString)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the code_h of the branch with this exact name in p_shobe_show and places it in the
    ''' account-code box, which starts the account lookup. An unknown name empties the box.
    ''' </summary>
    Private Sub TextboxX_chekadAll5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll5.TextChanged
        Dim dt1 As New DataTable
        dt1 = objDbfunctions.FunQry_mali(" select code_h from p_shobe_show where  name_shobe=N'" & Trim(TextboxX_chekadAll5.Text).Replace("'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            TextboxX_chekadAll6.Text = Trim(dt1.Rows(0).Item(0).ToString)
        Else
            TextboxX_chekadAll6.Text = ""
        End If
    End Sub

End Class
