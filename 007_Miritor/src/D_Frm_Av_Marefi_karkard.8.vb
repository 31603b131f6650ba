' Edits and displays the per-person work-record properties on the D_Frm_Av_Marefi_karkard form,
' keyed by TextboxX_fensaroAll1, TextBoxX9 and the first cell of DataGridView3's current row,
' together with the five set_data codes. TextboxX_fensaroAll1's TextChanged loads the matching
' p_av_karkard_khososiat row into the controls, or today's defaults if there is none, then calls
' set_sabt_khososiat. set_sabt_khososiat reads the sabt flag and enables or disables the inputs
' and toolbar buttons to match. edit_khososiat sets sabt back to '0' after several guards and then
' calls set_sabt_khososiat again. The methods share the form-level dt table, and each query
' overwrites it. Key handlers move focus from TextBoxX10 to ComboBox6, TextBoxX11, ComboBox7,
' ComboBox8 and the Save button, and check each value on the way.
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form

    Private Sub edit_khososiat()
        ' Any shercat row with SabtAvamaeHogog '0' blocks editing outright, before the Edit button
        ' state is even checked.
        dt = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اصلاح امکان پذیر نمی باشد لطفا با شرکت نمونه پرداز تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If editToolStripButton.Enabled = False Then Exit Sub
        ' Every query here uses the same record key: Val of TextboxX_fensaroAll1, the trimmed
        ' TextBoxX9 text with single quotes doubled, Val of the first cell of DataGridView3's
        ' current row, and the set_data codes. A current row must exist, and non-numeric text
        ' turns into 0 under Val.
        dt = objDbfunctions.FunQry("SELECT sale_sodor FROM p_av_karkard_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        ' If the record has disappeared since it was loaded, the form is reset through
        ' reset_khososiat rather than left showing stale values.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, " اطلاعات فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            reset_khososiat()
            Exit Sub
        End If
        Dim dtt As New DataTable
        ' A p_Ev_Etelaate_Mahane row with sabt '1', magdar above '0', a name containing
        ' TextBoxX9's text and noe starting with 'k' blocks the edit.
        dtt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1' and magdar>'0' and (name like N'%" & Replace(Trim(TextBoxX9.Text), "'", "''") & "%')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'k%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' The check above is repeated after this confirmation, because the Yes/No dialog waits on
        ' the user and matching rows can appear in the meantime.
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        dtt = objDbfunctions.FunQry(" SELECT sal_jari,mah_jari FROM p_Ev_Etelaate_Mahane where sabt='1' and magdar>'0' and (name like N'%" & Replace(Trim(TextBoxX9.Text), "'", "''") & "%')  and code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and noe like 'k%' and code_estakhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dtt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' Setting sabt to '0' unlocks the record. The following set_sabt_khososiat then reads '0'
        ' and switches the form into its editable state, with Save and Delete enabled.
        objDbfunctions.FunQry("update p_av_karkard_khososiat set sabt='0' where  code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        set_sabt_khososiat()
        TextBoxX10.Focus()
    End Sub
    Private Sub set_sabt_khososiat()
        ' Three outcomes: sabt true locks the inputs, sabt false opens them for editing, and no
        ' row means a new record. The same key as the other queries picks the row.
        dt = objDbfunctions.FunQry("SELECT sabt FROM p_av_karkard_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' When locked, only TextboxX_fensaroAll1 and New stay usable, so the user can move on
            ' to another code.
            If dt.Rows(0).Item(0) = True Then
                TextboxX_fensaroAll1.Enabled = True
                TextBoxX10.Enabled = False
                TextBoxX11.Enabled = False
                ComboBox6.Enabled = False
                ComboBox7.Enabled = False
                ComboBox8.Enabled = False
                CheckBoxX1.Enabled = False
                CheckBoxX3.Enabled = False
                CheckBoxX4.Enabled = False
                CheckBoxX10.Enabled = False
                CheckBoxX11.Enabled = False
                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                ' Edit is offered only when the first p_max_salsodore_karkard row for this name
                ' and employment code matches the shown issue year and month.
                dt = objDbfunctions.FunQry("SELECT  sale_sodor, mahe_sodor  FROM   p_max_salsodore_karkard where name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    ' ComboBox6 is zero-based while the stored month is one-based. For example,
                    ' year 1402 in TextBoxX10 and index 4 selected compare as 1402 and 5, so Edit
                    ' is enabled only if that row holds 1402 and 5.
                    If Val(dt.Rows(0).Item(0).ToString) = Val(TextBoxX10.Text) And Val(dt.Rows(0).Item(1).ToString) = Val(ComboBox6.SelectedIndex + 1) Then
                        editToolStripButton.Enabled = True
                    Else
                        editToolStripButton.Enabled = False
                    End If
                End If
                NewToolStripButton.Enabled = True
            Else
                ' An unlocked existing record keeps its code box disabled while it is being
                ' edited, and New and Edit are off until Save or Delete runs.
                TextboxX_fensaroAll1.Enabled = False
                SaveToolStripButton.Enabled = True
                deleteToolStripButton.Enabled = True
                editToolStripButton.Enabled = False
                NewToolStripButton.Enabled = False
                TextBoxX10.Enabled = True
                TextBoxX11.Enabled = True
                ComboBox6.Enabled = True
                ComboBox7.Enabled = True
                ComboBox8.Enabled = True
                CheckBoxX1.Enabled = True
                CheckBoxX3.Enabled = True
                CheckBoxX4.Enabled = True
                CheckBoxX10.Enabled = True
                CheckBoxX11.Enabled = True
            End If
        Else
            ' With no stored row, the form is in new-record mode. Save and New are on, and Delete
            ' and Edit are off because there is nothing to delete or unlock yet.
            TextboxX_fensaroAll1.Enabled = True
            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True
            TextBoxX10.Enabled = True
            TextBoxX11.Enabled = True
            ComboBox6.Enabled = True
            ComboBox7.Enabled = True
            ComboBox8.Enabled = True
            CheckBoxX1.Enabled = True
            CheckBoxX3.Enabled = True
            CheckBoxX4.Enabled = True
            CheckBoxX10.Enabled = True
            CheckBoxX11.Enabled = True
        End If
    End Sub
    Private Sub DataGridView4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView4.KeyUp
        dg_select()
    End Sub
    Private Sub DataGridView4_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles DataGridView4.Scroll
        ' Keeps DataGridView1 horizontally aligned with DataGridView4 whenever DataGridView4
        ' scrolls.
        DataGridView1.HorizontalScrollingOffset = DataGridView4.HorizontalScrollingOffset
    End Sub
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        Dim dt1 As New DataTable
        ' The column order here drives the index-based reads below: items 0 to 4 fill the issue
        ' year, issue month, run year, run month and work type, and items 5 to 9 fill the five
        ' check boxes.
        dt1 = objDbfunctions.FunQry("SELECT sale_sodor,mahe_sodor,sale_ejra,mahe_ejra,noe_karkard,anbashtgar,moavage, entegal, estegrar, geyre_faal from p_av_karkard_khososiat where code_makhfi='" & Val(TextboxX_fensaroAll1.Text) & "' and name_karkard = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            Me.TextBoxX10.Text = Trim(dt1.Rows(0).Item(0).ToString)
            ' Stored months are one-based, so a stored 7 selects index 6.
            ComboBox6.SelectedIndex = Val(dt1.Rows(0).Item(1).ToString) - 1
            TextBoxX11.Text = Trim(dt1.Rows(0).Item(2).ToString)
            ComboBox7.SelectedIndex = Val(dt1.Rows(0).Item(3).ToString) - 1
            ComboBox8.Text = Trim(dt1.Rows(0).Item(4).ToString)
            ' The check-box order differs from the control numbering: item 6 goes to CheckBoxX11,
            ' item 7 to CheckBoxX10, and items 8 and 9 to CheckBoxX3 and CheckBoxX4.
            CheckBoxX1.Checked = dt1.Rows(0).Item(5)
            CheckBoxX11.Checked = dt1.Rows(0).Item(6)
            CheckBoxX10.Checked = dt1.Rows(0).Item(7)
            CheckBoxX3.Checked = dt1.Rows(0).Item(8)
            CheckBoxX4.Checked = dt1.Rows(0).Item(9)
        Else
            ' With no stored row, the issue year and month default from the text tabdil returns
            ' for dRemoteDate. Characters 1 to 4 become the year, and characters 6 and 7 minus one
            ' become the ComboBox6 index, so "05" there selects index 4.
            TextBoxX10.Text = Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
            ComboBox6.SelectedIndex = Val(Mid(tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
            ComboBox7.SelectedItem = Nothing
            ComboBox8.SelectedItem = Nothing
            TextBoxX11.Text = ""
            CheckBoxX1.Checked = False
            CheckBoxX11.Checked = False
            CheckBoxX10.Checked = False
            CheckBoxX3.Checked = False
            CheckBoxX4.Checked = False
        End If
        ' Runs after the fields are filled so the enabled states match the row just loaded, or the
        ' absence of one.
        set_sabt_khososiat()
        ' A code below 1, including empty or non-numeric text, is cleared after the controls have
        ' already been refreshed for that value.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then
            TextboxX_fensaroAll1.Clear()
            Exit Sub
        End If
    End Sub

    Private Sub TextBoxX10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX10.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            ' The year needs at least four characters and a value of at least 1000. "402" is
            ' rejected, "1402" is accepted.
            If Len(Trim(TextBoxX10.Text)) >= 4 And Val(TextBoxX10.Text) >= 1000 Then
                e.Handled = True
                ComboBox6.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال صدور را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX10.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        ' Right moves back to the issue-year box, while Enter or Left moves forward once a month
        ' is chosen.
        If e.KeyCode = Windows.Forms.Keys.Right Then
            e.Handled = True
            TextBoxX10.Focus()
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Left Then
            If Trim(ComboBox6.Text) <> "" Then
                e.Handled = True
                TextBoxX11.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه صدور را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox6.Focus()
            End If
        End If
    End Sub

    Private Sub TextBoxX11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX11.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Up Then
            e.Handled = True
            ComboBox6.Focus()
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            ' Same four-digit rule as the issue year, applied to the run year before moving on to
            ' the run month.
            If Len(Trim(TextBoxX11.Text)) >= 4 And Val(TextBoxX11.Text) >= 1000 Then
                e.Handled = True
                ComboBox7.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سال اجرا را بصورت 4 رقمی وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX11.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Right Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Left Then
            If Trim(ComboBox7.Text) <> "" Then
                e.Handled = True
                ComboBox8.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا ماه اجرا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox7.Focus()
            End If
        End If
    End Sub
    Private Sub ComboBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox8.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Right Then
            e.Handled = True
            ComboBox7.Focus()
        End If
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Left Then
            If Trim(ComboBox8.Text) <> "" Then
                e.Handled = True
                ' Focus goes to the navigator strip first so that selecting SaveToolStripButton
                ' actually places the keyboard focus on it.
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع کارکرد را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox8.Focus()
            End If
        End If
    End Sub
    Private Sub CheckBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX4.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Windows.Forms.Keys.Up Then
            CheckBoxX11.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handler is wired by Handles to CheckBoxX11, so Up from that box goes
    ''' to CheckBoxX10.
    ''' </summary>
    Private Sub CheckBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX11.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Down Or e.KeyCode = Windows.Forms.Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Windows.Forms.Keys.Up Then
            CheckBoxX10.Focus()
        End If
    End Sub

    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        ' Escape is ignored here. Any other key reloads the selection through dg_select, and Right
        ' also jumps to TextBoxX4.
        If e.KeyCode = Windows.Forms.Keys.Escape Then
            Exit Sub
        End If
        dg_select()
        If e.KeyCode = Windows.Forms.Keys.Right Then
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        ' reset_estekhdam runs only after the modal dialog has closed and been disposed.
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
        reset_estekhdam()
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            Try
                ' Clearing the current cell first makes the later assignment to row 0 a real
                ' change of cell. The empty Catch blocks mean an empty grid, where Rows(0) fails,
                ' leaves the focus on the grid without a selection.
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
            ' Sorting can leave a row highlighted, so the selection is cleared. Errors such as
            ' having no current row are ignored.
            DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            ' While Save is enabled the user may be mid-entry, so the fields are not reset;
            ' otherwise sorting resets the property fields.
            If SaveToolStripButton.Enabled = True Then Exit Sub
            reset_khososiat()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub

    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        ' Zero, empty or non-numeric text in the run-year box is cleared at once. For example,
        ' typing "0" or "a" empties it, while "1" stays.
        If Val(TextBoxX11.Text) < 1 Then
            TextBoxX11.Clear()
            Exit Sub
        End If
    End Sub
End Class
