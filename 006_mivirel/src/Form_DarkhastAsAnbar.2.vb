' Runs the grid and toolbar of a stock request form, where Enter in the grid checks and moves the
' current cell and function keys or toolbar buttons set the record's sabt flag, reset it, delete
' it, start a new one or print. Header rows live in DarkastAnbar1 and item rows in DarkastAnbar2,
' both keyed by code_a from TextBox7, code_g from TextBox1 and the fiscal-year value codesalmali.
' A nonzero TextBox10 locks the grid and header inputs through its TextChanged handler, and the
' set, reset and delete actions each test it before writing. KeyDown and KeyUp share i, j and k to
' decide where the cursor lands after Enter.
Imports System.Data.SqlClient
Imports General
Imports Ats.Utilities.Base
Imports Microsoft.VisualBasic

Partial Public Class Form_DarkhastAsAnbar
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' t3 and t5 are enabled and disabled together with the header text boxes by
    ''' TextBox10_TextChanged, and sabt_a refuses to continue while t6 is blank.
    ''' </summary>
    Friend WithEvents t3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t6 As fensaro.TextboxX_fensaroAll
    Friend WithEvents t5 As fensaro.TextboxX_fensaroAll

#Region "datagrid1"

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try

        Catch ex As Exception

        End Try
        Try
            Dim dt_t1 As New DataTable

            ' Looks up the item code in column 5 among groh_kala rows with amval='1' for the
            ' current fiscal year; a match forces the quantity in column 4 to 1 and locks that
            ' column, skipping the TextBox10 rule below.
            dt_t1 = objDbfunctions.FunQry("select * from groh_kala where code='" & Val(DataGridView1.CurrentRow.Cells(5).Value.ToString) & "' and salmali='" & codesalmali & "' and amval='1' ", ClsFunction.DataType.DataTable)
            If dt_t1.Rows.Count > 0 Then
                DataGridView1.CurrentRow.Cells(4).Value = 1
                DataGridView1.Columns(4).ReadOnly = True
                Exit Sub
            End If

            ' For any other item the quantity column is editable only while TextBox10 is empty or
            ' zero, since Val of an empty string gives 0.
            If Val(TextBox10.Text) <> 0 Then
                DataGridView1.Columns(4).ReadOnly = True
            Else

                DataGridView1.Columns(4).ReadOnly = False
            End If

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Raised when a typed value cannot be converted to the column's type; cancelling the edit
    ''' discards the bad value, so the cell keeps its old content and no exception dialog follows.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DataGridView1.Rows.Count > 0 Then
                ' The selection is drawn white while Enter is held; KeyUp restores LightSkyBlue
                ' once the cursor has been placed.
                DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                ' The grid's own Enter handling moves the cursor one row down unless it is on the
                ' last row, so i records which case applies (0 on the last row, 1 otherwise) for
                ' KeyUp to undo the move.
                If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
                    i = 0
                Else
                    i = 1
                End If
                If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                    test_code_kala1()

                End If

                ' A zero or empty quantity stores its cell in j and k so that KeyUp returns the
                ' cursor there instead of moving on; the message is shown here, before sabt2 and
                ' insert2.
                If DataGridView1.CurrentCell.ColumnIndex = 4 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(4).Value)) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                    Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                ' On the item-code column with an empty column 6 the cell is remembered the same
                ' way, but no message is shown.
                If DataGridView1.CurrentCell.ColumnIndex = 5 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(6).Value)) = 0 Then
                    j = DataGridView1.CurrentCell.RowIndex
                    k = DataGridView1.CurrentCell.ColumnIndex
                End If
                ' sabt2 and insert2 run on every Enter when the grid has rows, whatever the cell
                ' checks above found.
                sabt2()
                If e.KeyCode <> Keys.Tab Then
                    insert2()
                End If
            End If

        End If
        ' F1 on the item column opens a picker only while the grid is editable;
        ' ClsFunction.test_NomayeshKala selects which of the two dialogs opens.
        If DataGridView1.Rows.Count > 0 And Not DataGridView1.ReadOnly Then
            If e.KeyCode = Keys.F1 And DataGridView1.CurrentCell.ColumnIndex = 1 Then
                If Not ClsFunction.test_NomayeshKala() Then
                    Form_entakhab_goroh_kala_a.ShowDialog()
                Else
                    Form_entakhab_kala1.ShowDialog()
                End If
            End If
        End If
        ' The function keys from here on act even on an empty grid and whatever cell is current;
        ' F4 takes the same path as the save button.
        If e.KeyCode = Keys.F4 Then
            sabt_a()
        End If

        If e.KeyCode = Keys.F5 Then   ' de
            del()
        End If
        If e.KeyCode = Keys.F2 Then  'jadid
            ne()
        End If
        If e.KeyCode = Keys.F8 Then  'baz gardandan
            b_sabt()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub

    ''' <summary>
    ''' After Enter on the quantity column (index 4) of a row below the first, the cursor returns to
    ''' column 1 of that row; for example, Enter on cell (3,4) lands on (3,1).
    ''' </summary>
    Private Sub key_up()
        Try
            If DataGridView1.Rows.Count > 0 Then
                If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 = 5 Then

                    DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(1)

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs after the grid has already moved the cursor for Enter, and corrects the position using
    ''' i, j and k set in KeyDown.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        Try
            If e.KeyCode = Keys.Enter Then
                If DataGridView1.Rows.Count > 0 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                    ' On the last row, or on the first row, the cursor steps one column right in
                    ' the same row while the next index stays below 5; for example, (0,1) becomes
                    ' (0,2).
                    If (i = 0 Or DataGridView1.CurrentCell.RowIndex = 0) And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    ' Otherwise the grid has moved down a row, so the cursor goes back up one row
                    ' and one column right: Enter on (2,1) is moved by the grid to (3,1), then
                    ' here to (2,2).
                    If i = 1 And DataGridView1.CurrentCell.RowIndex > 0 And DataGridView1.CurrentCell.ColumnIndex + 1 < 5 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex - 1).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)

                    End If
                    key_up()
                    ' Column 2 is read-only whenever the grid is editable, so the cursor skips
                    ' straight to column 3.
                    If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(DataGridView1.CurrentCell.ColumnIndex + 1)
                    End If
                    ' A cell stored by KeyDown overrides all the moves above; resetting j to -1
                    ' makes the override apply to this one key press only.
                    If j > -1 Then
                        DataGridView1.CurrentCell = DataGridView1.Rows(j).Cells(k)
                        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.LightSkyBlue
                        j = -1
                    End If
                End If
            End If
            ' Tab leaves the grid and puts focus on the save button of the navigator.
            If e.KeyCode = Keys.Tab Then
                DataGridView1.CurrentCell.Selected = False
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
            ' check_tadad runs only when at least one row is displayed, partly or fully.
            If DataGridView1.DisplayedRowCount(True) > 0 Then
                check_tadad()
            End If

        Catch ex As Exception
        End Try
        Me.Focus()
    End Sub

    ''' <summary>
    ''' Each check below ends the method silently or with a message, so nothing is written until all
    ''' of them pass.
    ''' </summary>
    Private Sub sabt_a()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If
        ' TextBox1 must still equal TextBox22; when they differ the message reports the record as
        ' opened by another user.
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Any text in TextBox10 means the sabt flag is already set, so this request is not
        ' processed again.
        If Trim(TextBox10.Text) <> "" Then
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(TextBox14.Text) = "" Then
        End If

        If Form_moro_asnad_a.b_hasab() = False Then
            Exit Sub
        End If

        If data() = False Then
            Exit Sub
        End If
        ' The date is tested only when TextBox6 is neither blank nor "\\", so an empty date passes
        ' this check.
        If Not IsDate(ShamsiToMiladi(TextBox6.Text)) And Not TextBox6.Text.Trim = "" And Not TextBox6.Text.Trim = "\\" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox6.Focus()
            Exit Sub
        End If
        If Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا مصرف کننده را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t6.Focus()
            Exit Sub
        End If
        ' del_k drops incomplete item rows before db_show and sabt1 run, so TextBox5 is judged
        ' only after that cleanup.
        del_k()
        db_show()
        sabt1()
        ' A zero or empty TextBox5 after those steps stops the save with an error message.
        If Val(TextBox5.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else
            If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim codeA As Integer
                Dim cm As New SqlClient.SqlCommand
                cm.Connection = Form_voroda.con
                ' Only the header row's sabt flag changes; item rows are left as they are.
                cm.CommandText = " update DarkastAnbar1 set sabt=@sabt where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and salmali=@salmali"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@sabt", 1)
                cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cm.ExecuteNonQuery()
                ' Clearing TextBox1 first makes sure TextChanged fires even though the same number
                ' is written back.
                codeA = Val(TextBox1.Text)
                TextBox1.Clear()
                TextBox1.Text = codeA
                ' The request is opened again as registered (TextBox10), as typing its number opens it.
                insertaval()
            End If
        End If


    End Sub

    ''' <summary>
    ''' Removes item rows that have no item code or no quantity (zero or NULL), then removes the
    ''' header if none of its item rows remain; a request whose only row has tadad=0 thus loses both
    ''' its item row and its header.
    ''' </summary>
    Private Sub del_k()
        Dim cm, cm1 As New SqlClient.SqlCommand
        cm.Connection = Form_voroda.con
        cm.CommandText = " delete from  DarkastAnbar2 where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and    (    code_k=0 or code_k is null or tadad=0 or tadad is null ) and salmali=@salmali"
        cm.CommandType = CommandType.Text
        cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cm.ExecuteNonQuery()

        cm1.Connection = Form_voroda.con
        ' The subquery finds any remaining item rows for this code_a, code_g and fiscal year, and
        ' the header is deleted only when it returns none.
        cm1.CommandText = " delete from  DarkastAnbar1 where code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox1.Text) & " and    code_g not in (select code_g from DarkastAnbar2 where code_a=" & Val(TextBox7.Text) & " and  code_g=" & Val(TextBox1.Text) & "and  salmali=@salmali) and salmali=@salmali"
        cm1.CommandType = CommandType.Text
        cm1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        cm1.ExecuteNonQuery()


    End Sub

#End Region

    ''' <summary>
    ''' The toolbar save button runs the same checks and steps as F4.
    ''' </summary>
    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_a()
    End Sub
    ''' <summary>
    ''' Reverses sabt_a by resetting the sabt flag to 0, using the same fiscal-year and TextBox22
    ''' checks first.
    ''' </summary>
    Private Sub b_sabt()
        If ClsFunction.test_bastan_salmali(Val(Form_main.TextBox5.Text)) = False Then
            Exit Sub
        End If
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Runs only when TextBox10 holds a value other than empty or "-1"; otherwise the request
        ' is reported as not yet set.
        If Trim(TextBox10.Text) <> "" And Trim(TextBox10.Text) <> "-1" Then


            Dim dt As New DataTable
            ' Any havale_a2 row with sh_gabz=0 that points to this request through code_gKh in the
            ' same fiscal year blocks the reset, and the first such code_h is named in the
            ' message.
            dt = objDbfunctions.FunQry("select code_h from havale_a2 where  sh_gabz=0 and  code_gKh=" & Val(TextBox1.Text) & " and salmaliKh='" & codesalmali & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "درخواست فوق در حواله انبار" & Val(dt.Rows(0).Item(0).ToString) & "استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره " & TextBox1.Text & " برگشت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Dim cm As New SqlClient.SqlCommand
                cm.Connection = Form_voroda.con
                cm.CommandText = " update DarkastAnbar1 set sabt=@sabt where code_a=" & Val(TextBox7.Text) & " and code_g=" & Val(TextBox1.Text) & " and salmali=@salmali"
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@sabt", 0)
                cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cm.ExecuteNonQuery()
                ' Clearing TextBox10 makes its TextChanged handler unlock the grid and the header
                ' inputs.
                TextBox10.Text = ""
            End If
        Else
            Pmsgbox.ShowMessage(1, " فرم شماره " & TextBox1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub
    ''' <summary>
    ''' ToolStripButton1 takes the same path as F8.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        b_sabt()
    End Sub

    ''' <summary>
    ''' Deletion is allowed only while TextBox10 is empty or zero, and only after the same TextBox22
    ''' check.
    ''' </summary>
    Private Sub del()
        If Trim(TextBox1.Text) <> Trim(TextBox22.Text) Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " توسط کاربر دیگری باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Val(TextBox10.Text) = 0 Then
            Dim dt As New DataTable
            Dim da As SqlClient.SqlDataAdapter
            Dim ds As DataSet
            da = New SqlClient.SqlDataAdapter
            ds = New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' The header query only tests whether the request exists; the table name given to Fill
            ' is just the key used to read the count back.
            da.SelectCommand.CommandText = "SELECT * FROM  DarkastAnbar1  where code_a=" & Val(TextBox7.Text) & " and code_g=@code_g and salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@code_g", TextBox1.Text)
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "factor_forosh1")
            Dim v As Integer = ds.Tables("factor_forosh1").Rows.Count
            If v > 0 Then
                dt = New DataTable
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & TextBox1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then

                    Dim cm As New SqlClient.SqlCommand
                    cm.Connection = Form_voroda.con
                    ' The header and its items are deleted through one command object, so the
                    ' @code_g and @salmali parameters carry over when only CommandText changes.
                    cm.CommandText = " delete from DarkastAnbar1 where code_a=" & Val(TextBox7.Text) & " and code_g=@code_g and salmali=@salmali"
                    cm.CommandType = CommandType.Text
                    cm.Parameters.AddWithValue("@code_g", TextBox1.Text)
                    cm.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cm.ExecuteNonQuery()
                    cm.CommandText = " delete from DarkastAnbar2 where code_a=" & Val(TextBox7.Text) & " and code_g=@code_g and salmali=@salmali"
                    cm.CommandType = CommandType.Text
                    cm.ExecuteNonQuery()

                    ' Also removes zamayemA rows of Noe='3' whose code_s is this request number
                    ' and whose other code columns are all '0'.
                    objDbfunctions.FunQry("delete  from zamayemA where  Noe='3' and code_s =" & Val(TextBox1.Text) & " and salmali=" & codesalmali & " and code_a='0'  and code_sh='0' and code_b='0' and code_da='0' and code_dy='0'  ", ClsFunction.DataType.DataTable)
                    ' TextBox1 is cleared before ne runs.
                    TextBox1.Text = ""
                    ne()
                End If
            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub

            End If
            ds = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & TextBox1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub


    ''' <summary>
    ''' ToolStripButton4 takes the same path as F5.
    ''' </summary>
    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub


    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' A lone "0" is shown as an empty box.
        If Trim(TextBox3.Text) = "0" Then
            TextBox3.Text = ""
        End If

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are removed before Val, because Val stops at the first comma: Val("1,234") gives
        ' 1, not 1234.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,#.##")
        ' Writing Text here raises TextChanged again, and the caret is moved to the end so typing
        ' continues after the formatted number.
        TextBox5.SelectionStart = Len(TextBox5.Text)
        If Trim(TextBox5.Text) = "0.00" Then
            TextBox5.Text = ""
        End If
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        ' A lone "0" becomes empty, so the registered checks elsewhere treat it as not set.
        If Trim(TextBox10.Text) = "0" Then
            TextBox10.Text = ""
        End If
        ' A nonzero value makes the grid read-only and disables the header inputs; otherwise they
        ' are enabled again.
        If Val(TextBox10.Text) <> 0 Then

            DataGridView1.ReadOnly = True
            TextBox2.Enabled = False
            TextBox11.Enabled = False
            TextBox15.Enabled = False
            TextBox4.Enabled = False
            TextBox6.Enabled = False
            t5.Enabled = False
            t3.Enabled = False
        Else
            DataGridView1.ReadOnly = False
            ' Even in an editable grid, columns 0, 2, 5 and 6 stay read-only; column 4 is left to
            ' CellEnter, which can still lock it.
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            TextBox11.Enabled = True
            TextBox15.Enabled = True
            TextBox2.Enabled = True
            t5.Enabled = True
            t3.Enabled = True
            TextBox4.Enabled = True
            TextBox6.Enabled = True
        End If
    End Sub

    Private Sub TextBox9_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        ' Any key that is not a digit, Backspace or a comma is turned into a null character, so
        ' nothing is inserted.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = Chr(Keys.Back) And Not e.KeyChar = "," Then
            e.KeyChar = Nothing
        End If
    End Sub

End Class
