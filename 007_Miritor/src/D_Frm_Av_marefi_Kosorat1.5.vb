' Partial form code that keeps the editing controls in step with whichever grid row the user picks
' on the active tab of TabControl2. Click and key-up on DataGridView2 run dg_select, which
' re-reads the picked row from the database, filtered by the form's code_a, code_sh, code_b,
' code_da and code_dy values, and then either loads it or resets that tab's fields. A double-click
' runs sabt_jozi_1, which saves through sabt_kosorat or moves to TabItem2. TextBox2.Tag holds the
' name of the loaded row, and both paths compare against it. The shared dt field is overwritten by
' every query.
Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Branches on the Name of the selected tab; any tab name other than the three handled here
    ''' does nothing.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If DataGridView2.SelectedRows.Count = 0 Then
                    Exit Sub
                Else
                    ' This first query uses TextBox2.Tag, the previously loaded name, not the
                    ' clicked row. Quotes are doubled so names containing an apostrophe still form
                    ' a valid literal, and the N prefix keeps the Persian text Unicode.
                    dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_kosorat where name_kosorat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    ' If the previous row exists, editing is disabled and its sabt is False, the
                    ' click is ignored and the earlier row's fields stay loaded.
                    If dt.Rows.Count > 0 And editToolStripButton.Enabled = False Then
                        If dt.Rows(0)(0) = False Then
                            Exit Sub
                        End If
                    End If
                    ' This looks the row up by name within the current code_a, code_sh, code_b,
                    ' code_da and code_dy. No result means another user deleted
                    ' it, so the fields are reset and nothing is loaded.
                    dt = objDbfunctions.FunQry("select sabt,Vam,AzHesabShaks from p_av_moarefi_kosorat where name_kosorat = N'" & Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString).Replace("'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_kosorat()
                        Exit Sub
                    End If

                    ' Vam and AzHesabShaks come from the fresh database row, while the other
                    ' fields are taken from grid cells 0 to 4.
                    CheckBx3.Checked = dt.Rows(0)("Vam")
                    Ch1.Checked = dt.Rows(0)("AzHesabShaks")
                    TextBox2.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    TextBox2.Tag = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    ComboBox6.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)

                    TextBoxX3.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
                    TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
                    ' Val turns cell 4 into a number, so "12abc" gives 12 and text with no leading
                    ' digits gives 0.
                    TextBoxX9.Text = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)
                    TextBoxX5.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    TextBoxX7.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    ' Cells 6 to 15 fill the code_ variables in order. Any exception, such as a
                    ' grid with fewer than 16 columns, stops at that cell, and the remaining
                    ' variables keep their old values.
                    Try
                        code_g = Val(DataGridView2.CurrentRow.Cells(6).Value.ToString)
                        code_k = Val(DataGridView2.CurrentRow.Cells(7).Value.ToString)
                        code_m = Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)
                        code_t = Val(DataGridView2.CurrentRow.Cells(9).Value.ToString)
                        code_t2 = Val(DataGridView2.CurrentRow.Cells(10).Value.ToString)
                        code_v1 = Val(DataGridView2.CurrentRow.Cells(11).Value.ToString)
                        code_v2 = Val(DataGridView2.CurrentRow.Cells(12).Value.ToString)
                        code_m1 = Val(DataGridView2.CurrentRow.Cells(13).Value.ToString)
                        code_m2 = Val(DataGridView2.CurrentRow.Cells(14).Value.ToString)
                        code_m3 = Val(DataGridView2.CurrentRow.Cells(15).Value.ToString)
                    Catch ex As Exception

                    End Try
                    ' Clearing this box drops any TabItem2 pick made for the previous row before
                    ' set_sabt_kosorat runs.
                    TextboxX_chekadAll2.Clear()
                    set_sabt_kosorat()

                End If
            Case "TabItem2"
                If DataGridView3.SelectedRows.Count = 0 Then
                    Exit Sub
                Else
                    ' The code is passed through Val before being quoted, so a non-numeric cell is
                    ' looked up as '0'.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_estekhdam()
                        Exit Sub
                    End If
                    TextBoxX7.Text = Trim(TextBoxX5.Text)
                    Try
                        ' A cell holding Nothing makes ToString throw, and the catch leaves the
                        ' box's previous text in place.
                        TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    Catch ex As Exception

                    End Try
                End If
            Case "TabItem3"
                ' Selection on this tab is processed only while TextboxX_chekadAll1 is enabled.
                If TextboxX_chekadAll1.Enabled = False Then
                    Exit Sub
                End If
                ' Errors here, for example when there is no current row, end the branch silently.
                Try
                    ' Cell 10 of DataGridView4 holds the code_makhfi key used for the lookup.
                    dt = objDbfunctions.FunQry("select code_makhfi from p_av_kosorat_khososiat where code_makhfi = '" & Val(DataGridView4.CurrentRow.Cells(10).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_khososiat()
                        Exit Sub
                    End If
                    TextboxX_chekadAll1.Text = Trim(DataGridView4.CurrentRow.Cells(10).Value.ToString)
                    DataGridView4.CurrentRow.Selected = True
                Catch ex As Exception
                End Try

        End Select
    End Sub
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView2_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        dg_select()
        ' The row is loaded first, and only then does the Right arrow move focus to TextBox3.
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub
    Private Sub DataGridView2_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick

        If DataGridView2.SelectedRows.Count = 0 Then
            Exit Sub
        End If
        Try
            ' Rows named with any of these six fixed names are never passed on for saving.
            If DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مقرری ماه اول" Or
        DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "معوقه مالیات" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مالیات" Or
        DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مشمول بازنشستگی" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مشمول مالیات" Or DataGridView2.CurrentRow.Cells(0).Value.ToString.Trim = "مشمول بیمه" Then
                Exit Sub
            End If
            ' Proceeds only when the double-clicked row is the one dg_select last loaded; a
            ' failure while reading the cell also exits.
            If Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString) <> Trim(TextBox2.Tag) Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try
        sabt_jozi_1()


    End Sub
    ''' <summary>
    ''' Uses the toolbar state to choose a mode: with Save enabled it saves the row, otherwise it
    ''' opens TabItem2 for the selected row.
    ''' </summary>
    Private Sub sabt_jozi_1()
        If SaveToolStripButton.Enabled = True Then
            ' TextBox3 and ComboBox3 are cleared only when sabt_kosorat reports True; on False
            ' they keep their input.
            If sabt_kosorat() = True Then
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
            End If

        Else
            ' With no selected row there is nothing to carry to TabItem2, so the inputs are
            ' cleared and focus returns to the grid.
            If DataGridView2.SelectedRows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا کسورات را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
                Me.ActiveControl = DataGridView2
                Exit Sub
            End If

            ' allow_tabChenge is True only for the duration of this SelectedTab assignment and is
            ' set back to False straight afterwards.
            allow_tabChenge = True
            TabControl2.SelectedTab = TabItem2
            allow_tabChenge = False

        End If
    End Sub

End Class
