' Manages the two grid tabs of the B_Frm_sazeman form, keeping each grid's current row in step
' with a code box and moving keyboard focus through the entry fields. A click or key release in
' DataGridView1 runs dg_select. dg_select checks that the chosen code still exists for the current
' set_data scope. If it does, the code is copied into the tab's code box; if not, the tab is
' reset. The class fields dt and s1 carry the last query result and the current name filter
' between methods, so any reload overwrites dt. Enter, arrow and F1 keys pass focus along a fixed
' chain of fields that ends at SaveToolStripButton. When TextBox3 is empty, F1_Frm_ShobeA opens as
' a modal picker.
Imports Fensaro
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX

Partial Public Class B_Frm_sazeman
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current row's code into the code box of the visible tab, but only after a fresh
    ''' database check of that code. When the query finds no row, the method shows an error and
    ''' resets instead of copying.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                ' A disabled code box means the tab is not accepting a selection, so the grid
                ' click is ignored.
                If TextboxX_fensaroAll7.Enabled = False Then
                    Exit Sub
                End If
                Try
                    ' Val turns the cell text into a number before it goes into the query, so a
                    ' code cell of "007" is looked up as 7.
                    dt = objDbfunctions.FunQry("select code_sazeman from p_sazeman where code_sazeman = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "' and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
                    ' With zero rows the code is no longer in the table for this scope, so the
                    ' code box is left unchanged.
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        reset_sazeman()
                        Exit Sub
                    End If

                    TextboxX_fensaroAll7.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                    DataGridView1.CurrentRow.Selected = True
                Catch ex As Exception

                End Try
            ' Applies the same existence check and copy to DataGridView2 against p_shobe, with
            ' reset_shobe as the fallback.
            Case "TabItem2"
                If TextboxX_fensaroAll1.Enabled = False Then
                    Exit Sub
                End If
                Try
                    dt = objDbfunctions.FunQry("select code_shobe from p_shobe where code_shobe = '" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & "' and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        reset_shobe()
                        Exit Sub
                    End If

                    TextboxX_fensaroAll1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    DataGridView2.CurrentRow.Selected = True
                Catch ex As Exception

                End Try
        End Select

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Running dg_select on every key release keeps the code box following arrow-key movement, not
    ''' just mouse clicks.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If TextboxX_fensaroAll7.Enabled = False Then

        Else
            If Trim(TextBox6.Text) <> "" Then
                ' Single quotes in the search text are doubled before the text goes into the LIKE
                ' pattern, so "a'b" becomes N'%a''b%'. The result is kept in s1, which
                ' dg_show_sazeman then uses.
                s1 = " and  " & ClsFunction.toPersianSQL(" name_sazeman like N'%" & Replace(Trim(TextBox6.Text), "'", "''") & "%' ")
            Else
                s1 = ""
            End If
            dg_show_sazeman()
            ' The code box is cleared because the filtered grid may no longer contain the row it
            ' held.
            TextboxX_fensaroAll7.Clear()
        End If
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception
            End Try
            Me.ActiveControl = DataGridView1
            Try
                ' Puts the cursor on the first row; the Try absorbs the error when the filter
                ' leaves the grid empty.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception : End Try
        End If
        If e.KeyCode = Keys.Left Then
            e.Handled = True

            Combobox_fensaro1.Focus()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            CheckBox1.Focus()


        End If
    End Sub

    Private Sub TextboxX_fensaroAll8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll8.KeyDown
        If e.KeyCode = Keys.Up Then
            CheckBox1.Focus()
        End If
        ' Focus only moves on to the shobe field when a name has been entered. The picker dialog
        ' opens automatically when TextBox3 is still empty.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextboxX_fensaroAll8.Text) <> "" Then

                TextBox3.Focus()
                If Trim(TextBox3.Text) = "" Then
                    My.Forms.F1_Frm_ShobeA.frm_name = "Form_sazeman"
                    My.Forms.F1_Frm_ShobeA.ShowDialog()
                    ' Disposing the My.Forms default instance means the next access creates a new
                    ' F1_Frm_ShobeA, so every opening starts fresh.
                    My.Forms.F1_Frm_ShobeA.Dispose()
                End If

            Else
                Pmsgbox.ShowMessage(1, "لطفا نام سازمان را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll8.Focus()
            End If

        End If
    End Sub

    Private Sub Textbox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll8.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBox3.Text) <> "" Then
                e.Handled = True
                ' When TextboxX_fensaroAll3 is disabled, the field is skipped and focus jumps
                ' straight to the save button.
                If TextboxX_fensaroAll3.Enabled = True Then
                    TextboxX_fensaroAll3.Focus()
                Else
                    Me.ActiveControl = BindingNavigator1
                    SaveToolStripButton.Select()
                End If


            Else
                Pmsgbox.ShowMessage(1, "لطفا شعبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

        End If
        ' And binds tighter than Or, so the picker opens on F1, or on Enter with an empty
        ' TextBox3. In that Enter case the error message from the block above appears first, then
        ' the picker.
        If e.KeyCode = Keys.F1 Or Trim(TextBox3.Text) = "" And e.KeyCode = Keys.Enter Then
            My.Forms.F1_Frm_ShobeA.frm_name = "Form_sazeman"
            My.Forms.F1_Frm_ShobeA.ShowDialog()
            My.Forms.F1_Frm_ShobeA.Dispose()

        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()


        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        ' Replacing every typed character with Chr(0) stops typing from changing the combo's text;
        ' keys handled in KeyDown still work.
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Returns the next free code_shobe for the current set_data scope. An aggregate with no GROUP
    ''' BY returns one row, holding NULL when the table is empty; Val of that empty text is 0, so
    ''' the first code is 1.
    ''' </summary>
    Private Function max_code_shobe() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_shobe) as [max] FROM p_shobe  where code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_shobe = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_shobe = 1
        End If
        ' Codes are limited to 999: a current maximum of 999 gives 1000, which comes back as 0.
        If max_code_shobe > 999 Then
            max_code_shobe = 0
        End If
    End Function

    ''' <summary>
    ''' Reloads DataGridView2 from p_shobe_show for the current scope, filtered by s1 and by
    ''' salmali.
    ''' </summary>
    Public Sub dg_show_shobe()
        Try
            DataGridView2.DataSource = Nothing
        Catch ex As Exception
            ' If detaching the old source fails, the grid is left as it is and nothing is queried.
            Exit Sub
        End Try

        Dim S2 As String
        If s1 <> "" Then


            ' Keeps rows whose salmali equals set_data.id_salmali and also rows with no salmali
            ' set.
            S2 = " and (salmali='" & set_data.id_salmali & "' or salmali is null) "
        Else
            S2 = " and (salmali='" & set_data.id_salmali & "' or salmali is null) "
        End If


        dt = objDbfunctions.FunQry("SELECT code_shobe,name_shobe,shomare_sabt,code_egtesadi,address,code_h,name_h from p_shobe_show  where code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'  " & s1 & S2 & " order by code_shobe", ClsFunction.DataType.DataTable)

        ' Columns come from the designer and are bound by index. The grid order (code, name,
        ' code_h, name_h, then the rest) differs from the SELECT order, so adding or moving a
        ' designer column needs this mapping changed too.
        DataGridView2.AutoGenerateColumns = False

        DataGridView2.DataSource = dt
        DataGridView2.Columns(0).DataPropertyName = "code_shobe"
        DataGridView2.Columns(1).DataPropertyName = "name_shobe"
        DataGridView2.Columns(2).DataPropertyName = "code_h"
        DataGridView2.Columns(3).DataPropertyName = "name_h"
        DataGridView2.Columns(4).DataPropertyName = "shomare_sabt"
        DataGridView2.Columns(5).DataPropertyName = "code_egtesadi"
        DataGridView2.Columns(6).DataPropertyName = "address"

        Try
            ' Binding selects the first row by default; clearing that selection stops the grid
            ' from looking as if a shobe had been chosen.
            DataGridView2.CurrentRow.Selected = False
        Catch e1 As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Clears the shobe code and name boxes and drops the filter in s1, so the reload lists every
    ''' row in scope. Focus then goes back to TextboxX_fensaroAll9.
    ''' </summary>
    Private Sub reset_shobe()
        TextboxX_fensaroAll1.Text = " "

        TextboxX_fensaroAll1.Clear()
        TextBoxX1.Clear()
        s1 = ""
        dg_show_shobe()
        TextboxX_fensaroAll9.Focus()


        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

End Class
