' Handles two parts of a form that both key their rows by an execution date. The first part loads
' a row of p_tamin_ejtemai by its code into TextboxX3, which fills the date and the minimum and
' maximum salary boxes. It then sets which fields and toolbar buttons are enabled, and the Enter
' and Down keys walk the user through those fields. The second part validates and saves rows of
' p_hageBime_taminEjtemai: employer share, unemployment, insured share and two further amounts.
' Saving and deleting both read the code in TextboxX5 and end by reloading DataGridView3 through
' reset_hageBime_taminEjtemai.
Imports System.Data.SqlClient

Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

#Region "ثبت تامین اجتماعی"
    ''' <summary>
    ''' Sets the button and field state for the date in TextboxX_chekadAll2. If a row for that
    ''' date has sabt or flag set, the fields are locked and only edit and new stay enabled. Other
    ''' existing rows are handled by set_sabt_edit_tamin_ejtemai. A date with no row opens new-entry
    ''' mode.
    ''' </summary>
    Private Sub set_sabt_tamin_ejtemai()

        ' The date is trimmed and each single quote is doubled before it is placed inside the SQL
        ' string literal.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_tamin_ejtemai where tarikh_ejra ='" & Replace(Trim(TextboxX_chekadAll2.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0)(0) = True Or dt.Rows(0)(1) = True Then
                TextboxX3.Enabled = True
                TextboxX_chekadAll2.Enabled = False
                TextboxX_chekadAll3.Enabled = False
                TextboxX_chekadAll4.Enabled = False
                saveToolStripButton1.Enabled = False
                deleteToolStripButton1.Enabled = False
                editToolStripButton1.Enabled = True
                newToolStripButton1.Enabled = True
            Else
                set_sabt_edit_tamin_ejtemai()
                TextboxX3.Enabled = True
            End If
        Else
            TextboxX3.Enabled = True
            TextboxX_chekadAll2.Enabled = True
            saveToolStripButton1.Enabled = True
            deleteToolStripButton1.Enabled = False
            editToolStripButton1.Enabled = False
            newToolStripButton1.Enabled = True
            TextboxX_chekadAll3.Enabled = True
            TextboxX_chekadAll4.Enabled = True
        End If

    End Sub
    Private Sub TextboxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX3.TextChanged
 
        Dim dt2 As New DataTable

        ' Val turns an empty or non-numeric box into 0, so the query searches for code '0' and
        ' usually finds nothing, which clears the three fields.
        dt2 = objDbfunctions.FunQry("SELECT hadagal_hogug,hadaksar_hogug,tarikh_ejra from p_tamin_ejtemai where code_makhfi='" & Val(TextboxX3.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            ' Val on an empty cell gives 0, so a null salary is shown as "0" rather than left
            ' blank.
            TextboxX_chekadAll3.Text = Val(dt2.Rows(0)(0).ToString)
            TextboxX_chekadAll4.Text = Val(dt2.Rows(0)(1).ToString)
            TextboxX_chekadAll2.Text = Trim(dt2.Rows(0)(2).ToString)

        Else
            TextboxX_chekadAll2.Clear()
            TextboxX_chekadAll3.Clear()
            TextboxX_chekadAll4.Clear()
        End If

        ' This runs after the fields are filled, because it looks up the state by the date just
        ' loaded into TextboxX_chekadAll2.
        set_sabt_tamin_ejtemai()

        ' A value below 1 is cleared. Clearing changes the text and runs this handler again; on
        ' that pass the text is already empty, so Clear changes nothing and the handler does not
        ' run a third time.
        If Val(TextboxX3.Text) < 1 Then
            TextboxX3.Clear()
        Else
        End If

    End Sub
    Private Sub dg2_select()

        ' A disabled code box means the form is in a mode where picking a grid row must not load
        ' anything.
        If TextboxX3.Enabled = False Then
            Exit Sub
        End If

        Try

            ' Checks again that the selected row's date still exists in the table, because the
            ' grid may show rows that another user has since deleted.
            dt = objDbfunctions.FunQry("select tarikh_ejra FROM p_tamin_ejtemai where tarikh_ejra = '" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_tamin_ejtemai()
                Exit Sub
            End If

            ' Setting the code from the fourth cell raises TextboxX3_TextChanged, which loads the
            ' fields and sets the button state.
            TextboxX3.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            DataGridView2.CurrentRow.Selected = True

        Catch ex As Exception

        End Try

    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg2_select()
    End Sub
    Private Sub DataGridView2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg2_select()
    End Sub
    ''' <summary>
    ''' Focus moves on only when controle_tarikh_system accepts the date; otherwise it stays in the
    ''' date box.
    ''' </summary>
    Private Sub TextboxX_fensaroAll2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll2.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Dim tarikh As String = Trim(TextboxX_chekadAll2.Text)
            If controle_tarikh_system(tarikh, "اجرا") Then
                TextboxX_chekadAll3.Focus()
            Else
                TextboxX_chekadAll2.Focus()
            End If

        End If

    End Sub
    Private Sub TextboxX_fensaroAll3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll2.Focus()
        End If
        ' An empty minimum-salary box keeps focus here after the message. Any other text, even
        ' non-numeric, moves on.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll3.Text) <> "" Then
                TextboxX_chekadAll4.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا حداقل حقوق را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll3.Focus()
            End If


        End If

    End Sub
    Private Sub TextboxX_fensaroAll4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_chekadAll3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_chekadAll4.Text) <> "" Then
                ' A ToolStrip button is not a Control, so the navigator is made active first and
                ' then the save item is selected inside it.
                Me.ActiveControl = BindingNavigator1
                saveToolStripButton1.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا حداکثر حقوق را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll4.Focus()
            End If


        End If
    End Sub
#End Region

#Region "ثبت حق بیمه تامین اجتماعی"
    ''' <summary>
    ''' Returns the next free code, which is one more than the highest stored code. An aggregate
    ''' returns one row even on an empty table; there the cell is DBNull, its text is empty, Val
    ''' gives 0, and the result is 1. With a stored maximum of 41 the result is 42.
    ''' </summary>
    Private Function max_code_hageBime_ejtemai() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_hageBime_taminEjtemai ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_hageBime_ejtemai = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_hageBime_ejtemai = 1
        End If

        ' A result above 999999 is returned as 0.
        If max_code_hageBime_ejtemai > 999999 Then
            max_code_hageBime_ejtemai = 0
        End If

    End Function
    Private Sub dg_show_hageBime_taminEjtemai()

        Try
            ' If detaching the old source throws, the grid is left as it is and nothing is
            ' reloaded.
            DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        dt = objDbfunctions.FunQry("SELECT  tarikh_ejra,karfarma,bikari,bime_shode,zian_avar,sandog,code_makhfi from p_hageBime_taminEjtemai  order by tarikh_ejra", ClsFunction.DataType.DataTable)
        ' With generated columns turned off, the grid's own first seven columns are bound by
        ' position, so the grid must have at least seven columns.
        DataGridView3.AutoGenerateColumns = False
        DataGridView3.DataSource = dt
        DataGridView3.Columns(0).DataPropertyName = "tarikh_ejra"
        DataGridView3.Columns(1).DataPropertyName = "karfarma"
        DataGridView3.Columns(2).DataPropertyName = "bikari"
        DataGridView3.Columns(3).DataPropertyName = "bime_shode"
        DataGridView3.Columns(4).DataPropertyName = "zian_avar"
        DataGridView3.Columns(5).DataPropertyName = "sandog"
        DataGridView3.Columns(6).DataPropertyName = "code_makhfi"
        Try
            DataGridView3.CurrentRow.Selected = False

        Catch ex As Exception

        End Try
    End Sub
    Private Sub reset_hageBime_taminEjtemai()

        ' Setting a space first makes sure Clear really changes the text, so any TextChanged
        ' handler on TextboxX5 runs even when the box was already empty.
        TextboxX5.Text = " "
        TextboxX5.Clear()
        TextBoxX7.Clear()
        dg_show_hageBime_taminEjtemai()
        TextBoxX7.Focus()

        Try
            DataGridView3.CurrentRow.Selected = False

        Catch ex As Exception

        End Try


    End Sub
    ''' <summary>
    ''' Saves the row shown in the boxes. If its code exists, the row is updated; otherwise a new
    ''' row is inserted, with the typed code or, if none was typed, the next code from
    ''' max_code_hageBime_ejtemai.
    ''' </summary>
    Private Sub sabt_hageBime_taminEjtemai()

        If saveToolStripButton2.Enabled = False Then
            Exit Sub
        End If

        ' When a code is given but the date box is empty, the stored date for that code is copied
        ' in so the checks below have a date to work with.
        If TextboxX5.Text <> "" And TextBoxX7.Text = "" Then
            TextBoxX7.Text = Trim(objDbfunctions.FunQry("select tarikh_ejra FROM p_hageBime_taminEjtemai where code_makhfi ='" & Val(TextboxX5.Text) & "'", ClsFunction.DataType.[string]).ToString)
        End If

        If controle_tarikh_system(Trim(TextBoxX7.Text), "اجرا") = False Then
            TextBoxX7.Focus()
            Exit Sub
        End If

        ' When editing, the row's own code is excluded, so keeping its current date does not count
        ' as a duplicate.
        If Trim(TextboxX5.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where tarikh_ejra ='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where tarikh_ejra ='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX5.Text) & "' ", ClsFunction.DataType.DataTable)
        End If

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX7.Focus()
            Exit Sub
        End If

        ' The first four characters and the two characters starting at the sixth are passed to
        ' in_Etelate_mahane as numbers. A True result stops the save without a message from this
        ' method.
        If in_Etelate_mahane(0, Val(Mid(TextBoxX7.Text, 1, 4)), Val(Mid(TextBoxX7.Text, 6, 2)), True, "") = True Then
            Exit Sub
        End If

        If Trim(TextBox8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا بیمه سهم کارفرما را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox8.Focus()
            Exit Sub
        End If

        If Trim(TextBox9.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا بیمه بیکاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox9.Focus()
            Exit Sub
        End If

        If Trim(TextBox10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا سهم بیمه شده را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox10.Focus()
            Exit Sub
        End If


        ' Only the first three amounts are required. Empty boxes TextBox12 and TextBox13 are
        ' stored as 0 through Val.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' The month check and the duplicate-date check are repeated after the confirmation, so a
        ' change made by others while the dialog was open is still caught.
        If in_Etelate_mahane(0, Val(Mid(TextBoxX7.Text, 1, 4)), Val(Mid(TextBoxX7.Text, 6, 2)), True, "") = True Then
            Exit Sub
        End If

        If Trim(TextboxX5.Text) = "" Then
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where tarikh_ejra ='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where tarikh_ejra ='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_makhfi <> '" & Val(TextboxX5.Text) & "' ", ClsFunction.DataType.DataTable)
        End If

        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای فوق قبلا ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX7.Focus()
            Exit Sub
        End If

        ' A typed code that matches no row is still used as the code of the new row; only an empty
        ' box asks for the next code.
        Dim id As Integer = Val(TextboxX5.Text)
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where code_makhfi ='" & Val(TextboxX5.Text) & "'", ClsFunction.DataType.DataTable)

        Dim cmd As New SqlCommand
        cmd.Connection = ClsFunction.setcon()

        If dt.Rows.Count < 1 Then
            If Trim(TextboxX5.Text) = "" Then
                id = max_code_hageBime_ejtemai()
            End If
            cmd.CommandText = "insert into p_hageBime_taminEjtemai(tarikh_ejra,karfarma,bikari,bime_shode,zian_avar,sandog,sabt,flag,code_makhfi)values(@tarikh_ejra,@karfarma,@bikari,@bime_shode,@zian_avar,@sandog,@sabt,@flag,@code_makhfi)"
            cmd.Parameters.AddWithValue("@code_makhfi", id)
        Else
            ' The update leaves code_makhfi unchanged and finds the row by the code in TextboxX5.
            cmd.CommandText = " update p_hageBime_taminEjtemai set tarikh_ejra=@tarikh_ejra,karfarma=@karfarma,bikari=@bikari,bime_shode=@bime_shode,zian_avar=@zian_avar,sandog=@sandog,sabt=@sabt,flag=@flag where code_makhfi ='" & Val(TextboxX5.Text) & "' "
        End If

        cmd.Parameters.AddWithValue("@tarikh_ejra", Trim(TextBoxX7.Text))
        ' Each amount is parsed with Val, which stops at the first character that is not numeric,
        ' and is then rounded to two places, so "12.3456" is stored as 12.35.
        cmd.Parameters.AddWithValue("@karfarma", Math.Round(Val(TextBox8.Text), 2))
        cmd.Parameters.AddWithValue("@bikari", Math.Round(Val(TextBox9.Text), 2))
        cmd.Parameters.AddWithValue("@bime_shode", Math.Round(Val(TextBox10.Text), 2))
        cmd.Parameters.AddWithValue("@zian_avar", Math.Round(Val(TextBox12.Text), 2))
        cmd.Parameters.AddWithValue("@sandog", Math.Round(Val(TextBox13.Text), 2))
        ' Every save, insert or update, stores sabt as 1 and flag as 0.
        cmd.Parameters.AddWithValue("@sabt", 1)
        cmd.Parameters.AddWithValue("@flag", 0)
        cmd.ExecuteNonQuery()
        reset_hageBime_taminEjtemai()

        Try
            ' Moves the current cell to the last row of the reloaded grid and then deselects it.
            ' When the grid is empty, Rows(-1) throws and the catch ignores it.
            DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(0)
            DataGridView3.CurrentCell.Selected = False
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "حذف  حق بیمه تامین اجتماعی"

    Private Sub delete_hageBime_taminEjtemai()

        If deleteToolStripButton2.Enabled = False Then
            Exit Sub
        End If

        ' The delete goes by the code in TextboxX5, not by the date box. The date box is used only
        ' in the message.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where code_makhfi ='" & Val(TextboxX5.Text) & "'", ClsFunction.DataType.DataTable)

        ' No row has this code, so the message names the date typed in the date box.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " تاریخ اجرای " & Trim(TextBoxX7.Text) & " موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Try
            ' If the delete throws, the user is told the record is in use and cannot be deleted,
            ' and the form is not reset.
            objDbfunctions.FunQry("delete from p_hageBime_taminEjtemai where code_makhfi='" & Val(TextboxX5.Text) & "'", ClsFunction.DataType.DataTable)
            reset_hageBime_taminEjtemai()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "اطلاعات فوق استفاده شده و قابل حذف نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

#End Region


End Class
