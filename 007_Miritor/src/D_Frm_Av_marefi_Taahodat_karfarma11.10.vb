' Handles keyboard navigation, input checks and record loading for several tabs of an
' obligation-definition form. Arrow and Enter keys move focus along a fixed chain of fields, and a
' required year, month or calculation basis that is missing stops the move with an error message.
' Typing a code into TextboxX_chekadAll1 loads the matching p_av_taahodat_khososiat row into the
' detail controls, or resets them to defaults built from dRemoteDate converted by
' MiladiToShamsi.tabdil. ButtonX3 and ButtonX6 reorder the obligation list by swapping sort values
' of adjacent DataGridView2 rows in the database and reloading the grid. Every query filters on
' the shared code_a, code_sh, code_b, code_da and code_dy fields.
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11
    Inherits System.Windows.Forms.Form

    '----------------------------------------
#Region "Codes Of Tab3 [بندهای قابل پرداخت استخدامی]"
    ''' <summary>
    ''' Shows the employment-type dialog modally and disposes it afterwards. It then calls
    ''' dg_show_estekhdam to reload the employment grid, so changes made in the dialog appear.
    ''' </summary>
    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
        dg_show_estekhdam()
    End Sub
    ''' <summary>
    ''' Entering the combo clears TextBox3, and typing in TextBox3 clears the combo, so the user
    ''' fills in one of the two, not both.
    ''' </summary>
    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        TextBox3.Clear()
    End Sub
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""
    End Sub
    ''' <summary>
    ''' Val returns 0 for empty or non-numeric text, so "0", "-5" or "abc" are all wiped. An already
    ''' empty box does not change, so clearing does not loop.
    ''' </summary>
    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        If Val(TextBoxX11.Text) < 1 Then
            TextBoxX11.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Up goes back to ComboBox8, and Enter or Down goes forward to CheckBoxX2. Setting Handled
    ''' stops the key's default action.
    ''' </summary>
    Private Sub CheckBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX3.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox8.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            CheckBoxX2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Uses the same below-1 clearing rule as TextBoxX11.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Val(TextBoxX3.Text) < 1 Then
            TextBoxX3.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Opens Form_tarif_hasab modally and disposes it once it closes.
    ''' </summary>
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub
#End Region
    '----------------------------------------
#Region "Codes Of Tab5 [  Master & Detail ]"

    ''' <summary>
    ''' Enter on the grid's last row jumps to the save button, but only while saving is enabled.
    ''' Focus goes to the BindingNavigator1 strip first, and then its save item is selected.
    ''' </summary>
    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter AndAlso DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index = DataGridView3.Rows.Count - 1 AndAlso SaveToolStripButton.Enabled = True Then
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Clears the selection highlight that sorting leaves on the current row; the empty Catch
    ''' absorbs the case where CurrentRow is Nothing. If the save button is disabled,
    ''' reset_khososiat is called. If it is enabled, the handler returns without resetting.
    ''' </summary>
    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted

        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception

        End Try


        Try
            If SaveToolStripButton.Enabled = True Then
                Exit Sub
            Else

                reset_khososiat()

                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub


#End Region

    '------------------------------------------------------------
#Region "Codes Of Tab4[ مزایای قابل پرداخت سرپرست خانوار ]"
    ''' <summary>
    ''' Down or Enter on CheckBoxX4 ends the chain at the save button, and Up returns to
    ''' CheckBoxX10.
    ''' </summary>
    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then
            CheckBoxX10.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Forward goes to ButtonX1 when it is enabled, otherwise to the save button. Up goes to
    ''' CheckBoxX11.
    ''' </summary>
    Private Sub CheckBoxX10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Me.ButtonX1.Enabled = True Then
                Me.ButtonX1.Focus()
            Else
                Me.ActiveControl = Me.BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            CheckBoxX11.Focus()
        End If
    End Sub



#End Region
    '-------------------------------
#Region "Codes Of Tab1 [تعهدات استخدامی]"
    ''' <summary>
    ''' Wired to TextboxX_chekadAll1 despite its name. The row is matched by Val of that text as
    ''' code_makhfi, the trimmed TextBoxX7 name with quotes doubled, the shared code fields, and
    ''' code_estekhdam from column 0 of DataGridView3's current row. DataGridView3 must therefore
    ''' have a current row when this runs.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        Dim dt_khususi As New DataTable
        ' Items 0 to 9 below are read by position, so the first ten columns of this SELECT must
        ' keep their order.
        dt_khususi = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, geyre_faal,sal_etabar,mah_etabar, moavage_sale_jari, moavage_na_pazir  from p_av_taahodat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_taahodat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
        If dt_khususi.Rows.Count > 0 Then
            Me.TextBoxX1.Text = Trim(dt_khususi.Rows(0).Item(0).ToString)
            ' Months are stored as 1 to 12 and shown at index 0 to 11, so a stored 7 selects index
            ' 6.
            Me.ComboBox1.SelectedIndex = Val(dt_khususi.Rows(0).Item(1).ToString) - 1
            Me.TextBoxX11.Text = Trim(dt_khususi.Rows(0).Item(2).ToString)
            Me.ComboBox7.SelectedIndex = Val(dt_khususi.Rows(0).Item(3).ToString) - 1
            Me.ComboBox8.Text = Trim(dt_khususi.Rows(0).Item(4).ToString)
            ' These columns are assigned straight to Checked, so they are expected to hold Boolean
            ' values.
            Me.CheckBoxX9.Checked = dt_khususi.Rows(0).Item(5)
            Me.CheckBoxX2.Checked = dt_khususi.Rows(0).Item(6)
            Me.CheckBoxX10.Checked = dt_khususi.Rows(0).Item(7)
            Me.CheckBoxX3.Checked = dt_khususi.Rows(0).Item(8)
            Me.CheckBoxX4.Checked = dt_khususi.Rows(0).Item(9)
            Me.CheckBoxX11.Checked = dt_khususi.Rows(0).Item("moavage_sale_jari")
            Me.CheckBoxX6.Checked = dt_khususi.Rows(0).Item("moavage_na_pazir")
            Me.TextboxX_chekadAll3.Text = Trim(dt_khususi.Rows(0).Item("sal_etabar").ToString)
            ' A mah_etabar of 0 or empty leaves the month combo with no selection instead of
            ' computing index -1.
            If Val(dt_khususi.Rows(0).Item("mah_etabar").ToString) > 0 Then
                Me.Combobox_fensaro1.SelectedIndex = Val(dt_khususi.Rows(0).Item("mah_etabar").ToString) - 1
            Else
                Me.Combobox_fensaro1.SelectedItem = Nothing
            End If
        Else
            ' When no row is saved, the year and month default to the converted current date.
            ' Characters 1 to 4 of tabdil's result are taken as the year and characters 6 to 7 as
            ' the month, so a month part of "07" gives index 6. All other fields are emptied.
            Me.TextBoxX1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            Me.ComboBox1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            Me.ComboBox7.SelectedItem = Nothing
            Me.ComboBox8.SelectedItem = Nothing
            Me.TextBoxX11.Text = ""
            Me.CheckBoxX9.Checked = False
            Me.CheckBoxX2.Checked = False
            Me.CheckBoxX10.Checked = False
            Me.CheckBoxX3.Checked = False
            Me.CheckBoxX4.Checked = False
            Me.CheckBoxX11.Checked = False
            Me.CheckBoxX6.Checked = False
            TextboxX_chekadAll3.Clear()
            Me.Combobox_fensaro1.SelectedItem = Nothing


            ' When ComboBox6 is on its first entry, the calculation basis is pre-filled from this
            ' employment type's mabnaye_mohasebe in p_estekhdam. Each of the three recognised text
            ' values selects ComboBox8 index 0, 1 or 2, and any other value leaves ComboBox8
            ' empty.
            If ComboBox6.SelectedIndex = 0 Then
                Dim dt_khususi2 As New DataTable
                dt_khususi2 = objDbfunctions.FunQry("select mabnaye_mohasebe from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt_khususi2.Rows.Count > 0 Then
                    If Trim(dt_khususi2.Rows(0).Item(0).ToString) = "بطور ثابت" Then
                        Me.ComboBox8.SelectedIndex = 0
                    End If
                    If Trim(dt_khususi2.Rows(0).Item(0).ToString) = "بر اساس کارکرد موثر" Then
                        Me.ComboBox8.SelectedIndex = 1
                    End If
                    If Trim(dt_khususi2.Rows(0).Item(0).ToString) = "براساس 30روز" Then
                        Me.ComboBox8.SelectedIndex = 2
                    End If
                End If
            End If
        End If
        ' Runs after both branches, so set_sabt_khososiat sees the freshly loaded or reset values.
        Call set_sabt_khososiat()

        ' Clearing here fires this handler again with empty text. That second pass runs the lookup
        ' with code_makhfi 0 before stopping, because an empty box does not change again.
        If Val(TextboxX_chekadAll1.Text) < 1 Then
            TextboxX_chekadAll1.Clear()
        Else
        End If
    End Sub

    ''' <summary>
    ''' The issue year needs at least four characters and a value of at least 1000. "999" is
    ''' rejected while "1000" passes, and on failure focus stays in the box.
    ''' </summary>
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Len(Trim(TextBoxX1.Text)) >= 4 And Val(TextBoxX1.Text) >= 1000 Then

                e.Handled = True
                ComboBox1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
                Exit Sub
            End If
        End If
    End Sub
    Private Sub TextboxX_fensaroAll3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll3.TextChanged
        If Val(TextboxX_chekadAll3.Text) < 1 Then
            TextboxX_chekadAll3.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Right moves back to the year. Left or Enter moves forward only when a month is chosen.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then

            If Trim(ComboBox1.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox1.Focus()
                Exit Sub
            Else
                e.Handled = True
                TextBoxX11.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Up jumps to ComboBox6. The execution year is checked only for a length of at least four,
    ''' without the 1000 minimum used for the issue year.
    ''' </summary>
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Len(Trim(TextBoxX11.Text)) >= 4 Then

                ComboBox7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Handled is set before the check, so Enter or Left never reaches the combo's default
    ''' handling. An empty month keeps focus here after the message.
    ''' </summary>
    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If Trim(ComboBox7.Text) <> "" Then
                TextboxX_chekadAll3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox7.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' The validity year is optional: an empty box or one with at least four characters passes,
    ''' while "14" is rejected.
    ''' </summary>
    Private Sub TextboxX_fensaroAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox7.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Len(Trim(TextboxX_chekadAll3.Text)) >= 4 Or Len(Trim(TextboxX_chekadAll3.Text)) = 0 Then

                Combobox_fensaro1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll3.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Delete or Backspace clears the optional validity month. Enter or Left skips ComboBox8 when
    ''' it is disabled and goes straight to CheckBoxX3.
    ''' </summary>
    Private Sub Combobox_fensaro1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combobox_fensaro1.KeyDown
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then

            Combobox_fensaro1.SelectedItem = Nothing

        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextboxX_chekadAll3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then

            e.Handled = True
            If Me.ComboBox8.Enabled = True Then
                Me.ComboBox8.Focus()
            Else
                Me.CheckBoxX3.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' A calculation basis is required before moving on to CheckBoxX3. Right returns to the
    ''' validity month.
    ''' </summary>
    Private Sub ComboBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox8.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            Combobox_fensaro1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox8.Text) <> "" Then
                e.Handled = True
                CheckBoxX3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox8.Focus()
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on MouseUp despite its name. Together with the three handlers below, it keeps
    ''' CheckBoxX11 and CheckBoxX6 exclusive: checking either one by mouse or Space unchecks the
    ''' other, while both may stay unchecked.
    ''' </summary>
    Private Sub CheckBoxX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX11.MouseUp
        If CheckBoxX11.Checked = True Then
            CheckBoxX6.Checked = False
        End If
    End Sub
    Private Sub CheckBoxX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX6.MouseUp
        If CheckBoxX6.Checked = True Then
            CheckBoxX11.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' Space toggles a focused checkbox from the keyboard, so only Space is checked here.
    ''' </summary>
    Private Sub CheckBoxX11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX11.KeyUp
        If e.KeyCode = Keys.Space Then
            If CheckBoxX11.Checked = True Then
                CheckBoxX6.Checked = False
            End If
        End If
    End Sub
    Private Sub CheckBoxX6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX6.KeyUp
        If e.KeyCode = Keys.Space Then
            If CheckBoxX6.Checked = True Then
                CheckBoxX11.Checked = False
            End If
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Moves the selected obligation up one place. It swaps the column 5 sort values of the current
    ''' row and the row above in p_av_moarefi_taahodat, matching each row by the name in column 0. A
    ''' current cell whose row is selected is required, and on the first row nothing happens.
    ''' Example: a current row with sort 4 under a row with sort 3 ends with 3, and the row above
    ''' gets 4.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If DataGridView2.CurrentCell Is Nothing Then
            Exit Sub
        Else
            If DataGridView2.CurrentRow.Selected = False Then Exit Sub
        End If

        If DataGridView2.CurrentCell.RowIndex = 0 Then

        Else
            Dim sort As Integer
            sort = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
            Dim sort_bal As Integer
            sort_bal = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(5).Value.ToString)

            dt = objDbfunctions.FunQry("update p_av_moarefi_taahodat set sort='" & sort_bal & "'   where name_taahodat = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            dt = objDbfunctions.FunQry("update p_av_moarefi_taahodat set sort='" & sort & "'   where name_taahodat = N'" & Replace(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(0).Value.ToString), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' The target index is worked out before dg_show_taahodat reloads the grid. The moved
            ' item is then reselected at its new position, so repeated clicks keep moving the same
            ' item.
            sort = DataGridView2.CurrentCell.RowIndex - 1
            dg_show_taahodat()
            DataGridView2.CurrentCell = DataGridView2.Rows(sort).Cells(0)
            DataGridView2.CurrentRow.Selected = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors ButtonX3 to move the selected obligation down one place. It swaps sort values with
    ''' the row below, and nothing happens on the last row.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If DataGridView2.CurrentCell Is Nothing Then
            Exit Sub
        Else
            If DataGridView2.CurrentRow.Selected = False Then Exit Sub
        End If

        If DataGridView2.CurrentCell.RowIndex = DataGridView2.Rows.Count - 1 Then

        Else
            Dim sort As Integer
            sort = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
            Dim sort_bal As Integer
            sort_bal = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(5).Value.ToString)

            dt = objDbfunctions.FunQry("update p_av_moarefi_taahodat set sort='" & sort_bal & "'   where name_taahodat = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            dt = objDbfunctions.FunQry("update p_av_moarefi_taahodat set sort='" & sort & "'   where name_taahodat = N'" & Replace(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(0).Value.ToString), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            ' The index of the row below is kept across the reload so the moved item stays current
            ' and selected.
            sort = DataGridView2.CurrentCell.RowIndex + 1
            dg_show_taahodat()
            DataGridView2.CurrentCell = DataGridView2.Rows(sort).Cells(0)
            DataGridView2.CurrentRow.Selected = True
        End If
    End Sub

    Private Sub CheckBoxX6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX6.KeyDown

    End Sub

End Class
