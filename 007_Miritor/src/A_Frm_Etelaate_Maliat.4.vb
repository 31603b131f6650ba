' Handles typing, keyboard navigation and grid selection on a form that maintains several tabs of
' tax lookup rows, each query scoped by the five code fields of set_data. Typing a group code
' looks up its name. Choosing a grid row first re-checks that the row still exists, then copies
' its key into that tab's code box. For the group tab, that copy drives
' TextboxX_chekadAll1_TextChanged. The search box rebuilds the shared filter s1 and reloads the
' group grid, and max_code_makhfi gives the next key for table rows; every query overwrites the
' shared field dt.
Imports Chekad.CheckBx
Imports Fensaro
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient

Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Val turns the typed text into a number, so "12a" becomes 12 and empty text becomes 0. If a
    ''' group with that code exists in the current scope, its name is shown. If none exists, a code
    ''' above the value of max_code_gorohe_maliati() is rejected, and the box is cleared and
    ''' refocused. Otherwise the name box is emptied so a new group can be typed, for example 8 when
    ''' that function returns 8 and no row 8 exists yet.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        dt = objDbfunctions.FunQry("SELECT name_gorohe_maliati from p_gorohe_maliati where code_gorohe_maliati='" & Val(TextboxX_chekadAll1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextboxX_chekadAll2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            ' max_code_gorohe_maliati is called twice, here and in the message, so each call runs
            ' its own query.
            If Val(TextboxX_chekadAll1.Text) > max_code_gorohe_maliati() Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_gorohe_maliati() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll1.Clear()
                TextboxX_chekadAll1.Focus()
                Exit Sub
            End If
            TextboxX_chekadAll2.Clear()
        End If
        ' Runs after either the found or the not-found path, but not after the rejection above,
        ' which exits early.
        set_sabt_gorohe_maliati()  'نحوه ثبت
        ' Clearing after set_sabt_gorohe_maliati means a code of 0 or below never stays in the
        ' box.
        If Val(TextboxX_chekadAll1.Text) < 1 Then TextboxX_chekadAll1.Clear()
    End Sub

    ''' <summary>
    ''' Branches on the selected tab's name. Each branch does nothing while that tab's code box is
    ''' disabled. It re-queries the current row's key so that a row deleted elsewhere triggers a
    ''' message and a reset of that tab instead of loading. Otherwise it copies the key into the
    ''' code box and highlights the row. Any exception, such as having no current row or a null
    ''' cell, is swallowed, so the selection is simply ignored.
    ''' </summary>
    Private Sub dg_select()

        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"  'ورود اطلاعات 
                If TextboxX_chekadAll7.Enabled = False Then Exit Sub
                Try
                    dt = objDbfunctions.FunQry("select code_etelaat FROM p_etelaate_maliat where code_etelaat  = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_etelaat()
                        Exit Sub
                    End If
                    TextboxX_chekadAll7.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString())
                    DataGridView3.CurrentRow.Selected = True
                Catch ex As Exception

                End Try

            Case "TabItem2"  'گروه های مالیاتی
                If TextboxX_chekadAll1.Enabled = False Then Exit Sub
                Try
                    dt = objDbfunctions.FunQry("select code_gorohe_maliati FROM p_gorohe_maliati where code_gorohe_maliati = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_gorohe_maliati()
                        Exit Sub
                    End If
                    TextboxX_chekadAll1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString())
                    DataGridView1.CurrentRow.Selected = True
                Catch ex As Exception

                End Try


            Case "TabItem3"
                If TextboxX_chekadAll26.Enabled = False Then Exit Sub
                Try
                    ' Unlike the other tabs, the key comes from column 4 and is trimmed and
                    ' compared as text rather than passed through Val.
                    dt = objDbfunctions.FunQry("select  tarikh_ejra FROM p_jadvale_maliati where code_makhfi  = '" & Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_jadvale_maliati()
                        Exit Sub
                    End If
                    ' The enabled check above uses TextboxX_chekadAll26, while the key is written
                    ' here into TextboxX_chekadAll3.
                    TextboxX_chekadAll3.Text = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString())
                    DataGridView2.CurrentRow.Selected = True


                Catch ex As Exception

                End Try

            Case "TabItem5"
                If TextboxX_chekadAll5.Enabled = False Then Exit Sub
                Try
                    dt = objDbfunctions.FunQry("select code_raste FROM p_raste where code_raste = '" & Val(DataGridView5.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_raste()
                        Exit Sub
                    End If
                    TextboxX_chekadAll5.Text = Trim(DataGridView5.CurrentRow.Cells(0).Value.ToString())
                    DataGridView5.CurrentRow.Selected = True

                Catch ex As Exception

                End Try
        End Select
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' Arrow keys move the current row, so re-running dg_select on key-up loads rows the same way a
    ''' click does. The Right key also moves focus to the search box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Single quotes in the search text are doubled so the text stays inside the N'...' literal.
    ''' The clause goes into s1, which dg_show_gorohe_maliati applies when reloading the grid.
    ''' Clearing the code box afterwards drops any row loaded before the filter changed.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If TextboxX_chekadAll1.Enabled = False Then Exit Sub
        If Not Trim(TextBox1.Text) = "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" name_gorohe_maliati like N'%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show_gorohe_maliati()
        TextboxX_chekadAll1.Clear()
    End Sub

    ''' <summary>
    ''' Enter hands focus to the group grid with its first row current and selected. The Try blocks
    ''' absorb the exceptions raised when the grid has no current row or no rows.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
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
    End Sub

    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll1.KeyDown
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then TextboxX_chekadAll2.Focus()
    End Sub

    ''' <summary>
    ''' Enter or Down moves on to the Save button only when a name is present. Otherwise a message
    ''' is shown and focus stays on the name box, so an unnamed group cannot reach the save step by
    ''' keyboard.
    ''' </summary>
    Private Sub TextboxX_chekadAll2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll2.KeyDown
        If e.KeyCode = Keys.Up Then TextboxX_chekadAll1.Focus()
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            If Trim(TextboxX_chekadAll2.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام گروه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the next code_makhfi for the given scope as the current maximum plus one. The scope
    ''' comes from the parameters, not from set_data.
    ''' </summary>
    Function max_code_makhfi(ByVal code_a As String, ByVal code_sh As String, ByVal code_b As String, ByVal code_da As String, ByVal code_dy As String) As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_jadvale_maliati  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' An aggregate MAX always returns one row, holding NULL when the scope has no rows. That
        ' NULL becomes "" and Val gives 0, so an empty scope yields 1. For example, a maximum of
        ' 41 yields 42.
        If dt.Rows.Count > 0 Then
            max_code_makhfi = Val(dt.Rows(0).Item(0).ToString) + 1
        Else
            max_code_makhfi = 1
        End If

        ' A maximum of 999999 would give 1000000, so any result above six digits is returned as 0
        ' for the caller to handle.
        If max_code_makhfi > 999999 Then
            max_code_makhfi = 0
        End If

    End Function

End Class
