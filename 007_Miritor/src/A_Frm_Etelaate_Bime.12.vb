' Partial form class that wires keyboard shortcuts, toolbar buttons and field events to record
' routines defined elsewhere in the class, in three key groups. F2, F4, F8 and F5 call a reset,
' save, edit or delete routine for each group, and F2 is ignored whenever the related new button
' is disabled. Numeric text boxes clamp or reformat their input as it changes. Many fields come in
' pairs where a non-blank value clears and disables the partner, and TextBoxX27.Enabled decides
' whether an emptied field's partner becomes editable again. Arrow and Enter keys move focus
' between fields in a fixed order, ending on the save button of BindingNavigator1.
Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Percentage-style field paired with TextBoxX25. A value above 99.99 is wiped: "150" gives Val
    ''' 150, so Text becomes "". That assignment raises this handler again with empty text, and the
    ''' nested call sets TextBoxX25.Enabled back to TextBoxX27.Enabled.
    ''' </summary>
    Private Sub TextBoxX23_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX23.TextChanged
        ' The caret goes to the end first, so each keystroke appends even after the text was
        ' rewritten programmatically.
        TextBoxX23.SelectionStart = Len(TextBoxX23.Text)
        If TextBoxX23.Text = "." Then
            ' This assignment re-enters the handler with "0.", which is non-blank, so the partner
            ' logic below still runs.
            TextBoxX23.Text = "0."
            TextBoxX23.SelectionStart = Len(TextBoxX23.Text)
        End If

        ' TextBoxX25's own handler does the reverse, so at most one of the pair holds a value at a
        ' time.
        If Trim(TextBoxX23.Text) <> "" Then
            TextBoxX25.Clear()
            TextBoxX25.Enabled = False
        Else
            ' TextBoxX27.Enabled serves as the editability flag, so an emptied field never unlocks
            ' its partner while the form is read-only.
            TextBoxX25.Enabled = TextBoxX27.Enabled
        End If

        ' Val reads only the leading numeric part, so "12.5" stays, "99.99" stays and "100" is
        ' cleared.
        If Val(TextBoxX23.Text) > 99.99 Then
            TextBoxX23.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Same clamp to 99.99 as TextBoxX23, but with no partner field.
    ''' </summary>
    Private Sub TextBoxX6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX6.TextChanged
        TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
        If TextBoxX6.Text = "." Then
            TextBoxX6.Text = "0."
            TextBoxX6.SelectionStart = Len(TextBoxX6.Text)
        End If

        If Val(TextBoxX6.Text) > 99.99 Then
            TextBoxX6.Text = ""
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Same clamp to 99.99 for TextBoxX8, with no partner field.
    ''' </summary>
    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
        If TextBoxX8.Text = "." Then
            TextBoxX8.Text = "0."
            TextBoxX8.SelectionStart = Len(TextBoxX8.Text)
        End If

        If Val(TextBoxX8.Text) > 99.99 Then
            TextBoxX8.Text = ""
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Shortcut dispatcher for the group containing BindingNavigator3, DataGridView5, TextBoxX8,
    ''' TextBoxX6 and t1. Each key is tested in its own If, and e.Handled is never set, so the key
    ''' still reaches the focused control.
    ''' </summary>
    Private Sub BindingNavigator3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator3.KeyDown, DataGridView5.KeyDown, TextBoxX8.KeyDown, TextBoxX6.KeyDown, t1.KeyDown
        If e.KeyCode = Keys.F2 Then
            ' Keyboard reset obeys the same enabled state as the new button, so F2 cannot bypass a
            ' disabled button.
            If newToolStripButton1.Enabled = False Then Exit Sub
            reset_bazneshastegi()
        End If

        If e.KeyCode = Keys.F4 Then
            sabt_bazneshastegi()
        End If

        If e.KeyCode = Keys.F8 Then
            edit_bazneshastegi()
        End If

        If e.KeyCode = Keys.F5 Then
            delete_bazneshastegi()
        End If
    End Sub
    Private Sub ToolStripButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton17.Click
        Close()
    End Sub
    ''' <summary>
    ''' The toolbar buttons call the same routines as the F keys, so mouse and keyboard share one
    ''' path.
    ''' </summary>
    Private Sub saveToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton3.Click
        sabt_bazneshastegi()
    End Sub
    Private Sub editToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton3.Click
        edit_bazneshastegi()
    End Sub
    Private Sub deleteToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton3.Click
        delete_bazneshastegi()
    End Sub
    Private Sub newToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton3.Click
        reset_bazneshastegi()
    End Sub
    ''' <summary>
    ''' Shortcut dispatcher for the second group; F2 is gated on newToolStripButton2 rather than
    ''' newToolStripButton1.
    ''' </summary>
    Private Sub BindingNavigator2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator2.KeyDown, DataGridView3.KeyDown, TextBox13.KeyDown, TextBox12.KeyDown, TextBox10.KeyDown, TextBox9.KeyDown, TextBox8.KeyDown, TextBoxX7.KeyDown
        If e.KeyCode = Keys.F2 Then
            If newToolStripButton2.Enabled = False Then Exit Sub
            reset_hageBime_taminEjtemai()
        End If

        If e.KeyCode = Keys.F4 Then
            sabt_hageBime_taminEjtemai()
        End If

        If e.KeyCode = Keys.F8 Then
            edit_hageBime_taminEjtemai()
        End If

        If e.KeyCode = Keys.F5 Then
            delete_hageBime_taminEjtemai()
        End If
    End Sub
    ''' <summary>
    ''' Amount field paired with TextBoxX18. Commas are stripped and the number is regrouped, so
    ''' typing a digit into "1,234,567" gives "1,234,5678", which becomes 12345678 and then
    ''' "12,345,678". Blank or "0" skips the formatting and only sets TypeAll.
    ''' </summary>
    Private Sub TextBoxX21_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX21.TextChanged
        If Trim(TextBoxX21.Text) = "" Or Trim(TextBoxX21.Text) = "0" Then
            TextBoxX21.TypeAll = 2
        Else
            TextBoxX21.Text = Format(Val(Replace(TextBoxX21.Text, ",", "")), "###,###,###,###")
            ' The reformatted text can be longer than what was typed, so the caret is pushed back
            ' to the end.
            TextBoxX21.SelectionStart = Len(TextBoxX21.Text)
        End If
        If Trim(TextBoxX21.Text) <> "" Then
            TextBoxX18.Clear()
            TextBoxX18.Enabled = False
        Else
            TextBoxX18.Enabled = TextBoxX27.Enabled
        End If

    End Sub
    ''' <summary>
    ''' Same thousands formatting; pairs with TextBoxX11.
    ''' </summary>
    Private Sub TextBoxX22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX22.TextChanged
        If Trim(TextBoxX22.Text) = "" Or Trim(TextBoxX22.Text) = "0" Then
            TextBoxX22.TypeAll = 2
        Else
            TextBoxX22.Text = Format(Val(Replace(TextBoxX22.Text, ",", "")), "###,###,###,###")
            TextBoxX22.SelectionStart = Len(TextBoxX22.Text)
        End If
        If Trim(TextBoxX22.Text) <> "" Then
            TextBoxX11.Clear()
            TextBoxX11.Enabled = False
        Else
            TextBoxX11.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Same thousands formatting; pairs with TextBoxX20.
    ''' </summary>
    Private Sub TextBoxX24_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX24.TextChanged
        If Trim(TextBoxX24.Text) = "" Or Trim(TextBoxX24.Text) = "0" Then
            TextBoxX24.TypeAll = 2
        Else
            TextBoxX24.Text = Format(Val(Replace(TextBoxX24.Text, ",", "")), "###,###,###,###")
            TextBoxX24.SelectionStart = Len(TextBoxX24.Text)
        End If

        If Trim(TextBoxX24.Text) <> "" Then
            TextBoxX20.Clear()
            TextBoxX20.Enabled = False
        Else
            TextBoxX20.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Same thousands formatting; pairs with TextBoxX15.
    ''' </summary>
    Private Sub TextBoxX17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX17.TextChanged
        If Trim(TextBoxX17.Text) = "" Or Trim(TextBoxX17.Text) = "0" Then
            TextBoxX17.TypeAll = 2
        Else
            TextBoxX17.Text = Format(Val(Replace(TextBoxX17.Text, ",", "")), "###,###,###,###")
            TextBoxX17.SelectionStart = Len(TextBoxX17.Text)
        End If
        If Trim(TextBoxX17.Text) <> "" Then
            TextBoxX15.Clear()
            TextBoxX15.Enabled = False
        Else
            TextBoxX15.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Same thousands formatting; pairs with TextBoxX14.
    ''' </summary>
    Private Sub TextBoxX16_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX16.TextChanged
        If Trim(TextBoxX16.Text) = "" Or Trim(TextBoxX16.Text) = "0" Then
            TextBoxX16.TypeAll = 2
        Else
            TextBoxX16.Text = Format(Val(Replace(TextBoxX16.Text, ",", "")), "###,###,###,###")
            TextBoxX16.SelectionStart = Len(TextBoxX16.Text)
        End If
        If Trim(TextBoxX16.Text) <> "" Then
            TextBoxX14.Clear()
            TextBoxX14.Enabled = False
        Else
            TextBoxX14.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Same thousands formatting; pairs with TextBoxX10.
    ''' </summary>
    Private Sub TextBoxX13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX13.TextChanged
        If Trim(TextBoxX13.Text) = "" Or Trim(TextBoxX13.Text) = "0" Then
            TextBoxX13.TypeAll = 2
        Else
            TextBoxX13.Text = Format(Val(Replace(TextBoxX13.Text, ",", "")), "###,###,###,###")
            TextBoxX13.SelectionStart = Len(TextBoxX13.Text)
        End If
        If Trim(TextBoxX13.Text) <> "" Then
            TextBoxX10.Clear()
            TextBoxX10.Enabled = False
        Else
            TextBoxX10.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Same thousands formatting; pairs with TextBoxX9.
    ''' </summary>
    Private Sub TextBoxX12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX12.TextChanged
        If Trim(TextBoxX12.Text) = "" Or Trim(TextBoxX12.Text) = "0" Then
            TextBoxX12.TypeAll = 2
        Else
            TextBoxX12.Text = Format(Val(Replace(TextBoxX12.Text, ",", "")), "###,###,###,###")
            TextBoxX12.SelectionStart = Len(TextBoxX12.Text)
        End If
        If Trim(TextBoxX12.Text) <> "" Then
            TextBoxX9.Clear()
            TextBoxX9.Enabled = False
        Else
            TextBoxX9.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Amount field whose partner is the 99.99-capped TextBoxX23, so this group can hold either an
    ''' amount or a percentage, not both.
    ''' </summary>
    Private Sub TextBoxX25_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX25.TextChanged
        If Trim(TextBoxX25.Text) = "" Or Trim(TextBoxX25.Text) = "0" Then
            TextBoxX25.TypeAll = 2
        Else
            TextBoxX25.Text = Format(Val(Replace(TextBoxX25.Text, ",", "")), "###,###,###,###")
            TextBoxX25.SelectionStart = Len(TextBoxX25.Text)
        End If
        If Trim(TextBoxX25.Text) <> "" Then
            TextBoxX23.Clear()
            TextBoxX23.Enabled = False
        Else
            TextBoxX23.Enabled = TextBoxX27.Enabled
        End If
    End Sub
    ''' <summary>
    ''' Navigation and shortcuts for the third group. Up and Down/Enter move with SendKeys Shift+Tab
    ''' or Tab, then End to put the caret at the end of the next field. The fields excluded from
    ''' each move are the ends of the chain, which the checks after the Select handle.
    ''' </summary>
    Private Sub DataGridView4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyDown, TextBoxX9.KeyDown, TextBoxX15.KeyDown, TextBoxX11.KeyDown, TextBoxX14.KeyDown, TextBoxX10.KeyDown, TextBoxX20.KeyDown, TextBoxX25.KeyDown, TextBoxX24.KeyDown, TextBoxX23.KeyDown, TextBoxX22.KeyDown, TextBoxX21.KeyDown, TextBoxX18.KeyDown, TextBoxX17.KeyDown, TextBoxX16.KeyDown, TextBoxX13.KeyDown, TextBoxX12.KeyDown, TextBoxX27.KeyDown
        Select Case e.KeyCode
            Case Keys.Up
                ' From TextBoxX18, Shift+Tab is used only while TextBoxX21 is enabled; otherwise
                ' TextBoxX18 counts as the first field and the last check sends focus to
                ' ComboBox1.
                If (Not DataGridView4.Focused) And (Not TextBoxX21.Focused) And (Not TextBoxX18.Focused Or (TextBoxX18.Focused And TextBoxX21.Enabled)) Then
                    e.Handled = True
                    SendKeys.Send("+{tab}")
                    SendKeys.Send("{End}")
                    Exit Sub
                End If
            Case Keys.Down, Keys.Enter
                ' Down/Enter on TextBoxX23 or TextBoxX25 is left to the checks below, so no Tab is
                ' sent from those fields.
                If (Not DataGridView4.Focused) And (Not TextBoxX23.Focused) And (Not TextBoxX25.Focused) And (Not TextBoxX27.Focused) And (Not TextBoxX19.Focused) Then
                    e.Handled = True
                    SendKeys.Send("{tab}")
                    SendKeys.Send("{End}")
                    Exit Sub
                End If
            Case Keys.F2
                ' Unlike the other groups, F4, F8 and F5 here set e.Handled, which stops the
                ' focused text box from also processing the key.
                If newToolStripButton1.Enabled = False Then Exit Sub
                reset()
            Case Keys.F4
                e.Handled = True
                sabt()
            Case Keys.F8
                e.Handled = True
                edit()
            Case Keys.F5
                e.Handled = True
                delete()
        End Select

        ' In VB, And binds tighter than Or, so this reads as Enter/Down with either TextBoxX25
        ' focused while TextBoxX23 is disabled, or TextBoxX23 focused. Example: an amount typed in
        ' TextBoxX25 disables TextBoxX23, so Enter on TextBoxX25 jumps straight to the save
        ' button.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And (TextBoxX25.Focused And TextBoxX23.Enabled = False Or TextBoxX23.Focused) Then
            Me.ActiveControl = BindingNavigator1
            saveToolStripButton1.Select()
        End If
        ' When TextBoxX23 is still editable, Enter on TextBoxX25 steps into it instead of saving.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And (TextBoxX25.Focused And TextBoxX23.Enabled) Then
            TextBoxX23.Focus()
        End If

        ' Up from the first field leaves the group for ComboBox1; TextBoxX18 is first only when
        ' TextBoxX21 is disabled.
        If e.KeyCode = Keys.Up And (TextBoxX21.Focused Or (TextBoxX18.Focused And TextBoxX21.Enabled = False)) Then
            ComboBox1.Focus()
        End If
    End Sub
    ''' <summary>
    ''' After a sort, the current row is deselected and the linked text box is cleared, but only if
    ''' it is enabled. On an empty grid CurrentRow is Nothing, and the Try swallows the resulting
    ''' exception.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If TextboxX_chekadAll9.Enabled = False Then Exit Sub
            TextboxX_chekadAll9.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same post-sort deselect for DataGridView2, clearing TextboxX3.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            DataGridView2.CurrentRow.Selected = False
            If TextboxX3.Enabled = False Then Exit Sub
            TextboxX3.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same post-sort deselect for DataGridView3, clearing TextboxX5.
    ''' </summary>
    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            DataGridView3.CurrentRow.Selected = False
            If TextboxX5.Enabled = False Then Exit Sub
            TextboxX5.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same post-sort deselect for DataGridView4, clearing TextboxX_chekadAll5.
    ''' </summary>
    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted
        Try
            DataGridView4.CurrentRow.Selected = False
            If TextboxX_chekadAll5.Enabled = False Then Exit Sub
            TextboxX_chekadAll5.Text = ""
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same post-sort deselect for DataGridView5, clearing TextboxX_chekadAll7.
    ''' </summary>
    Private Sub DataGridView5_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView5.Sorted
        Try
            DataGridView5.CurrentRow.Selected = False
            If TextboxX_chekadAll7.Enabled = False Then Exit Sub
            TextboxX_chekadAll7.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Runs once the form is first displayed. It puts the caret in TextboxX_chekadAll24 and removes
    ''' the default row highlight on DataGridView1, with the Try covering an empty grid.
    ''' </summary>
    Private Sub Form_Etelaate_Bime_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextboxX_chekadAll24.Focus()
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Only digits, ".", Backspace and "," pass through; any other key character is replaced with
    ''' Chr(0).
    ''' </summary>
    Private Sub TextboxX_fensaroAll8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles t2.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = "." And Not e.KeyChar = Chr(Keys.Back) And Not e.KeyChar = "," Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Clamps t2 to 99999999.99. Because Val stops at the first comma, "1,000" is read as 1, so the
    ''' check only sees the digits before any comma.
    ''' </summary>
    Private Sub TextboxX_fensaroAll8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        t2.SelectionStart = Len(t2.Text)
        If t2.Text = "." Then
            t2.Text = "0."
            t2.SelectionStart = Len(t2.Text)
        End If

        If Val(t2.Text) > 99999999.99 Then
            t2.Text = ""
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Enter/Down moves to TextBoxX6 only when t2 is non-blank; otherwise it shows a Pmsgbox
    ''' message and returns focus to t2.
    ''' </summary>
    Private Sub TextboxX_fensaroAll8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t2.Text) <> "" Then
                TextBoxX6.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد دستگاه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
            End If

        End If
    End Sub
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click

    End Sub
    Private Sub DataGridView5_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellContentClick

    End Sub

    Private Sub TextboxX_fensaroAll14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged

    End Sub

    ''' <summary>
    ''' Fixed chain for t2: Up goes to t1, and Enter/Down goes to t3.
    ''' </summary>
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If

    End Sub

    ''' <summary>
    ''' t3 is the end of its chain. Focus is handed to BindingNavigator1 before saveToolStripButton1
    ''' is selected, so the selection lands inside the active strip.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            saveToolStripButton1.Select()

        End If
    End Sub

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged

    End Sub

    ''' <summary>
    ''' Enter returns to TextboxX_chekadAll24. F1 opens Form_Tarif_Deh_a only while the delete
    ''' button is disabled. ShowDialog blocks until that form closes, so reset runs afterwards on
    ''' the refreshed state.
    ''' </summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextboxX_chekadAll24.Focus()
        End If
        If e.KeyCode = Keys.F1 And deleteToolStripButton1.Enabled = False Then
            Form_Tarif_Deh_a.ShowDialog()
            reset()
        End If
    End Sub

End Class
