' Partial form class whose handlers show dialogs, export the dt table to Excel and refresh the
' grid selection through dg_select. ButtonX5 runs sabte_farii, fills C_Frm_Ep_User from the first
' row of dtab, shows it, then saves through set_sabt_p or set_sabt_edit_p depending on whether
' SaveToolStripButton is enabled.
Partial Public Class C_Frm_Etlate_persnel12
    Inherits System.Windows.Forms.Form

    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton

    Private Sub حکمکارگزینیToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles حکمکارگزینیToolStripMenuItem.Click
        Frm_Main_payroll.SetNoeNarmafzar()
        F_Frm_Ev_Ahkam.ShowDialog()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Nothing is exported when dt has no rows.
        If dt.Rows.Count < 1 Then
            Exit Sub
        End If
        ClsFunction.ExportToExcel(dt, "")
    End Sub

    Private Sub DataGridView1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Click
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        dg_select()
        ' Key code 39 is the Right arrow, which moves focus to ComboBox3 after the selection is
        ' refreshed.
        If e.KeyCode = 39 Then
            ComboBox3.Focus()
        End If

    End Sub

    Private Sub GroupPanel1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupPanel1.Click

    End Sub
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabte_farii()
        ' An empty dtab ends the handler before the user dialog opens or anything is saved.
        If dtab.Rows.Count < 1 Then
            Exit Sub
        End If
        ' If the first row lacks a second column, the error is ignored and the dialog still opens
        ' with whatever text the boxes held.
        Try

            C_Frm_Ep_User.TextBox1.Text = Trim(dtab.Rows(0).Item(0).ToString)
            C_Frm_Ep_User.TextBox2.Text = Trim(dtab.Rows(0).Item(1).ToString)
        Catch ex As Exception

        End Try
        C_Frm_Ep_User.ShowDialog()
        ' A disabled Save button leads to flag being reset to '0' for the matching record before
        ' set_sabt_p runs.
        If SaveToolStripButton.Enabled = False Then
            ' Each value has its single quotes doubled so it stays inside its SQL string literal.
            objDbfunctions.FunQry("update p_etlate_persnel set flag='0' where code_p=N'" & Replace(Trim(TextBox1.Text), "'", "''") & "'   and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
            set_sabt_p()
        Else
            set_sabt_edit_p()
        End If
    End Sub
    Private Sub ButtonX15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX15.Click
        C_Frm_Etlate_persnel12EntekabDeh.ShowDialog()
    End Sub
    Private Sub LabelX19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX19.Click

    End Sub

End Class
