' Handles keyboard navigation, input checks, grid filtering and account-code lookup on the form.
' Changing ComboBox3 writes a LIKE filter into s1, reloads via dg_show_Eydi, then clears the
' account fields and the shared code_t, code_m, code_k and code_g values before calling
' set_sabt_Eydi. Typing a code in TextBoxX3 queries hasab_kol and fills TextBoxX2 and those same
' code values, so the two paths must stay in step. Enter and arrow keys move focus along fixed
' chains of fields. SaveToolStripButton.Enabled is read as a mode flag that decides where focus
' goes and whether reset_khososiat runs.
Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The dialog is disposed once it closes, then dg_show_estekhdam reloads so any changes made in
    ''' the dialog show in the grid.
    ''' </summary>
    Private Sub انواعاستخدامToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles انواعاستخدامToolStripMenuItem.Click
        B_Frm_Estekhtam.ShowDialog()
        B_Frm_Estekhtam.Dispose()
        dg_show_estekhdam()
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' The current cell is cleared first, and any error is ignored, so that the row-0
            ' selection below starts from a clean state.
            Try
                Me.DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            Me.ActiveControl = Me.DataGridView3

            ' On an empty grid Rows(0) throws, and the catch leaves the grid focused with nothing
            ' selected.
            Try
                Me.DataGridView3.CurrentCell = Me.DataGridView3.Rows(0).Cells(0)
                Me.DataGridView3.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If

    End Sub

    Private Sub DataGridView4_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView4.Sorted
        ' An empty grid has no CurrentRow, so this throws and the catch skips it.
        Try
            Me.DataGridView4.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Try
            ' While Save is enabled, reset_khososiat is not called after a sort.
            If Me.SaveToolStripButton.Enabled = True Then Exit Sub
            reset_khososiat()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Both conditions are always evaluated because And does not short-circuit.
        If Me.TextBox2.Tag <> "" And Me.TextBox2.Enabled = True Then Exit Sub


        ' Single quotes are doubled so the text stays inside the SQL literal, e.g. a'b gives where
        ' noe_Eydi like N'%a''b%'. Blank text sets s1 to "", so no filter is applied.
        If Trim(Me.ComboBox3.Text) <> "" Then
            s1 = " where noe_Eydi like N'%" & Replace(Trim(Me.ComboBox3.Text), "'", "''") & "%' "
        Else : s1 = ""
        End If
        dg_show_Eydi()


        ' The selected record and account codes are cleared so set_sabt_Eydi starts from an empty
        ' entry.
        Me.TextBox2.Clear()
        Me.TextBox2.Tag = ""
        Me.ComboBox4.SelectedItem = Nothing
        Me.TextBoxX3.Clear()
        Me.TextBoxX2.Clear()
        code_t = 0
        code_m = 0
        code_k = 0
        code_g = 0
        set_sabt_Eydi()
    End Sub

    Private Sub DataGridView4_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView4.CellClick
        dg_select()
    End Sub

    Private Sub ComboBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.Enter
        Me.TextBox3.Clear()
    End Sub

    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        ' Anything Val reads below 1 is cleared, e.g. "0", "-3" or non-numeric text such as "abc".
        If Val(Me.TextBoxX11.Text) < 1 Then Me.TextBoxX11.Clear()

    End Sub

    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBox3.KeyUp
        ' Typing in TextBox3 clears ComboBox3, and entering ComboBox3 clears TextBox3, so only one
        ' of the two holds a value at a time.
        Me.ComboBox3.SelectedItem = Nothing
        Me.ComboBox3.Text = ""
    End Sub

    Private Sub TextBoxX7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX7.KeyDown
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            ' Val gives 0 for blank or non-numeric text, so these also show the error and keep
            ' focus here.
            If Val(TextBoxX7.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا حداقل عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX7.Focus()
            Else : TextBoxX5.Focus()
            End If
        End If
        ' Handled is set so the Up key is not processed further by this box once focus jumps back
        ' to ComboBox8.
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            ComboBox8.Focus()
        End If
    End Sub

    Private Sub TextBoxX5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX5.KeyDown
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            If Val(TextBoxX5.Text) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا حداکثر عیدی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX5.Focus()
            Else : CheckBoxX9.Focus()
            End If
        End If
        ' Focus chain: ComboBox8, TextBoxX7, TextBoxX5, CheckBoxX9, CheckBoxX11. Up walks it
        ' backwards.
        If e.KeyCode = Keys.Up Then TextBoxX7.Focus()
    End Sub

    Private Sub CheckBoxX9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX9.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBoxX11.Focus()
        End If
        If e.KeyCode = Keys.Up Then TextBoxX5.Focus()
    End Sub

    Private Sub CheckBoxX10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX10.KeyDown
        ' Focus chain: CheckBoxX3, CheckBoxX10, CheckBoxX4, TextBoxX1.
        If e.KeyCode = Keys.Up Then CheckBoxX3.Focus()
        If e.KeyCode = Keys.Enter Then CheckBoxX4.Focus()
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then CheckBoxX4.Focus()
        If (e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter) Then
            ' Over 366 and under 1 are errors that keep focus here. From 1 to 364 an information
            ' notice is shown but focus still moves on, e.g. 360. 365 and 366 pass silently.
            If Val(TextBoxX1.Text) > 366 Then
                Pmsgbox.ShowMessage(1, "تعداد روزهای سال نمی تواند بیشتر از 366 باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
            ElseIf Val(TextBoxX1.Text) < 1 Then
                Pmsgbox.ShowMessage(1, "لطفا تعداد روزهای سال را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX1.Focus()
            Else
                If Val(TextBoxX1.Text) < 365 Then Pmsgbox.ShowMessage(1, "تعداد روزهای سال کمتر از 365 روز می باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DoubleInput1.Focus()
            End If
        End If

    End Sub

    Private Sub DoubleInput1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DoubleInput1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ' When ButtonX1 is disabled, focus skips to the Save button on BindingNavigator1.
            If ButtonX1.Enabled = False Then
                Me.ActiveControl = Me.BindingNavigator1
                Me.SaveToolStripButton.Select()
            Else
                ButtonX1.Focus()
            End If
        End If

        ' The keypad + and - keys step the value by 1.
        If e.KeyCode = Keys.Add Then
            Me.DoubleInput1.Value = Me.DoubleInput1.Value + 1
        End If
        If e.KeyCode = Keys.Subtract Then
            Me.DoubleInput1.Value = Me.DoubleInput1.Value - 1
        End If

    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' The dialog is disposed after it closes.
        Form_tarif_hasab.ShowDialog()
        Form_tarif_hasab.Dispose()
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        Dim dtH As New DataTable
        ' The column order matters: items 1 to 5 are read below as code_g, code_k, code_m, code_t
        ' and name_h. The code is quote-doubled and matched exactly within the current salmali.
        dtH = objDbfunctions.FunQry_mali(" select code_h,code_g,code_k,code_m,code_t,name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & id_salmali & " and code_h='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' With no match, the account name and all four code values are reset, so a stale account
        ' cannot remain selected.
        If dtH.Rows.Count < 1 Then
            TextBoxX3.Tag = 0
            TextBoxX2.Text = ""
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
        Else
            ' Several matches while Tag is 1 hand the code filter to Form_entakhab_hasab_asli.s3
            ' and open the search dialog. Clearing the text first raises this handler again for
            ' the empty text.
            If (dtH.Rows.Count > 1) And (TextBoxX3.Tag = 1) Then
                Form_entakhab_hasab_asli.s3 = " and code_h='" & Replace(Trim(TextBoxX3.Text), "'", "''") & "'"
                TextBoxX3.Text = ""
                Form_Search_Hesab.ShowDialog()
            ElseIf (dtH.Rows.Count = 1) Then
                TextBoxX2.Text = Trim(dtH.Rows(0).Item(5).ToString)
                code_g = Val(dtH.Rows(0).Item(1).ToString)
                code_k = Val(dtH.Rows(0).Item(2).ToString)
                code_m = Val(dtH.Rows(0).Item(3).ToString)
                code_t = Val(dtH.Rows(0).Item(4).ToString)
            End If
            ' Codes that Val reads below 1, such as "0" or non-numeric text, are cleared.
            If Val(TextBoxX3.Text) < 1 Then TextBoxX3.Clear()
        End If
    End Sub

    Private Sub DataGridView3_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        ' Enter on the last row moves to Save only while Save is enabled. Otherwise the grid
        ' handles the key as usual.
        If e.KeyCode = Keys.Enter AndAlso DataGridView3.CurrentRow IsNot Nothing AndAlso DataGridView3.CurrentRow.Index = DataGridView3.Rows.Count - 1 AndAlso SaveToolStripButton.Enabled Then
            Me.ActiveControl = Me.BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    Private Sub TextBoxX7_TextChanged(sender As System.Object, e As System.EventArgs) Handles TextBoxX7.TextChanged

    End Sub
End Class
