' Collects filter criteria for a personnel list, turns them into SQL condition fragments and hands
' them to the public fields of C_Frm_Etlate_persnel12 before asking that form to redraw its grid.
' The KeyDown handlers chain the inputs into one fixed order: TextBox1, ComboBox1, TextBox3 to
' TextBox13, then ToolStripButton1. Enter or Down moves forward and Up moves back. reaet blanks
' every input on load and again after a successful apply. nomayesh runs from ToolStripButton1 or
' from F9 on any listed control; it validates the two date boxes, writes every fragment, refreshes
' the other form and closes this one.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Public Class C_Frm_Ep_Filtera

    Public code_sh, code_so As Integer

    ''' <summary>
    ''' First stop in the chain: TextBox1 hands focus to ComboBox1, so TextBox2 is not part of the
    ''' keyboard order.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ComboBox1.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If

    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox4.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            ComboBox1.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox5.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Besides moving in the chain, F1 here opens Frm_liste_shahrha as a modal dialog and tags it
    ''' with frm_name so the dialog can tell which box called it.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox4.Focus()
        End If

    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox7.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox8.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox9.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.F1 Then
            Frm_liste_shahrha.frm_name = "form_ep_filter_1"
            Frm_liste_shahrha.ShowDialog()
            ' Disposing right after the modal dialog closes means the next F1 uses a fresh default
            ' instance of Frm_liste_shahrha instead of reusing the disposed one.
            Frm_liste_shahrha.Dispose()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox10.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox8.Focus()
        End If
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Same dialog as TextBox9, but tagged with a different frm_name so the result can be
            ' routed to TextBox10.
            Frm_liste_shahrha.frm_name = "form_ep_filter_2"
            Frm_liste_shahrha.ShowDialog()
            Frm_liste_shahrha.Dispose()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox11.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBoxp11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox12.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox10.Focus()
        End If
    End Sub

    Private Sub TextBoxp12_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox13.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextBox11.Focus()
        End If
    End Sub

    Private Sub TextBoxp13_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Focus first moves into the navigator strip and then onto ToolStripButton1, so the
            ' next Enter reaches the button that calls nomayesh.
            Me.ActiveControl = BindingNavigator1

            ToolStripButton1.Select()
        End If
        If e.KeyCode = Keys.Up Then

            TextBox12.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The combo box uses Left and Right rather than Up and Down, so the arrow keys can still
    ''' change its selection. Enter or Left moves on to TextBox3, and Right goes back to TextBox1.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Right Then
            TextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Clears every field the filter reads, so a reopened or reused form starts with no criteria.
    ''' </summary>
    Private Sub reaet()
        TextBox1.Clear()
        TextBox3.Clear()
        TextBox4.Clear()

        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox11.Clear()
        TextBox12.Clear()
        TextBox13.Clear()
        ' Items(0) serves as the "no filter" choice, and nomayesh skips the gender condition when
        ' it is selected; the combo must therefore hold at least one item or this line throws.
        ComboBox1.Text = Trim(ComboBox1.Items(0))
        TextBox1.Focus()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is bound to Load, so the fields are cleared before the form
    ''' first appears.
    ''' </summary>
    Private Sub Form_Ep_Filter_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        reaet()
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Close()

    End Sub

    Private Sub TextBox3_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox3.TextChanged
        ' Strips the slashes and reformats the digits as a date, for example "13700101" becomes
        ' "1370/01/01". Empty text gives Val 0, which formats as "//", and nomayesh treats that as
        ' blank. Setting Text here raises TextChanged again, but the second pass produces the same
        ' string, so the handler does not loop.
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
        ' Moves the caret to the end, because rewriting Text would otherwise leave it at the start
        ' while typing.
        TextBox3.SelectionStart = Len(TextBox3.Text)
        ' Copies the start date into the end date, so a single date becomes a one-day range unless
        ' the user edits TextBox4.
        TextBox4.Text = Trim(TextBox3.Text)
    End Sub

    Private Sub TextBox4_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBox4.TextChanged
        TextBox4.Text = Format(Val(Replace(TextBox4.Text, "/", "")), "####/##/##")
        TextBox4.SelectionStart = Len(TextBox4.Text)

    End Sub

    ''' <summary>
    ''' Lets through only digits and Backspace (character code 8) in these four boxes. Any other key
    ''' is replaced by a null character, so nothing is inserted.
    ''' </summary>
    Private Sub TextBox1_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox8.KeyPress, TextBox12.KeyPress, TextBox11.KeyPress, TextBox1.KeyPress
        If IsNumeric(e.KeyChar) = False And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Nothing
        End If
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As System.EventArgs)
        reaet()
    End Sub

    Private Sub nomayesh()
        ' The range check compares the text, not dates. Because the format pads month and day to
        ' two digits, "1370/01/05" sorts after "1370/01/02", so text order matches date order.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox3.Text))) And IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox4.Text))) And Trim(TextBox3.Text) > Trim(TextBox4.Text) Then
            Pmsgbox.ShowMessage(1, "تاریخ تولد تا) کوچکتر از (تاریخ تولد از)می باشد)", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            TextBox4.SelectAll()
        ElseIf Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox3.Text))) And IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox4.Text))) Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ تولد را صحیح وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox3.Focus()
            TextBox3.SelectAll()

        ElseIf Not IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox4.Text))) And Trim(TextBox4.Text) <> ("//") And Trim(TextBox4.Text) <> "" Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ تولد را صحیح وارد نمائید", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox4.Focus()
            TextBox4.SelectAll()

        Else
            ' Each criterion becomes either a fragment starting with " and" or an empty string, so
            ' the other form can append all fragments to its WHERE clause unconditionally. Single
            ' quotes are doubled, for example "a'b" becomes "a''b", so the typed text stays inside
            ' the SQL literal.
            If Trim(TextBox1.Text) <> "" Then
                C_Frm_Etlate_persnel12.code_p = " and (code_p  like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' )"
            Else
                C_Frm_Etlate_persnel12.code_p = ""
            End If
            ' The date range is applied only when both ends convert and are in order; otherwise no
            ' birth-date condition is sent at all.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox3.Text))) And IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox4.Text))) And Trim(TextBox3.Text) <= Trim(TextBox4.Text) Then
                C_Frm_Etlate_persnel12.date_t = " and (tarikh_tavalod  between '" & Trim(TextBox3.Text) & "' and '" & Trim(TextBox4.Text) & "')"
            Else
                C_Frm_Etlate_persnel12.date_t = ""
            End If
            If Trim(TextBox5.Text) <> "" Then
                C_Frm_Etlate_persnel12.nam = " and  " & ClsFunction.toPersianSQL(" name_p like N'%" & Replace(Trim(TextBox5.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.nam = ""
            End If
            If Trim(TextBox6.Text) <> "" Then
                C_Frm_Etlate_persnel12.famili = " and " & ClsFunction.toPersianSQL("  family_p like N'%" & Replace(Trim(TextBox6.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.famili = ""
            End If
            If Trim(TextBox7.Text) <> "" Then
                C_Frm_Etlate_persnel12.name_p = " and " & ClsFunction.toPersianSQL("  name_padar like N'%" & Replace(Trim(TextBox7.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.name_p = ""
            End If
            If Trim(TextBox8.Text) <> "" Then
                C_Frm_Etlate_persnel12.code_malli = " and " & ClsFunction.toPersianSQL("  code_mali like '%" & Replace(Trim(TextBox8.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.code_malli = ""
            End If
            If Trim(TextBox9.Text) <> "" Then
                C_Frm_Etlate_persnel12.m_tavalod = " and " & ClsFunction.toPersianSQL("  name_shahr_tavalod like N'%" & Replace(Trim(TextBox9.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.m_tavalod = ""
            End If
            If Trim(TextBox10.Text) <> "" Then
                C_Frm_Etlate_persnel12.m_sodor = " and  " & ClsFunction.toPersianSQL(" name_shahr_sodor like N'%" & Replace(Trim(TextBox10.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.m_sodor = ""
            End If
            If Trim(TextBox11.Text) <> "" Then
                C_Frm_Etlate_persnel12.shsh = " and  " & ClsFunction.toPersianSQL(" sh_shanasname like '%" & Replace(Trim(TextBox11.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.shsh = ""
            End If
            If Trim(TextBox12.Text) <> "" Then
                C_Frm_Etlate_persnel12.shsh_s_a = " and  " & ClsFunction.toPersianSQL(" sh_seryal_a like N'%" & Replace(Trim(TextBox12.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.shsh_s_a = ""
            End If
            If Trim(TextBox13.Text) <> "" Then
                C_Frm_Etlate_persnel12.shsh_s_h = " and  " & ClsFunction.toPersianSQL(" sh_seryal_b like N'%" & Replace(Trim(TextBox13.Text), "'", "''") & "%'")
            Else
                C_Frm_Etlate_persnel12.shsh_s_h = ""
            End If
            ' The gender condition is sent only when a real choice other than the first "no
            ' filter" item is shown.
            If Trim(ComboBox1.Text) <> "" And Trim(ComboBox1.Text) <> Trim(ComboBox1.Items(0)) Then
                C_Frm_Etlate_persnel12.jansiat = " and  " & ClsFunction.toPersianSQL(" jansiat =N'" & Trim(ComboBox1.Text) & "'")
            Else
                C_Frm_Etlate_persnel12.jansiat = ""
            End If

            '******************************************************************

            C_Frm_Etlate_persnel12.dg_show_p()

            ' The grid is rebuilt from the fragments just assigned, before this form is reset;
            ' TextBox1 on the list form is then cleared.
            C_Frm_Etlate_persnel12.TextBox1.Clear()
            ' Clearing here means the next time the filter form opens, it starts with empty fields
            ' rather than the criteria just applied.
            reaet()

            Close()


        End If
    End Sub


    Private Sub ToolStripButton1_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton1.Click
        nomayesh()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    ''' <summary>
    ''' F9 runs the filter whichever input, label or navigator has focus, matching ToolStripButton1.
    ''' </summary>
    Private Sub TextBox13_KeyUp(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyUp, TextBox12.KeyUp, TextBox11.KeyUp, TextBox10.KeyUp, TextBox9.KeyUp, TextBox8.KeyUp, TextBox7.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, TextBox1.KeyUp, ComboBox1.KeyUp, LabelX9.KeyUp, LabelX8.KeyUp, LabelX7.KeyUp, LabelX17.KeyUp, LabelX16.KeyUp, LabelX18.KeyUp, LabelX14.KeyUp, LabelX13.KeyUp, LabelX12.KeyUp, LabelX10.KeyUp, LabelX3.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Keys.F9 Then
            nomayesh()
        End If
    End Sub

    ''' <summary>
    ''' Focus is set again on Shown, because the Focus call made in reaet during Load happens before
    ''' the form is visible and so does not take effect.
    ''' </summary>
    Private Sub C_Frm_Ep_Filter_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        TextBox1.Focus()

    End Sub

End Class
