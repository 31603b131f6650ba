' Handles two insurance-related areas of the form: a record in p_hageBime_taminEjtemai that is
' looked up by the number in TextboxX5 or by a row of DataGridView3, and a grid listing of
' p_khadamat_darmani_show. Loading a record fills the text boxes, and
' set_sabt_hageBime_taminEjtemai then reads the sabt and flag columns to choose between read-only
' view, editing and new entry. Editing rechecks the database before and after the confirmation
' dialog, then writes sabt='0', flag='1' and switches the buttons into edit mode. The key handlers
' move focus through the fields and refuse to advance past required empty boxes. Several methods
' share the class-level dt table, so each one reads it right after filling it.
Imports ClsFunction
Imports System.Data
Imports System.Math
Imports DevComponents.DotNetBar
Imports fensaro
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses elsewhere in the partial class can attach to
    ''' this control's events.
    ''' </summary>
    Friend WithEvents TextboxX_chekadAll5 As fensaro.TextboxX_chekadAll

#Region "BIMe"

    ''' <summary>
    ''' Runs only while the edit button is enabled, which is the read-only view state set by
    ''' set_sabt_hageBime_taminEjtemai.
    ''' </summary>
    Private Sub edit_hageBime_taminEjtemai()
        If editToolStripButton2.Enabled = False Then Return
        If Trim(TextBoxX7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ اجرا را وارد نمائید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX7.Focus()
            Exit Sub
        End If
        ' The year is taken from characters 1-4 and the month from characters 6-7 of the date, so
        ' a date such as 1402/05/01 gives 1402 and 5; a True result stops the edit.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(TextBoxX7.Text, 1, 4)), Val(Mid(TextBoxX7.Text, 6, 2)), True, "") Then Exit Sub
        ' Single quotes are doubled so the date can sit inside the SQL string literal.
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra FROM p_hageBime_taminEjtemai where tarikh_ejra ='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'", DataType.DataTable)
        If dt.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری حذف شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : reset_hageBime_taminEjtemai() : Exit Sub

        ' Val turns non-numeric or empty input into 0, so only a number is ever placed in the
        ' query.
        dt = objDbfunctions.FunQry("SELECT flag from p_hageBime_taminEjtemai where code_makhfi='" & Val(TextboxX5.Text) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then If dt.Rows(0).Item(0) = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Question, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The period and flag checks are repeated after the dialog because another user may have
        ' changed the row while the question was open.
        If MyRecord.in_Etelate_mahane(0, Val(Mid(TextBoxX7.Text, 1, 4)), Val(Mid(TextBoxX7.Text, 6, 2)), True, "") Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT flag from p_hageBime_taminEjtemai where code_makhfi='" & Val(TextboxX5.Text) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then If dt.Rows(0).Item(0) = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : Exit Sub

        ' Setting flag to 1 marks the row as open for editing; the flag check above rejects any
        ' later edit while the flag is still 1.
        objDbfunctions.FunQry("update p_hageBime_taminEjtemai set sabt='0',flag='1' where tarikh_ejra='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'", DataType.DataTable)
        set_sabt_edit_hageBime_taminEjtemai()
        TextBox8.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode: the lookup box is locked so the loaded record cannot be switched, the data fields
    ''' and save/delete are enabled, and edit/new are disabled.
    ''' </summary>
    Private Sub set_sabt_edit_hageBime_taminEjtemai()
        TextboxX5.Enabled = False
        TextBoxX7.Enabled = True
        saveToolStripButton2.Enabled = True
        deleteToolStripButton2.Enabled = True
        editToolStripButton2.Enabled = False
        newToolStripButton2.Enabled = False
        TextBox8.Enabled = True
        TextBox9.Enabled = True
        TextBox10.Enabled = True
        TextBox12.Enabled = True
        TextBox13.Enabled = True
    End Sub


    ''' <summary>
    ''' Picks the control state from the row for the current date. If sabt or flag is True, the form
    ''' is view-only and only edit/new are offered. If the row exists with both False, it is edit
    ''' mode but the lookup box stays usable. If there is no row, the form is in new-entry mode with
    ''' delete and edit off.
    ''' </summary>
    Private Sub set_sabt_hageBime_taminEjtemai()
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_hageBime_taminEjtemai where tarikh_ejra ='" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextboxX5.Enabled = True
                TextBoxX7.Enabled = False
                TextBox8.Enabled = False
                TextBox9.Enabled = False
                TextBox10.Enabled = False
                TextBox12.Enabled = False
                TextBox13.Enabled = False
                saveToolStripButton2.Enabled = False
                deleteToolStripButton2.Enabled = False
                editToolStripButton2.Enabled = True
                newToolStripButton2.Enabled = True
            Else
                set_sabt_edit_hageBime_taminEjtemai()
                TextboxX5.Enabled = True
            End If
        Else
            TextboxX5.Enabled = True
            TextBoxX7.Enabled = True
            saveToolStripButton2.Enabled = True
            deleteToolStripButton2.Enabled = False
            editToolStripButton2.Enabled = False
            newToolStripButton2.Enabled = True
            TextBox8.Enabled = True
            TextBox9.Enabled = True
            TextBox10.Enabled = True
            TextBox12.Enabled = True
            TextBox13.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' The local dt shadows the class-level table, so the one called at the end still fills the
    ''' shared dt itself.
    ''' </summary>
    Private Sub TextboxX5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX5.TextChanged
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT karfarma,bikari,bime_shode,zian_avar,sandog,tarikh_ejra from p_hageBime_taminEjtemai where code_makhfi='" & Val(TextboxX5.Text) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Val means a NULL or blank amount is shown as 0 rather than left empty.
            TextBox8.Text = Val(dt.Rows(0).Item(0).ToString)
            TextBox9.Text = Val(dt.Rows(0).Item(1).ToString)
            TextBox10.Text = Val(dt.Rows(0).Item(2).ToString)
            TextBox12.Text = Val(dt.Rows(0).Item(3).ToString)
            TextBox13.Text = Val(dt.Rows(0).Item(4).ToString)
            TextBoxX7.Text = Trim(dt.Rows(0).Item(5).ToString)
        Else
            TextBoxX7.Clear()
            TextBox8.Clear()
            TextBox9.Clear()
            TextBox10.Clear()
            TextBox12.Clear()
            TextBox13.Clear()
        End If
        set_sabt_hageBime_taminEjtemai()
        ' Clearing a value below 1 fires this handler once more with empty text, which clears the
        ' fields again. Clearing the already empty box does not change the text, so the repetition
        ' stops there.
        If Val(TextboxX5.Text) < 1 Then TextboxX5.Clear() : Return
    End Sub
    ''' <summary>
    ''' Ignored while the lookup box is disabled, so clicking the grid cannot replace a record being
    ''' edited. Any exception, such as CurrentRow being Nothing on an empty grid, is swallowed.
    ''' </summary>
    Private Sub dg3_select()
        If TextboxX5.Enabled = False Then Exit Sub
        Try
            dt = objDbfunctions.FunQry("select tarikh_ejra FROM p_hageBime_taminEjtemai where tarikh_ejra = '" & Replace(Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString), "'", "''") & "' ", DataType.DataTable)
            If dt.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : reset_hageBime_taminEjtemai() : Exit Sub
            ' Cell 6 holds the lookup number; assigning it raises TextboxX5_TextChanged, which
            ' loads the record and sets the button state.
            TextboxX5.Text = Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString)
            DataGridView3.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg3_select()
    End Sub
    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        dg3_select()
    End Sub


    ''' <summary>
    ''' Focus moves on only when DateFunction.controle_tarikh_system accepts the date; otherwise it
    ''' stays in the date box.
    ''' </summary>
    Private Sub TextboxX7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX7.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            If DateFunction.controle_tarikh_system(Trim(TextBoxX7.Text), "اجرا") Then
                TextBox8.Focus()
            Else
                TextBoxX7.Focus()
            End If
        End If
    End Sub

    Private Sub Textbox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then TextBoxX7.Focus()
        ' In this single-line If, both the message and the Focus call belong to the Else branch.
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then If Trim(TextBox8.Text) <> "" Then TextBox9.Focus() Else Pmsgbox.ShowMessage(1, "لطفا بیمه سهم کارفرما را وارد نمائید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox8.Focus()
    End Sub

    Private Sub Textbox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then If Trim(TextBox9.Text) <> "" Then TextBox10.Focus() Else Pmsgbox.ShowMessage(1, "لطفا بیمه بیکاری را وارد نمائید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox9.Focus()
    End Sub

    Private Sub Textbox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then TextBox9.Focus()
        ' The navigator is made the active control first so the save button can take keyboard
        ' selection. This path skips TextBox12 and TextBox13, which are only reached by the Down
        ' or Enter key from TextBox10's neighbours.
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then If Trim(TextBox10.Text) <> "" Then Me.ActiveControl = BindingNavigator2 : saveToolStripButton2.Select() Else Pmsgbox.ShowMessage(1, "لطفا سهم بیمه شده را وارد نمائید", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox10.Focus()
    End Sub

    Private Sub Textbox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then TextBox10.Focus()
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then TextBox13.Focus()
    End Sub

    Private Sub Textbox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then TextBox12.Focus()
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then Me.ActiveControl = BindingNavigator2 : saveToolStripButton2.Select()
    End Sub

#End Region


#Region "khadamat darmani"

    ''' <summary>
    ''' The next number is the table maximum plus one, so a maximum of 41 gives 42. An empty table
    ''' returns NULL, and Val("") gives 0, so the result is 1. Anything above 999999 comes back as
    ''' 0.
    ''' </summary>
    Private Function max_code_darmani() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_khadamat_darmani ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_darmani = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_darmani = 1
        End If
        If max_code_darmani > 999999 Then max_code_darmani = 0
    End Function
    ''' <summary>
    ''' If unbinding the grid fails, the method returns without reloading.
    ''' </summary>
    Private Sub dg_show_khadamat_darmani()
        Try
            DataGridView4.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        dt = objDbfunctions.FunQry("SELECT tarikh_ejra,code_shenasai,noe_edare,a1,a2,b1,b2,code_makhfi from p_khadamat_darmani_show  order by tarikh_ejra", DataType.DataTable)
        ' Columns are not generated; the designer columns are bound by position to the query
        ' fields, so their order must match the SELECT list.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "tarikh_ejra"
        DataGridView4.Columns(1).DataPropertyName = "code_shenasai"
        DataGridView4.Columns(2).DataPropertyName = "noe_edare"
        DataGridView4.Columns(3).DataPropertyName = "a1"
        DataGridView4.Columns(4).DataPropertyName = "a2"
        DataGridView4.Columns(5).DataPropertyName = "b1"
        DataGridView4.Columns(6).DataPropertyName = "b2"
        DataGridView4.Columns(7).DataPropertyName = "code_makhfi"
        ' For the four amount columns, a value with no decimal point gets the N0 format, which for
        ' numeric values shows whole numbers with group separators (1500000 as 1,500,000). Values
        ' containing a point keep the default format.
        For i As Integer = 0 To DataGridView4.Rows.Count - 1
            If InStr(1, Trim(DataGridView4.Rows(i).Cells(3).Value.ToString), ".", CompareMethod.Text) < 1 Then DataGridView4.Rows(i).Cells(3).Style.Format = "N0"
            If InStr(1, Trim(DataGridView4.Rows(i).Cells(4).Value.ToString), ".", CompareMethod.Text) < 1 Then DataGridView4.Rows(i).Cells(4).Style.Format = "N0"
            If InStr(1, Trim(DataGridView4.Rows(i).Cells(5).Value.ToString), ".", CompareMethod.Text) < 1 Then DataGridView4.Rows(i).Cells(5).Style.Format = "N0"
            If InStr(1, Trim(DataGridView4.Rows(i).Cells(6).Value.ToString), ".", CompareMethod.Text) < 1 Then DataGridView4.Rows(i).Cells(6).Style.Format = "N0"
        Next
        ' Deselecting the first row leaves no highlight after loading; the error on an empty grid
        ' is ignored.
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub
    Private Sub reset_khadamat_darmani()
        ' Setting a space before clearing gives the box a real text change even when it was
        ' already empty.
        TextboxX_chekadAll5.Text = " "
        TextboxX_chekadAll5.Clear()
        dg_show_khadamat_darmani()
        TextBoxX27.Focus()
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

    End Sub


#End Region
End Class
