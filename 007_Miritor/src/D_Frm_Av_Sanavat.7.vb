' A data-entry form in which the number typed into TextboxX_chekadAll1, the name in TextBoxX9 and
' the first cell of the current DataGridView3 row together select one p_av_Sanavat_khososiat
' record. Its fields are loaded into the editors, and set_sabt_khososiat then enables or locks the
' editors and toolbar buttons according to that record's sabt flag. KeyDown handlers chain focus
' forward through TextBoxX10, ComboBox6, ComboBox2, ComboBox8, CheckBoxX4 and CheckBoxX1, checking
' each value before moving on, while Right or Up moves back. TextBoxX3 looks up hasab_kol and
' writes the shared code_g, code_k, code_m and code_t fields that other handlers reset.
Imports Fensaro.Pmsgbox
Partial Public Class D_Frm_Av_Sanavat
    Inherits System.Windows.Forms.Form

#Region "توابع"
    Private Sub set_sabt_khososiat()
        ' Val turns non-numeric text into 0. Single quotes in the name are doubled before the name
        ' is placed inside the N'' literal.
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace([Trim](TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                TextboxX_chekadAll1.Enabled = True
                TextBoxX10.Enabled = False
                ComboBox6.Enabled = False
                ComboBox2.Enabled = False
                ComboBox8.Enabled = False
                CheckBoxX1.Enabled = False
                CheckBoxX4.Enabled = False
                ButtonX1.Enabled = True
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False

                ' Reuses dt, which overwrites the first result; that result is no longer needed
                ' once sabt has been read.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_sal_sodersanavat where name_Sanavat = N'" & Replace([Trim](TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' The ComboBox6 index is zero-based, so index 2 is compared as 3. Edit is
                    ' enabled only when both stored values equal the form's year and month. If
                    ' this query returns no row, Edit keeps whatever state it had before.
                    If Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX10.Text) And Val(dt.Rows(0).Item(1).ToString) = Val(ComboBox6.SelectedIndex + 1) Then
                        EditToolStripButton.Enabled = True
                    Else
                        EditToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
            Else
                TextboxX_chekadAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                EditToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False

                TextBoxX10.Enabled = True
                ComboBox6.Enabled = True
                ComboBox2.Enabled = True
                ComboBox8.Enabled = True
                ButtonX1.Enabled = True
                CheckBoxX1.Enabled = True
                CheckBoxX4.Enabled = True
            End If
        Else
            ' No saved record matches, so a new one may be saved, but there is nothing yet to
            ' delete or edit.
            TextboxX_chekadAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True

            TextBoxX10.Enabled = True
            ComboBox6.Enabled = True
            ComboBox2.Enabled = True
            ComboBox8.Enabled = True
            ButtonX1.Enabled = True
            CheckBoxX1.Enabled = True
            CheckBoxX4.Enabled = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Keyboard navigation reselects the record, just as the CellClick handler does for the mouse.
    ''' </summary>
    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()
    End Sub

    Private Sub DataGridView4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView4.Scroll
        ' Keeps DataGridView1 scrolled horizontally in step with DataGridView4.
        DataGridView1.HorizontalScrollingOffset = DataGridView4.HorizontalScrollingOffset
    End Sub

    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        Dim dt As New DataTable
        ' This local dt shadows the dt that set_sabt_khososiat assigns, so the two queries do not
        ' interfere.
        dt = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,zakhire_har_sal,roozhaye_sal,tasire_kabise,geyre_faal from p_av_Sanavat_khososiat where code_makhfi='" & Val(TextboxX_chekadAll1.Text) & "' and name_Sanavat = N'" & Replace([Trim](TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBoxX10.Text = [Trim](dt.Rows(0).Item(0).ToString)
            ' The stored value is one-based. For example, 7 becomes index 6, while 0 or an empty
            ' value gives -1, which clears the selection.
            ComboBox6.SelectedIndex = Val(dt.Rows(0).Item(1).ToString) - 1
            ComboBox8.Text = [Trim](dt.Rows(0).Item(2).ToString)
            ComboBox2.Text = [Trim](dt.Rows(0).Item(3).ToString)
            CheckBoxX1.Checked = dt.Rows(0).Item(4)
            CheckBoxX4.Checked = dt.Rows(0).Item(5)
        Else
            ' With no record, the editors default to the result of tabdil: characters 1–4 become
            ' the year, and characters 6–7 become the month, so "07" gives index 6.
            TextBoxX10.Text = Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            ComboBox6.SelectedIndex = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            ComboBox2.SelectedItem = Nothing
            ComboBox8.SelectedItem = Nothing
            CheckBoxX1.Checked = False
            CheckBoxX4.Checked = False
        End If
        ' Runs after the editors are filled, so the Edit check in set_sabt_khososiat compares
        ' against the values just loaded.
        set_sabt_khososiat()
        ' Clearing raises TextChanged once more with empty text, which Val reads as 0. The second
        ' Clear does not change the text, so no further event follows.
        If Val(TextboxX_chekadAll1.Text) < 1 Then
            TextboxX_chekadAll1.Clear()
        Else

        End If
    End Sub

    Private Sub TextBoxX10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX10.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Both checks are needed: "999" fails on value and length, and " 12" fails on length
            ' after trimming. Only a value such as "1402" passes and moves on.
            If Len([Trim](TextBoxX10.Text)) >= 4 And Val(TextBoxX10.Text) >= 1000 Then
                e.Handled = True
                ComboBox6.Focus()
            Else
                ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX10.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Right moves back to the year. Enter or Left moves forward only when a month is chosen;
    ''' otherwise a message is shown and focus stays here.
    ''' </summary>
    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX10.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If [Trim](ComboBox6.Text) <> "" Then
                e.Handled = True
                ComboBox2.Focus()
            Else
                ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox6.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same pattern one step further along: Right goes back to ComboBox6, and a
    ''' non-empty value moves on to ComboBox8.
    ''' </summary>
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            ComboBox6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If [Trim](ComboBox2.Text) <> "" Then
                e.Handled = True
                ComboBox8.Focus()
            Else
                ShowMessage(1, "لطفا روزهای سال را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Right goes back to ComboBox2, and a non-empty value moves on to CheckBoxX4.
    ''' </summary>
    Private Sub ComboBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox8.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If [Trim](ComboBox8.Text) <> "" Then
                e.Handled = True
                CheckBoxX4.Focus()
            Else
                ShowMessage(1, "لطفا ذخیره برای هر سال را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox8.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does not set e.Handled, so the checkbox still gets its default handling of the key.
    ''' </summary>
    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then

            CheckBoxX1.Focus()

        End If
        If e.KeyCode = Keys.Up Then
            ComboBox8.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Escape leaves before dg_select runs. Every other key, including F1 after its dialog closes,
    ''' reselects the current record.
    ''' </summary>
    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        If e.KeyCode = Keys.Escape Then
            Exit Sub
        End If
        If e.KeyCode = Keys.F1 And SaveToolStripButton.Enabled = True And SaveToolStripButton.Visible = True Then
            ' active_form is set before ShowDialog so the dialog sees which form opened it.
            ' Disposing the default instance means the next use creates a fresh one.
            Form_entakhab_hasab_asli.active_form = "Sanavat_Estekhdam"
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.Dispose()
        End If
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBoxX4.Focus()
        End If

    End Sub

    ''' <summary>
    ''' The grid of estekhdam types is reloaded after the dialog closes, so any changes made in it
    ''' appear here.
    ''' </summary>
    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
        dg_show_estekhdam()
    End Sub

    ''' <summary>
    ''' CurrentCell is cleared first so that row 0 is reselected from a clean state. Both Try blocks
    ''' ignore the exception thrown when the grid has no rows.
    ''' </summary>
    Private Sub TextBoxX4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            ActiveControl = DataGridView3
            Try
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
                DataGridView3.Rows(0).Selected = True
            Catch ex As Exception

            End Try

        End If

    End Sub

    ''' <summary>
    ''' A sort leaves a highlighted row that no longer matches the editors, so it is deselected.
    ''' Editor state is reset only when Save is disabled, which leaves unsaved input untouched.
    ''' </summary>
    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted
        Try
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If SaveToolStripButton.Enabled = True Then Exit Sub
            reset_khososiat()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Ignores the change while TextBox2 is enabled and carries a non-empty Tag.
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub
        If [Trim](ComboBox3.Text) <> "" Then
            ' s1 is the filter that dg_show_Sanavat uses: a substring LIKE match with quotes
            ' doubled, or no filter when the combo is empty.
            s1 = " where noe_Sanavat like N'%" & Replace([Trim](ComboBox3.Text), "'", "''") & "%' "
        Else
            s1 = ""
        End If
        dg_show_Sanavat()

        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox4.SelectedItem = Nothing
        ' Clearing TextBoxX3 raises its TextChanged, which also zeroes the codes; the explicit
        ' resets below cover the case where the text was already empty.
        TextBoxX3.Clear()
        TextBoxX2.Clear()
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        set_sabt_Sanavat()
    End Sub

    Private Sub DataGridView4_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub

    ''' <summary>
    ''' ComboBox3 and TextBox3 clear each other, so only one of them holds a filter at a time.
    ''' </summary>
    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        TextBox3.Clear()
    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyUp
        ComboBox3.SelectedItem = Nothing
        ComboBox3.Text = ""
    End Sub

    Private Sub CheckBoxX1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then
            CheckBoxX4.Focus()
        End If

        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If ButtonX1.Enabled = True Then
                ButtonX1.Focus()
            Else
                ' Making BindingNavigator1 the active control first lets Select move focus onto
                ' the Save button inside it.
                ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        Dim dt As New DataTable

        ' ShartCodeHesab is placed directly before salmali, so it must be either empty or end with
        ' its own connector.
        dt = objDbfunctions.FunQry_mali(" select code_h,code_g,code_k,code_m,code_t,name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & Replace([Trim](TextBoxX3.Text), "'", "''") & "'", DataType.DataTable)
        If dt.Rows.Count < 1 Then
            TextBoxX3.Tag = 0
            TextBoxX2.Text = ""
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
        Else
            ' Several matches when Tag is 1 hand the filter to Form_entakhab_hasab_asli.s3 and
            ' clear the text, which re-enters this handler with no match and zeroes the codes,
            ' before Form_Search_Hesab opens. Several matches with any other Tag change nothing.
            If dt.Rows.Count > 1 And TextBoxX3.Tag = 1 Then
                Form_entakhab_hasab_asli.s3 = " and code_h='" & Replace([Trim](TextBoxX3.Text), "'", "''") & "'"
                TextBoxX3.Text = ""
                Form_Search_Hesab.ShowDialog()
            ElseIf dt.Rows.Count = 1 Then
                TextBoxX2.Text = [Trim](dt.Rows(0).Item(5).ToString)
                code_g = Val(dt.Rows(0).Item(1).ToString)
                code_k = Val(dt.Rows(0).Item(2).ToString)
                code_m = Val(dt.Rows(0).Item(3).ToString)
                code_t = Val(dt.Rows(0).Item(4).ToString)
            End If
            ' Text that is non-numeric or below 1 is cleared, which raises this handler again with
            ' empty text.
            If Val(TextBoxX3.Text) < 1 Then TextBoxX3.Clear()
        End If
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter on the last row moves to Save, but only while saving is allowed. Without a current
        ' row nothing happens.
        If e.KeyCode = Keys.Enter AndAlso DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index = DataGridView3.Rows.Count - 1 AndAlso SaveToolStripButton.Enabled = True Then
            ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

End Class
