' Event handlers for a benefit-definition form that load, validate and reorder records held in the
' database through objDbfunctions.FunQry. Every query is scoped by the form fields code_a,
' code_sh, code_b, code_da and code_dy, which must be set before any handler runs. Typing a code
' loads one saved record into the date, basis and checkbox controls, or fills defaults when none
' exists. A chain of KeyDown handlers moves through issue year and month, execution year and
' month, validity year and month and the calculation basis, and ends on the save button. Other
' handlers filter and reorder the benefit grid and open helper dialogs modally.
Imports Fensaro
Imports DevComponents
Imports DevComponents.DotNetBar
Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Looks up one row in p_av_mazaya_khososiat by four things: the typed code read through Val,
    ''' the benefit name in TextBoxX9, the employment code in column 0 of DataGridView3's current
    ''' row, and the shared code_ fields. Single quotes in the name are doubled so it fits inside
    ''' the N'' literal. Both branches end in set_sabt_khososiat.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged

        Dim dt2 As New DataTable
        dt2 = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,mabnaye_mohasebe,bime,maliat,bazneshastegi,anbashtgar,moavage_sale_jari,moavage_na_pazir, entegal, estegrar, geyre_faal,sal_etabar,mah_etabar from p_av_mazaya_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_mazaya = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


        ' Items 0 to 13 are read by position, so this code depends on the column order of the
        ' SELECT list above.
        If dt2.Rows.Count > 0 Then

            TextBoxX10.Text = Trim(dt2.Rows(0).Item(0).ToString)
            ' Month controls store a month number that is one more than the list index, so a
            ' stored 7 selects index 6.
            ComboBox6.SelectedIndex = Val(dt2.Rows(0).Item(1).ToString) - 1
            TextBoxX11.Text = Trim(dt2.Rows(0).Item(2).ToString)
            ComboBox7.SelectedIndex = Val(dt2.Rows(0).Item(3).ToString) - 1
            ComboBox8.Text = Trim(dt2.Rows(0).Item(4).ToString)

            CheckBoxX12.Checked = dt2.Rows(0).Item(5)

            CheckBoxX9.Checked = dt2.Rows(0).Item(6)

            CheckBoxX2.Checked = dt2.Rows(0).Item(7)

            CheckBoxX1.Checked = dt2.Rows(0).Item(8)

            CheckBoxX11.Checked = dt2.Rows(0).Item(9)
            CheckBoxX6.Checked = dt2.Rows(0).Item(10)

            CheckBoxX10.Checked = dt2.Rows(0).Item(11)
            CheckBoxX3.Checked = dt2.Rows(0).Item(12)
            CheckBoxX4.Checked = dt2.Rows(0).Item(13)
            TextboxX_fensaroAll3.Text = Trim(dt2.Rows(0).Item("sal_etabar").ToString)
            ' A validity month of 0 or empty leaves the month combo blank, which matches the blank
            ' choice Combobox_fensaro1_KeyDown allows.
            If Val(dt2.Rows(0).Item("mah_etabar").ToString) > 0 Then
                Combobox_fensaro1.SelectedIndex = Val(dt2.Rows(0).Item("mah_etabar").ToString) - 1
            Else
                Combobox_fensaro1.SelectedItem = Nothing

            End If


        Else

            ' With no saved row, the issue year defaults to characters 1 to 4 of the Shamsi
            ' conversion of dRemoteDate. The issue month defaults to characters 6 and 7 of that
            ' conversion, minus one. For example, a month part of 07 gives index 6.
            TextBoxX10.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            ComboBox6.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            ComboBox7.SelectedItem = Nothing
            ComboBox8.SelectedItem = Nothing
            TextboxX_fensaroAll3.Clear()
            Combobox_fensaro1.SelectedItem = Nothing
            TextBoxX11.Text = ""
            CheckBoxX12.Checked = False
            CheckBoxX9.Checked = False
            CheckBoxX2.Checked = False

            CheckBoxX1.Checked = False
            CheckBoxX11.Checked = False
            CheckBoxX6.Checked = False
            CheckBoxX10.Checked = False

            CheckBoxX3.Checked = False
            CheckBoxX4.Checked = False

            ' Only when ComboBox4 is on its first entry does the basis default come from the
            ' employment record in p_estekhdam.
            If ComboBox4.SelectedIndex = 0 Then
                Dim dt21 As New DataTable
                dt21 = objDbfunctions.FunQry("select mabnaye_mohasebe from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt21.Rows.Count > 0 Then

                    ' Three known text values map to ComboBox8 indexes 0, 1 and 2. Any other
                    ' stored value leaves ComboBox8 with nothing selected.
                    If Trim(dt21.Rows(0).Item(0).ToString) = "بطور ثابت" Then
                        ComboBox8.SelectedIndex = 0

                    End If
                    If Trim(dt21.Rows(0).Item(0).ToString) = "بر اساس کارکرد موثر" Then
                        ComboBox8.SelectedIndex = 1

                    End If
                    If Trim(dt21.Rows(0).Item(0).ToString) = "براساس 30روز" Then
                        ComboBox8.SelectedIndex = 2

                    End If
                End If

            End If
        End If
        Call set_sabt_khososiat()

        ' Val gives 0 for empty or non-numeric text, so anything that does not start with a
        ' positive number is wiped.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then

            TextboxX_fensaroAll1.Clear()


        Else

        End If
    End Sub

    Private Sub TextBoxX10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX10.KeyDown

        ' Key code 13 is Enter. The year is accepted only if it has at least four characters and a
        ' value of at least 1000, so 0999 is rejected.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Down Then
            If (Len(Trim(TextBoxX10.Text))) >= 4 And Val(TextBoxX10.Text) >= 1000 Then
                ComboBox6.Focus()

            Else
                Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBoxX10.Focus()
            End If

        End If
    End Sub

    Private Sub ComboBox6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        ' Arrow keys follow a right-to-left order: Right goes back to the previous field, and Left
        ' or Enter moves on. e.Handled stops the combo from also acting on the key.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX10.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If Trim(ComboBox6.Text) <> "" Then
                TextBoxX11.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ComboBox6.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox6.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Down Then
            ' Only the length is checked here. Any four characters pass, since the TextChanged
            ' handler already clears non-positive values.
            If Not (Len(Trim(TextBoxX11.Text)) < 4) Then
                ComboBox7.Focus()


            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBoxX11.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Left Then
            e.Handled = True
            If Trim(ComboBox7.Text) <> "" Then
                TextboxX_fensaroAll3.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ComboBox7.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll3.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox7.Focus()
        End If
        If e.KeyCode = 13 Or e.KeyCode = Keys.Down Then
            ' The validity year is optional. Empty text passes, and so does text of four or more
            ' characters.
            If (Len(Trim(TextboxX_fensaroAll3.Text))) >= 4 Or Len(Trim(TextboxX_fensaroAll3.Text)) = 0 Then
                Combobox_fensaro1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextboxX_fensaroAll3.Focus()
            End If
        End If

    End Sub

    Private Sub Combobox_fensaro1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combobox_fensaro1.KeyDown
        ' Delete or Backspace clears the month, so the validity month can be left unset.
        If e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back Then

            Combobox_fensaro1.SelectedItem = Nothing
        End If

        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextboxX_fensaroAll3.Focus()
        End If


        If e.KeyCode = 13 Or e.KeyCode = Keys.Left Then
            e.Handled = True

            ' ComboBox8 is visited only when it is enabled and visible. Otherwise focus jumps
            ' straight to the save button.
            If ComboBox8.Enabled = True And ComboBox8.Visible = True Then
                ComboBox8.Focus()
            Else
                ' The navigator strip becomes the active control first, so selecting its save item
                ' leaves keyboard focus there.
                Me.ActiveControl = BindingNavigator1
                Me.SaveToolStripButton.Select()

            End If
        End If

    End Sub

    Private Sub ComboBox8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox8.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            Combobox_fensaro1.Focus()
        End If


        If e.KeyCode = 13 Or e.KeyCode = Keys.Left Then
            e.Handled = True
            ' A calculation basis is required before moving on to save.
            If Trim(ComboBox8.Text) <> "" Then
                Me.ActiveControl = BindingNavigator1
                Me.SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا مبنای محاسبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                ComboBox8.Focus()
            End If
        End If
    End Sub

    Private Sub CheckBoxX4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = 13 Then
            Me.ActiveControl = BindingNavigator1
            Me.SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Up Then

            ' Up moves to CheckBoxX1, not to the checkbox placed next in the chain.
            CheckBoxX3.Focus()
        End If
    End Sub

    Private Sub CheckBoxX3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX3.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = 13 Then
            ' ButtonX1 gets focus when enabled. Otherwise focus goes to the save button.
            If ButtonX1.Enabled = True Then
                ButtonX1.Focus()
            Else

                Me.ActiveControl = BindingNavigator1
                Me.SaveToolStripButton.Select()

            End If
        End If

        If e.KeyCode = Keys.Up Then

            CheckBoxX1.Focus()
        End If
    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        ' Escape does nothing. Every other key ends in dg_select, including plain arrow moves.
        If e.KeyCode = Keys.Escape Then
        Else
            ' F1 works only while save is enabled and visible and a row is current. The employment
            ' code is looked up again first, and if another user has deleted it the handler shows
            ' an error and stops.
            If e.KeyCode = Keys.F1 And SaveToolStripButton.Enabled = True And SaveToolStripButton.Visible = True AndAlso DataGridView3.CurrentRow IsNot Nothing Then
                dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Return
                End If


                ' active_form is set before ShowDialog. Disposing the My.Forms default instance
                ' makes the next access build a new form, so the value has to be set each time.
                My.Forms.Form_entakhab_hasab_asli_vabaste12.active_form = "Mazaya_Estekhdam"

                My.Forms.Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                My.Forms.Form_entakhab_hasab_asli_vabaste12.Dispose()

            End If
            Call dg_select()
            If e.KeyCode = Keys.Right Then

                TextBoxX4.Focus()
            End If
        End If
    End Sub

    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        My.Forms.B_Frm_Estekhtam.ShowDialog()
        My.Forms.B_Frm_Estekhtam.Dispose()
        ' The employment list is reloaded after the modal dialog closes, so it shows anything the
        ' dialog changed.
        Call dg_show_estekhdam()
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The current cell is cleared before the grid takes focus, and then the first row is
            ' selected. Each Try swallows the exception thrown when the grid has no rows.
            Try
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception

            End Try

        End If
    End Sub


    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted
        Try
            ' Sorting can leave the current row highlighted, so it is deselected. When there is no
            ' current row, the exception is ignored.
            DataGridView4.CurrentRow.Selected = False

        Catch ex As Exception

        End Try
        Try
            ' While save is enabled the entered fields are kept. Otherwise the checkbox and date
            ' fields are reset.
            If SaveToolStripButton.Enabled = True Then Return

            Call reset_khososiat()

        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Nothing is refreshed while TextBox2 is enabled and has a non-empty Tag.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then
            Return
        End If
        If Trim(ComboBox3.Text) <> "" Then
            ' s1 gets a LIKE fragment that matches the typed type anywhere in noe_mazaya, with
            ' quotes doubled. It is emptied when no type is entered, and then dg_show_mazaya is
            ' called.
            s1 = " and noe_mazaya like N'%" & Replace(Trim(ComboBox3.Text), "'", "''") & "%' "
        Else
            s1 = ""

        End If
        Call dg_show_mazaya()

        ' After the grid is refiltered, the selected-benefit inputs and the code_t, code_m,
        ' code_k, code_g and code_t2 fields return to empty or zero.
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX2.Clear()
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        code_t2 = 0
        Call set_sabt_mazaya()

    End Sub

    Private Sub DataGridView4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        Call dg_select()
    End Sub

    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter

        ' TextBox3 and ComboBox3 act as alternative filters: entering the combo empties the text
        ' box.
        TextBox3.Clear()

    End Sub


    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged


        If Val(TextBoxX11.Text) < 1 Then

            TextBoxX11.Clear()

        End If
    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        ' Any key in TextBox3 empties ComboBox3. When this changes the selected index,
        ' ComboBox3_SelectedIndexChanged runs with empty text and s1 becomes empty.
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""

    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged


        ' TextBoxX3 keeps only text that Val reads as 1 or more. For example, 0 or abc is cleared,
        ' while 12a stays.
        If Val(TextBoxX3.Text) < 1 Then

            TextBoxX3.Clear()

        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        My.Forms.Form_tarif_hasab.ShowDialog()
        My.Forms.Form_tarif_hasab.Dispose()

    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter on the last grid row moves to the save button, but only while save is enabled. On
        ' other rows the grid handles Enter itself.
        If e.KeyCode = Keys.Enter AndAlso DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index = DataGridView3.Rows.Count - 1 And SaveToolStripButton.Enabled = True Then

            Me.ActiveControl = BindingNavigator1
            Me.SaveToolStripButton.Select()


        End If

    End Sub

    Private Sub TextboxX_fensaroAll3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll3.TextChanged


        ' As with the other numeric fields, text that Val reads below 1 is cleared, which keeps
        ' the optional year either empty or positive.
        If Val(TextboxX_fensaroAll3.Text) < 1 Then

            TextboxX_fensaroAll3.Clear()

        End If


    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Moves the selected benefit up one place, and does nothing without a current cell,
        ' without a selected row, or on the first row. The sort values in column 4 are swapped
        ' with the row above: if row 3 has sort 8 and row 2 has sort 5, row 3 gets 5 and row 2
        ' gets 8. Rows are matched by the name in column 0.
        If DataGridView2.CurrentCell Is Nothing Then Return
        If Not DataGridView2.CurrentRow.Selected Then Return
        If DataGridView2.CurrentCell.RowIndex = 0 Then Return
        Dim km As Integer = Val(DataGridView2.CurrentRow.Cells(4).Value.ToString)
        Dim km2 As Integer = Val(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(4).Value.ToString)
        dt = objDbfunctions.FunQry("update p_av_moarefi_mazaya set sort='" & km2 & "'   where name_mazaya = N'" & Replace(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString), "'", "''") & "'     and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        dt = objDbfunctions.FunQry("update p_av_moarefi_mazaya set sort='" & km & "'   where name_mazaya = N'" & Replace(Trim(DataGridView2.Rows(DataGridView2.CurrentCell.RowIndex - 1).Cells(0).Value.ToString), "'", "''") & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)


        ' km is reused to hold the target index, taken before dg_show_mazaya reloads the grid and
        ' the current cell changes.
        km = DataGridView2.CurrentCell.RowIndex - 1


        Call dg_show_mazaya()

        DataGridView2.CurrentCell = DataGridView2.Rows(km).Cells(0)
        DataGridView2.CurrentRow.Selected = True

    End Sub
End Class
