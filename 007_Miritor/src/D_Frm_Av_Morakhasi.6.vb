' Edits one leave rule and drives the form's keyboard flow. ComboBox3 and TextBox3 each turn their
' text into the list condition s1 and refresh the list through dg_show_morakhasi. A change in
' code_khososiat loads or resets the rule fields and then calls set_sabt_khososiat. Most other
' handlers move focus with Enter and the arrow keys, either directly or by sending Tab and End
' keystrokes, and check the year, month and unpaid-leave fields before letting focus move on.
' Checkbox handlers keep dependent fields in step: some Checked assignments made while loading a
' rule fire them and can change fields that were filled earlier.
Partial Public Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the rule for the pair (leave code in TextboxX_chekadAll1, code_khososiat) into every
    ''' field. Both keys pass through Val, so blank or non-numeric text is queried as 0. When no row
    ''' matches, every field returns to its default instead of keeping the previous rule's values.
    ''' </summary>
    Private Sub code_khososiat_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles code_khososiat.TextChanged


        Dim dt As New DataTable
        ' Each key goes through Val before it is joined into the SQL text, so only a number
        ' reaches the query; for example "12a" is sent as 12.
        dt = objDbfunctions.FunQry("SELECT * FROM p_morakhasi_khososiat_show where code_morakhasi ='" & Val(TextboxX_chekadAll1.Text) & "' and code_khososiat ='" & Val(code_khososiat.Text) & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            sale_ejra.Text = Trim(dt.Rows(0).Item("sale_ejra").ToString)
            ' The stored month is one-based and the list index zero-based, so a stored 3 selects
            ' index 2. A stored 0 or blank gives -1, which leaves no month selected.
            mahe_ejra.SelectedIndex = Val(dt.Rows(0).Item("mahe_ejra").ToString) - 1
            sagfe_m_rooz.Text = Trim(dt.Rows(0).Item("sagfe_m_rooz").ToString)
            sagfe_m_saat.Text = Trim(dt.Rows(0).Item("sagfe_m_saat").ToString)
            sagfe_m_dagige.Text = Trim(dt.Rows(0).Item("sagfe_m_dagige").ToString)
            ' The flag columns are assigned to Checked without ToString, so they rely on the
            ' implicit conversion of each value to Boolean.
            moaser_bazkharid.Checked = dt.Rows(0).Item("moaser_bazkharid")
            estegrar.Checked = dt.Rows(0).Item("estegrar")
            geyre_faal.Checked = dt.Rows(0).Item("geyre_faal")

            adame_mojavez.Checked = dt.Rows(0).Item("adame_sodore_mojavez")

            ejaze_pishEstefade.Checked = dt.Rows(0).Item("ejaze_pish_estefade")

            ' This assignment can fire morakhasi_beduneHogug_CheckedChanged, which clears
            ' f1_beduneHogug and code_morakhasi_f1 when the box ends unchecked. Those two are
            ' filled only after it, so the loaded values are not wiped.
            morakhasi_beduneHogug.Checked = dt.Rows(0).Item("morakhasi_bedune_hogug")

            ' code_morakhasi_f1 holds the linked leave code while f1_beduneHogug shows its name.
            ' They are set together here, reset together below and cleared together when
            ' morakhasi_beduneHogug is unchecked.
            code_morakhasi_f1 = Val(dt.Rows(0).Item("code_morakhasie_bedune_hogug").ToString)
            f1_beduneHogug.Text = Trim(dt.Rows(0).Item("name_karkard").ToString)

            ' A change here fires zakhire_CheckedChanged, and with it set_enable_mabna, before the
            ' zakhire amounts are filled.
            zakhire.Checked = dt.Rows(0).Item("zakhire")
            zakhire_m_rooz.Text = Trim(dt.Rows(0).Item("zakhire_m_rooz").ToString)
            zakhire_m_saat.Text = Trim(dt.Rows(0).Item("zakhire_m_saat").ToString)
            zakhire_m_dagige.Text = Trim(dt.Rows(0).Item("zakhire_m_dagige").ToString)

            ' mande_sabet_CheckedChanged reads the Enabled state of the zakhire_m fields, so it
            ' sees whatever state the zakhire assignment above left behind.
            mande_sabet.Checked = dt.Rows(0).Item("mande_sabet")
            mande_rooz.Text = Trim(dt.Rows(0).Item("mande_rooz").ToString)
            mande_saat.Text = Trim(dt.Rows(0).Item("mande_saat").ToString)
            mande_dagige.Text = Trim(dt.Rows(0).Item("mande_dagige").ToString)

            ' If this turns entegale_kol on, its handler clears the three mande fields loaded just
            ' above. A row with entegale_kol true therefore shows empty balance fields whenever
            ' the box was unchecked before.
            entegale_kol.Checked = dt.Rows(0).Item("entegale_kol")
            sharh.Text = Trim(dt.Rows(0).Item("sharh").ToString)
        Else
            sale_ejra.Text = ""
            ' Setting SelectedItem to Nothing leaves the month list with no selection.
            mahe_ejra.SelectedItem = Nothing
            sagfe_m_rooz.Text = ""
            sagfe_m_saat.Text = ""
            sagfe_m_dagige.Text = ""
            moaser_bazkharid.Checked = 0
            estegrar.Checked = 0
            geyre_faal.Checked = 0

            ' When no rule is found, adame_mojavez is the one flag turned on; every other flag is
            ' turned off.
            adame_mojavez.Checked = True

            ejaze_pishEstefade.Checked = False

            ' Unchecking fires the handler that disables f1_beduneHogug.
            morakhasi_beduneHogug.Checked = False

            code_morakhasi_f1 = 0
            f1_beduneHogug.Text = ""

            zakhire.Checked = 0
            zakhire_m_rooz.Text = ""
            zakhire_m_saat.Text = ""
            zakhire_m_dagige.Text = ""

            mande_sabet.Checked = 0
            mande_rooz.Text = ""
            mande_saat.Text = ""
            mande_dagige.Text = ""

            entegale_kol.Checked = 0
            sharh.Text = ""
        End If
        ' set_sabt_khososiat runs after both branches, so it sees the fields either loaded or
        ' reset.
        set_sabt_khososiat()
        ' A code below 1, including non-numeric text, empties the box. For example, "0" runs the
        ' lookup with 0, and then Clear raises TextChanged once more with empty text. That second
        ' pass also finds Val below 1, but clearing an empty box raises no further event.
        If Val(code_khososiat.Text) < 1 Then code_khososiat.Clear()
    End Sub

    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        ' If TextBox3 held text, clearing it fires Textbox3_TextChanged, which removes the name
        ' filter and refreshes the list. Only one of the two search boxes filters at a time.
        TextBox3.Clear()
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown

        ' The first Enter only closes an open list; an Enter with the list closed moves into the
        ' grid.
        If e.KeyCode = Keys.Enter Then

            If ComboBox3.DroppedDown = True Then
                ComboBox3.DroppedDown = False
            Else
                Try
                    ' The grid's current cell is cleared, focus moves to the grid, and then row 0
                    ' is selected. The empty Catch blocks absorb the error raised when the grid
                    ' has no rows.
                    DataGridView1.CurrentCell = Nothing
                Catch ex As Exception

                End Try
                Me.ActiveControl = DataGridView1
                Try
                    DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                    DataGridView1.Rows(0).Selected = True
                Catch ex As Exception

                End Try
            End If
        End If

        If e.KeyCode = Keys.Right Then
            ' Right moves to TextBox3; TextBox3 sends Left back here.
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        ' Setting KeyChar to Nothing drops every typed character, so ComboBox3's text changes only
        ' by choosing from the list.
        e.KeyChar = Nothing
    End Sub
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' While a leave is loaded and TextBoxX1 is enabled, the list is not refiltered. s1 holds
        ' the list's condition and must be set before dg_show_morakhasi runs.
        If TextboxX_chekadAll1.Text <> "" And TextBoxX1.Enabled = True Then Exit Sub
        If Trim(ComboBox3.Text) <> "" Then
            ' Single quotes are doubled so that the text stays inside the N'…' literal.
            s1 = " and noe_morakhasi like N'%" + Replace(Trim(ComboBox3.Text), "'", "''") + "%' "
        Else
            s1 = ""
        End If
        dg_show_morakhasi()
        ' After the list is refiltered, TextboxX_chekadAll1 is cleared, so no leave stays loaded.
        TextboxX_chekadAll1.Clear()
    End Sub
    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ' Clearing ComboBox3 fires its SelectedIndexChanged with empty text, which removes the
        ' type filter before a name filter is typed.
        ComboBox3.SelectedItem = Nothing
    End Sub
    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextboxX_chekadAll1.Text <> "" And TextBoxX1.Enabled = True Then Exit Sub
        If Trim(TextBox3.Text) <> "" Then
            ' s1 holds a single condition, so a name filter replaces any type filter rather than
            ' adding to it.
            s1 = " and  " & ClsFunction.toPersianSQL(" name_karkard like N'%" + Replace(Trim(TextBox3.Text), "'", "''") + "%' ")
        Else
            s1 = ""
        End If
        dg_show_morakhasi()
        TextboxX_chekadAll1.Clear()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Left Then
            e.Handled = True
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        sabt_jozi_1()
    End Sub


    Private Sub sale_ejra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sale_ejra.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The year needs at least four characters and a value of at least 1000. "0999" has
            ' four characters but Val gives 999, so it fails; "1402" passes.
            If Len(Trim(sale_ejra.Text)) >= 4 And Val(sale_ejra.Text) >= 1000 Then
                e.Handled = True
                mahe_ejra.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                sale_ejra.Focus()
            End If
        End If
    End Sub

    Private Sub mahe_ejra_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mahe_ejra.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            sale_ejra.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(mahe_ejra.Text) <> "" Then
                e.Handled = True
                ' The queued Tab moves to the next tab stop, and End puts the caret at the end of
                ' that control's text, so this depends on the form's tab order.
                SendKeys.Send("{tab}")
                SendKeys.Send("{End}")
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                mahe_ejra.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all six amount boxes: Up sends Shift+Tab, and Down or Enter sends Tab.
    ''' </summary>
    Private Sub sagfe_m_rooz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sagfe_m_rooz.KeyDown, sagfe_m_saat.KeyDown, sagfe_m_dagige.KeyDown, zakhire_m_rooz.KeyDown, zakhire_m_saat.KeyDown, zakhire_m_dagige.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{tab}")
            SendKeys.Send("{End}")
        End If
    End Sub

    Private Sub ejaze_pishEstefade_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ejaze_pishEstefade.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            morakhasi_beduneHogug.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            adame_mojavez.Focus()
        End If
    End Sub
    Private Sub adame_mojavez_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles adame_mojavez.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' When ejaze_pishEstefade is hidden, Down skips straight to morakhasi_beduneHogug.
            If Me.ejaze_pishEstefade.Visible Then
                ejaze_pishEstefade.Focus()
            Else
                morakhasi_beduneHogug.Focus()
            End If

        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True

            geyre_faal.Focus()
        End If
    End Sub
    Private Sub control_Radio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles morakhasi_beduneHogug.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            f1_beduneHogug.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ejaze_pishEstefade.Focus()
        End If
    End Sub

    Private Sub mande_rooz_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mande_rooz.KeyDown, mande_saat.KeyDown, mande_dagige.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' mande_dagige is the last balance box, so Enter there jumps to entegale_kol. This
            ' branch does not set e.Handled.
            If mande_dagige.Focused Then
                entegale_kol.Focus()
            Else
                e.Handled = True
                SendKeys.Send("{tab}")
                SendKeys.Send("{End}")
            End If
        End If

    End Sub

    Private Sub mande_sabet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mande_sabet.CheckedChanged
        ' Each balance box is enabled only when mande_sabet is checked and its matching zakhire_m
        ' box is enabled. For example, with zakhire_m_saat disabled, mande_saat stays disabled
        ' even when mande_sabet is checked.
        mande_dagige.Enabled = mande_sabet.Checked And zakhire_m_dagige.Enabled
        mande_rooz.Enabled = mande_sabet.Checked And zakhire_m_rooz.Enabled
        mande_saat.Enabled = mande_sabet.Checked And zakhire_m_saat.Enabled
    End Sub

    Private Sub mande_sabet_radio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles mande_sabet.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            mande_rooz.Focus()
        End If

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            SendKeys.Send("+{tab}")
            SendKeys.Send("{End}")
        End If

    End Sub


    Private Sub entegale_kol_radio_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles entegale_kol.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            mande_dagige.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            sharh.Focus()
        End If
    End Sub

    Private Sub sharh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles sharh.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            ' ActiveControl is set to the navigator before Select, so keyboard focus lands on
            ' saveToolStripButton inside it.
            Me.ActiveControl = BindingNavigator1
            saveToolStripButton.Select()
        End If

        If e.KeyCode = Keys.Up Then
            e.Handled = True
            entegale_kol.Focus()
        End If

    End Sub

    Private Sub sharh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles sharh.KeyPress

        ' Enter is caught in KeyPress as well, and Handled stops the Enter character from being
        ' inserted into sharh.
        If Asc(e.KeyChar) = 13 Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            saveToolStripButton.Select()
        End If

    End Sub

    Private Sub entegale_kol_radio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles entegale_kol.CheckedChanged
        ' Only checking the box clears the balance fields; unchecking it leaves them as they are.
        If entegale_kol.Checked = True Then
            mande_rooz.Clear()
            mande_dagige.Clear()
            mande_saat.Clear()
        End If
    End Sub

    Private Sub ComboBox3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        TextBox3.Clear()
    End Sub

    Private Sub geyre_faal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles geyre_faal.KeyDown

        ' Unlike its neighbours, this handler does not set e.Handled.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            adame_mojavez.Focus()
        End If

        If e.KeyCode = Keys.Up Then
            estegrar.Focus()
        End If
    End Sub

    Private Sub f1_beduneHogug_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles f1_beduneHogug.KeyDown
        If e.KeyCode = Keys.Up Then
            morakhasi_beduneHogug.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(f1_beduneHogug.Text) <> "" Then
                zakhire.Focus()
            End If
        End If

        ' Leaving f1_beduneHogug blank on Enter or Down shows an error and then opens
        ' F1_Frm_morakhasiha with frm_name set to "morakhasi_khososiat".
        If Trim(f1_beduneHogug.Text) = "" And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) Then
            Pmsgbox.ShowMessage(1, "لطفا مرخصی بدون حقوق را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            F1_Frm_morakhasiha.frm_name = "morakhasi_khososiat"
            F1_Frm_morakhasiha.ShowDialog()
            F1_Frm_morakhasiha.Dispose()
        End If

        ' F1 opens the same picker whether or not a value is already shown.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_morakhasiha.frm_name = "morakhasi_khososiat"
            F1_Frm_morakhasiha.ShowDialog()
            F1_Frm_morakhasiha.Dispose()
        End If
    End Sub

    Private Sub zakhire_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles zakhire.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' With zakhire unchecked, focus skips the zakhire amount boxes and goes straight to
            ' saveToolStripButton.
            If zakhire.Checked Then
                e.Handled = True
                SendKeys.Send("{tab}")
                SendKeys.Send("{End}")
            Else
                Me.ActiveControl = BindingNavigator1
                saveToolStripButton.Select()
            End If
        End If
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ' f1_beduneHogug is enabled only while morakhasi_beduneHogug is checked, so Up goes to
            ' whichever of the two can take focus.
            If f1_beduneHogug.Enabled Then
                f1_beduneHogug.Focus()
            Else
                morakhasi_beduneHogug.Focus()
            End If
        End If
    End Sub

    Private Sub zakhire_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles zakhire.CheckedChanged
        set_enable_mabna()
    End Sub

    Private Sub morakhasi_beduneHogug_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles morakhasi_beduneHogug.CheckedChanged
        f1_beduneHogug.Enabled = morakhasi_beduneHogug.Checked
        ' Unchecking clears both the shown name and code_morakhasi_f1, so no unpaid-leave code
        ' stays linked once the option is off.
        If morakhasi_beduneHogug.Checked = False Then f1_beduneHogug.Clear() : code_morakhasi_f1 = 0
    End Sub

End Class
