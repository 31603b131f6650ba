' Drives a data-entry form in which a code typed in t1 is looked up in p_estekhdam, within the
' set_data scope, to fill t2. The fields t1, t3, c2, t6 and t4 are then walked in order with
' Enter/Down, and Up, Left or Right steps back. Changing t1, t3 or c2 discards the earlier result
' by clearing the grid, t5 and the amount boxes t7 to t9, and disables ToolStripButton10. t5 is
' shared state: a positive value locks t6 and t4 and switches the toolbar buttons, and ButtonX5
' hands it to calriro.Form_show. reset refills t3 and c2 from dRemoteDate converted by
' MiladiToShamsi.
Partial Public Class M_Frm_As_Asnad_Riz
    Inherits System.Windows.Forms.Form

    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        Dim dt As New DataTable
        ' Val turns the typed code into a number before it is quoted, so "12a" queries code 12 and
        ' non-numeric text queries 0. The other five conditions limit the match to the current
        ' set_data values.
        dt = objDbfunctions.FunQry(" SELECT noe_estekhdam from p_estekhdam where code_estekhdam = '" & Val(t1.Text) & "' " & _
        "      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Only the first column of the first row is used. No match empties t2, which t1_KeyDown
        ' treats as a missing code.
        If dt.Rows.Count > 0 Then
            t2.Text = Trim(dt.Rows(0).Item(0).ToString)
        Else
            t2.Clear()
        End If

        DataGridView1.DataSource = Nothing
        t5.Clear()
        Try
            ' Any exception from Rows.Clear is swallowed so the rest of the reset still runs.
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ' This comes after t5.Clear because a real change to t5 fires t5_TextChanged, which
        ' enables ToolStripButton10. Setting it here overrides that.
        ToolStripButton10.Enabled = False

        t7.Clear()
        t8.Clear()
        t9.Clear()

    End Sub
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' F1 opens the F1_Frm_estekhdam1 dialog, passing the caller's name through frm_name, and
        ' disposes it once it closes.
        If e.KeyCode() = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "Form_As_Asnad_Riz"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If e.KeyCode() = Keys.Enter Or e.KeyCode() = Keys.Down Then
            ' Moving on to t3 needs a looked-up value in t2. An empty t2 shows an error and opens
            ' the same lookup dialog instead.
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_estekhdam1.frm_name = "Form_As_Asnad_Riz"
                F1_Frm_estekhdam1.ShowDialog()
                F1_Frm_estekhdam1.Dispose()
            Else
                t3.Focus()
            End If
        End If
    End Sub
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' A bare "//" counts as empty, so an emptied mask is cleared rather than reformatted.
        If Trim(t4.Text) <> "//" And Trim(t4.Text) <> "" Then
            ' Slashes are stripped and the digits are regrouped into the mask, so 14020517 becomes
            ' 1402/05/17. The caret then moves to the end so typing continues after the last
            ' digit.
            t4.Text = Format(Val(Replace(t4.Text, "/", "")), "####/##/##")
            t4.SelectionStart = Len(t4.Text)
        Else
            t4.Clear()
        End If
    End Sub

    Private Sub t7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t7.TextChanged
        If Trim(t7.Text) = "0" Then
            t7.Clear()
        End If
        ' Commas are stripped and the amount is regrouped in thousands, so 1234567 becomes
        ' 1,234,567. The caret then returns to the end.
        t7.Text = Format(CDec(Replace(t7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        t7.SelectionStart = Len(t7.Text)
    End Sub

    Private Sub t8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t8.TextChanged
        If Trim(t8.Text) = "0" Then
            t8.Clear()
        End If
        ' Same regrouping as t7.
        t8.Text = Format(CDec(Replace(t8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        t8.SelectionStart = Len(t8.Text)
    End Sub

    Private Sub t9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t9.TextChanged
        If Trim(t9.Text) = "0" Then
            t9.Clear()
        End If
        ' Same regrouping as t7.
        t9.Text = Format(CDec(Replace(t9.Text, ",", "")), "###,###,###,###,###,###,###,###")
        t9.SelectionStart = Len(t9.Text)
    End Sub

    ''' <summary>
    ''' Part of the keyboard chain t1, t3, c2, t6, t4 and then the toolbar. Up goes back one field.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode() = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode() = Keys.Enter Or e.KeyCode() = Keys.Down Then
            c2.Focus()
        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode() = Keys.Left Then
            ' Handled stops the combo box from also acting on the arrow key, which would change
            ' its selection.
            e.Handled = True
            t3.Focus()
        End If
        If e.KeyCode() = Keys.Enter Or e.KeyCode() = Keys.Right Then
            e.Handled = True
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode() = Keys.Up Then
            c2.Focus()
        End If
        If e.KeyCode() = Keys.Enter Or e.KeyCode() = Keys.Down Then
            t4.Focus()
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode() = Keys.Up Then
            t6.Focus()
        End If
        If e.KeyCode() = Keys.Enter Or e.KeyCode() = Keys.Down Then
            ' The text must convert through shamsi_to_miliadi.tabdil into something IsDate accepts
            ' and then pass test_date_in_salmali.test. Either failure leaves focus on t4 and stops
            ' here.
            If IsDate(shamsi_to_miliadi.tabdil(Trim(t4.Text))) = False Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t4.Focus()
                Exit Sub
            End If
            If test_date_in_salmali.test(Trim(t4.Text)) = False Then
                Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t4.Focus()
                Exit Sub
            End If
            ' The toolbar must be the active control before ToolStripButton10 can be selected on
            ' it.
            Me.ActiveControl = BindingNavigator3
            ToolStripButton10.Select()
        End If
    End Sub
    Private Sub mohasebe()
        If ToolStripButton4.Enabled = False Then Exit Sub
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        mohasebe()
    End Sub
    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        ' Same reset as after a t1 change.
        DataGridView1.DataSource = Nothing
        t5.Clear()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ToolStripButton10.Enabled = False

        t7.Clear()
        t8.Clear()
        t9.Clear()

    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' Same reset as after a t1 change.
        DataGridView1.DataSource = Nothing
        t5.Clear()
        Try
            DataGridView1.Rows.Clear()
        Catch ex As Exception

        End Try
        ToolStripButton10.Enabled = False

        t7.Clear()
        t8.Clear()
        t9.Clear()
    End Sub
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' Does nothing while NoeMali is 0. Otherwise set_data is refreshed first, a failure while
        ' assigning shomare_sanad is ignored, and form_sanad_show runs anyway.
        If Fensaro.set_narmafzar.NoeMali = 0 Then Exit Sub
        set_data.set_data_mali_shardari()
        Try
            calriro.Form_show.shomare_sanad = Val(t5.Text)
        Catch ex As Exception
        End Try
        calriro.Form_show.form_sanad_show()
    End Sub
    Private Sub reset()
        ' Assigning a space first ensures Clear really changes the text, so t1_TextChanged runs
        ' its reset even when t1 was already empty.
        t1.Text = " "
        t1.Clear()
        t1.Focus()
        t6.Clear()
        ' The first four characters of the converted remote date go to t3, so a result of
        ' 1402/05/17 gives 1402.
        t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        ' Characters 6 and 7 become a zero-based index, so 1402/05/17 gives "05" and index 4.
        c2.SelectedIndex = Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

        End Try
        t5.Clear()
        t7.Clear()
        t8.Clear()
        t9.Clear()
        Try
            DataGridView1.Rows.Clear()

        Catch ex As Exception

        End Try
        ' Set last, because t5.Clear above may have enabled it through t5_TextChanged.
        ToolStripButton10.Enabled = False
    End Sub
    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton15.Click
        reset()
    End Sub
    Private Sub t5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        ' Val treats blank or non-numeric text as 0. A positive number locks t6 and t4 and enables
        ' ToolStripButton11 and 17, and anything else reverses this and enables ToolStripButton10.
        If Val(t5.Text) > 0 Then
            ToolStripButton10.Enabled = False
            ToolStripButton11.Enabled = True
            ToolStripButton17.Enabled = True
            t6.Enabled = False
            t4.Enabled = False
        Else
            ToolStripButton17.Enabled = False
            ToolStripButton10.Enabled = True
            ToolStripButton11.Enabled = False
            t6.Enabled = True
            t4.Enabled = True
        End If
    End Sub
End Class
