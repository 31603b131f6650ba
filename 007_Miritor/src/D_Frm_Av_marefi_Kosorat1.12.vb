' Loads, edits and reorders records for this form. When the code in TextboxX_chekadAll1 changes,
' the form looks up the p_av_kosorat_khososiat row that matches that code, the name in TextBoxX7,
' the first cell of the current DataGridView3 row and the code_a, code_sh, code_b, code_da and
' code_dy scope. It fills the year, month, basis and flag controls from that row, or resets them
' to defaults. KeyDown handlers pass focus from field to field and check each required value
' first, ending at the Save button of BindingNavigator1. ButtonX3 and ButtonX6 move DataGridView2
' rows by swapping their stored sort values, and the last four handlers keep CheckBoxX11 and
' CheckBoxX6 from both being checked.
Imports Miritor.QA
Imports Fensaro
Imports System.Data
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class D_Frm_Av_marefi_Kosorat1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on every keystroke in the code box, so each edit queries the database again with the
    ''' new code.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged

        ' The lookup is scoped by the same five code_* fields as the other queries here, so only
        ' rows of the current scope are found.
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, sale_ejra, mahe_ejra, mabnaye_mohasebe, maliat, anbashtgar, entegal, estegrar, geyre_faal,sal_etabar,mah_etabar, moavage_sale_jari, moavage_na_pazir  from p_av_kosorat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_kosorat = N'" & Replace(Trim(TextBoxX7.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            TextBoxX1.Text = Trim(dt.Rows(0).Item(0).ToString)
            ' Stored months are 1-based and combo indexes are 0-based, so month 7 selects index 6.
            ' A stored 0 would give index -1, which clears the selection.
            ComboBox1.SelectedIndex = Val(dt.Rows(0).Item(1).ToString) - 1
            TextBoxX11.Text = Trim(dt.Rows(0).Item(2).ToString)
            ComboBox7.SelectedIndex = Val(dt.Rows(0).Item(3).ToString) - 1
            ComboBox8.Text = Trim(dt.Rows(0).Item(4).ToString)
            ' These flag columns are assigned straight to Checked, so they must hold values that
            ' convert to Boolean.
            CheckBoxX9.Checked = dt.Rows(0).Item(5)
            CheckBoxX2.Checked = dt.Rows(0).Item(6)
            CheckBoxX10.Checked = dt.Rows(0).Item(7)
            CheckBoxX3.Checked = dt.Rows(0).Item(8)
            CheckBoxX4.Checked = dt.Rows(0).Item(9)
            CheckBoxX11.Checked = dt.Rows(0).Item("moavage_sale_jari")
            CheckBoxX6.Checked = dt.Rows(0).Item("moavage_na_pazir")
            TextboxX_chekadAll3.Text = Trim(dt.Rows(0).Item("sal_etabar").ToString)
            ' The month for sal_etabar is optional. Zero or empty leaves Combobox_chekad1
            ' unselected instead of setting index -1 through the subtraction.
            If Val(dt.Rows(0).Item("mah_etabar").ToString) > 0 Then
                Combobox_chekad1.SelectedIndex = Val(dt.Rows(0).Item("mah_etabar").ToString) - 1
            Else
                Combobox_chekad1.SelectedItem = Nothing
            End If

        Else
            ' With no saved row, the defaults come from the remote date converted by
            ' MiladiToShamsi.tabdil. Characters 1 to 4 of the result become the year, and
            ' characters 6 and 7 become the month, so a month part of "07" gives index 6 on the
            ' next line.
            TextBoxX1.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            ComboBox1.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            ComboBox7.SelectedItem = Nothing
            ComboBox8.SelectedItem = Nothing
            TextBoxX11.Text = ""
            CheckBoxX9.Checked = False
            CheckBoxX2.Checked = False
            CheckBoxX10.Checked = False
            CheckBoxX3.Checked = False
            CheckBoxX11.Checked = False
            CheckBoxX6.Checked = False
            CheckBoxX4.Checked = False
            TextboxX_chekadAll3.Clear()
            Combobox_chekad1.SelectedItem = Nothing
            ' The basis is preset only when ComboBox6 is on its first entry. The p_estekhdam value
            ' must match one of three exact strings, which map to indexes 0, 1 and 2. Any other
            ' value leaves ComboBox8 cleared.
            If ComboBox6.SelectedIndex = 0 Then
                Dim dt2 As New DataTable
                dt2 = objDbfunctions.FunQry("select mabnaye_mohasebe from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt2.Rows.Count > 0 Then
                    If Trim(dt2.Rows(0).Item(0).ToString) = "بطور ثابت" Then ComboBox8.SelectedIndex = 0
                    If Trim(dt2.Rows(0).Item(0).ToString) = "بر اساس کارکرد موثر" Then ComboBox8.SelectedIndex = 1
                    If Trim(dt2.Rows(0).Item(0).ToString) = "براساس 30روز" Then ComboBox8.SelectedIndex = 2
                End If
            End If

        End If
        ' Runs after the fields are filled, whether the row was found or not.
        set_sabt_khososiat()
        ' A code below 1 empties the box. Clearing it raises TextChanged again, which repeats the
        ' lookup with code 0 and then stops, because clearing an empty box changes nothing.
        If Val(TextboxX_chekadAll1.Text) < 1 Then
            TextboxX_chekadAll1.Clear()

        Else

        End If
    End Sub
    ''' <summary>
    ''' Keeps the optional year box either empty or positive. Non-numeric text or 0 is wiped as it
    ''' is typed.
    ''' </summary>
    Private Sub TextboxX_chekadAll3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll3.TextChanged
        If Val(TextboxX_chekadAll3.Text) < 1 Then TextboxX_chekadAll3.Clear()
    End Sub
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Needs both four characters and a value of at least 1000, so "0999" is rejected even
            ' though it is four long.
            If Len(Trim(TextBoxX1.Text)) >= 4 And Val(TextBoxX1.Text) >= 1000 Then
                e.Handled = True
                ComboBox1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' After a sort, the highlight on the current row is removed. The Try blocks absorb the case
    ''' where there is no current row.
    ''' </summary>
    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Try
            ' While Save is enabled an edit is in progress, so reset_khososiat is skipped and the
            ' entered values stay in place.
            If SaveToolStripButton.Enabled = True Then Exit Try
            reset_khososiat()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Right arrow goes back to the year field. Enter or Left moves forward only once a month is
    ''' chosen.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox1.Text) <> "" Then
                e.Handled = True
                TextBoxX11.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox1.Focus()
            End If
        End If
    End Sub
    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        ' Up arrow jumps back to ComboBox6. Enter or Down checks the execution year only for
        ' length, not for a minimum value as TextBoxX1 does.
        If e.KeyCode = Keys.Up Then ComboBox6.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Len(Trim(TextBoxX11.Text)) >= 4 Then
                ComboBox7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
            End If
        End If
    End Sub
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
            End If
        End If
    End Sub
    Private Sub TextboxX_chekadAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_chekadAll3.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox7.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' This year may be left empty, because the field is optional, but any value entered
            ' must have at least four characters.
            If Len(Trim(TextboxX_chekadAll3.Text)) >= 4 Or Len(Trim(TextboxX_chekadAll3.Text)) = 0 Then
                Combobox_chekad1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_chekadAll3.Focus()
            End If
        End If
    End Sub
    Private Sub Combobox_chekad1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combobox_chekad1.KeyDown
        ' Delete or Backspace clears the optional month, which is the only way to get back to "no
        ' month" from the keyboard.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then
            Combobox_chekad1.SelectedItem = Nothing
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextboxX_chekadAll3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            ' When ComboBox8 is disabled, focus skips over it to CheckBoxX3.
            If ComboBox8.Enabled Then
                ComboBox8.Focus()
            Else
                CheckBoxX3.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox8.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            Combobox_chekad1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' The basis is required before moving on. Right arrow goes back without checking.
            If Trim(ComboBox8.Text) <> "" Then
                e.Handled = True
                CheckBoxX3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox8.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' A ToolStrip button is not a control that can take Focus. The navigator is made the active
    ''' control first, and then the button is selected inside it.
    ''' </summary>
    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then
            CheckBoxX10.Focus()
        End If

    End Sub
    ''' <summary>
    ''' ButtonX1 comes next only when it is enabled. Otherwise focus goes straight to the Save
    ''' button.
    ''' </summary>
    Private Sub CheckBoxX10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX10.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If ButtonX1.Enabled Then
                ButtonX1.Focus()
            Else
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            CheckBoxX11.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Shows the default instance of B_Frm_Estekhtam as a dialog and disposes it, so the next use
    ''' gets a fresh form. The grid is then reloaded to pick up any changes made in the dialog.
    ''' </summary>
    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
        dg_show_estekhdam()
    End Sub
    ''' <summary>
    ''' TextBox3 and ComboBox3 clear each other: entering the combo empties the text, and typing in
    ''' the text drops the combo selection.
    ''' </summary>
    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        TextBox3.Clear()
    End Sub
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        ComboBox3.SelectedItem = Nothing

    End Sub
    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        If Val(TextBoxX11.Text) < 1 Then TextBoxX11.Clear()
    End Sub
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX7.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub
    ''' <summary>
    ''' Any edit here clears TextBoxX9, but only while TextBoxX2 holds non-blank text.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Trim(TextBoxX2.Text) <> "" Then
            TextBoxX9.Clear()
        End If

    End Sub
    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter on the last grid row jumps to Save, but only when saving is possible. On other
        ' rows the grid keeps its normal Enter behaviour.
        If e.KeyCode = Keys.Enter AndAlso DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index = DataGridView3.Rows.Count - 1 AndAlso SaveToolStripButton.Enabled Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Moves the selected DataGridView2 row up one place. It needs a current cell, an explicitly
    ''' selected row, and a row that is not already at the top.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        If DataGridView2.CurrentCell Is Nothing Then
            Exit Sub
        End If

        If DataGridView2.CurrentRow.Selected = False Then
            Exit Sub
        End If
        If DataGridView2.CurrentCell.RowIndex = 0 Then
            Exit Sub
        End If
        ' Column 5 holds each row's sort value. For example, if row 3 has 40 and row 2 has 30, the
        ' two updates below give row 3 the value 30 and row 2 the value 40.
        Dim sort1 As Integer = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString) 'Sort1
        Dim sort2 As Integer = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(5).Value.ToString) 'Sort2

        ' Rows are matched by the name in column 0 within the current scope. If both rows hold the
        ' same sort value, the swap leaves the order unchanged.
        dt = objDbfunctions.FunQry("update p_av_moarefi_kosorat set sort='" & sort2 & "'   where name_kosorat = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        dt = objDbfunctions.FunQry("update p_av_moarefi_kosorat set sort='" & sort1 & "'   where name_kosorat = N'" & Replace(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(0).Value.ToString), "'", "''") & "'      and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        ' sort1 is reused to hold the target row index. That index is taken from CurrentCell
        ' before dg_show_kosorat reloads the grid.
        sort1 = DataGridView2.CurrentCell.RowIndex - 1
        dg_show_kosorat()
        ' Reselects the row one place higher and marks it selected, so the next click passes the
        ' Selected check.
        DataGridView2.CurrentCell = DataGridView2.Rows(sort1).Cells(0)
        DataGridView2.CurrentRow.Selected = True

    End Sub
    ''' <summary>
    ''' The mirror of ButtonX3: it moves the selected row down one place and stops at the last row.
    ''' </summary>
    Private Sub ButtonX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX6.Click
        If DataGridView2.CurrentCell Is Nothing Then
            Exit Sub
        End If

        If DataGridView2.CurrentRow.Selected = False Then
            Exit Sub
        End If
        If DataGridView2.CurrentCell.RowIndex = DataGridView2.Rows.Count - 1 Then
            Exit Sub
        End If
        ' Swaps the current row's sort value with the row below, in the same way as the move-up
        ' case.
        Dim sort1 As Integer = Val(DataGridView2.CurrentRow.Cells(5).Value.ToString)
        Dim sort2 As Integer = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(5).Value.ToString)

        dt = objDbfunctions.FunQry("update p_av_moarefi_kosorat set sort='" & sort2 & "'   where name_kosorat = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        dt = objDbfunctions.FunQry("update p_av_moarefi_kosorat set sort='" & sort1 & "'   where name_kosorat = N'" & Replace(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex + 1).Cells(0).Value.ToString), "'", "''") & "'       and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' The target index is one below the old position. It is computed before the reload.
        sort1 = DataGridView2.CurrentCell.RowIndex + 1
        dg_show_kosorat()
        DataGridView2.CurrentCell = DataGridView2.Rows(sort1).Cells(0)
        DataGridView2.CurrentRow.Selected = True

    End Sub
    Private Sub CheckBoxX6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX6.KeyDown
    End Sub
    ''' <summary>
    ''' Bound to MouseUp, which runs after the click has toggled the box, so Checked already holds
    ''' the new state. Checking CheckBoxX11 unchecks CheckBoxX6, and unchecking it leaves CheckBoxX6
    ''' as it is.
    ''' </summary>
    Private Sub CheckBoxX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX11.MouseUp
        If CheckBoxX11.Checked Then CheckBoxX6.Checked = False

    End Sub
    ''' <summary>
    ''' The counterpart of the CheckBoxX11 handler: checking CheckBoxX6 unchecks CheckBoxX11.
    ''' </summary>
    Private Sub CheckBoxX6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBoxX6.MouseUp
        If CheckBoxX6.Checked Then CheckBoxX11.Checked = False
    End Sub
    ''' <summary>
    ''' Space toggles a check box from the keyboard without any mouse event, so the same exclusivity
    ''' is enforced here on key release.
    ''' </summary>
    Private Sub CheckBoxX11_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX11.KeyUp
        If e.KeyCode = Keys.Space Then
            If CheckBoxX11.Checked Then CheckBoxX6.Checked = False
        End If
    End Sub
    ''' <summary>
    ''' The keyboard counterpart for CheckBoxX6. Releasing Space after checking it unchecks
    ''' CheckBoxX11.
    ''' </summary>
    Private Sub CheckBoxX6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX6.KeyUp
        If e.KeyCode = Keys.Space Then
            If CheckBoxX6.Checked Then CheckBoxX11.Checked = False
        End If
    End Sub
End Class
