''' <summary>
''' The toolbar's New/Save/Edit/Delete (F2/F4/F8/F5) on the employer-commitment window, routed to
''' the tab's own routine as the deductions window (D_Frm_Av_marefi_Kosorat1) routes them.
''' </summary>
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11

    Private Function SabtAvamelBlocked(ByVal text As String) As Boolean
        Dim blocked As DataTable = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog from shercat where SabtAvamaeHogog='0' order by Id", ClsFunction.DataType.DataTable)
        If blocked.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, text, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return True
        End If
        Return False
    End Function

    Private Sub delete_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            delete_taahodat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            delete_khososiat()
        End If
    End Sub

    Private Sub reset_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            reset_taahodat()
        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            reset_estekhdam()
        End If
    End Sub

    Private Sub sabt_kol()
        If SabtAvamelBlocked("ثبت امکان پذیر نمی باشد لطفا با شرکت آلفا سیستم تماس بگیرید") Then Exit Sub
        If TabControl2.SelectedTab Is TabItem1 Then
            sabt_taahodat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            sabt_khososiat()
        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            If Not SaveToolStripButton.Enabled Then Exit Sub
            DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False
        End If
    End Sub

    Private Sub edit_kol()
        If SabtAvamelBlocked("اصلاح امکان پذیر نمی باشد لطفا با شرکت آلفا سیستم تماس بگیرید") Then Exit Sub
        If TabControl2.SelectedTab Is TabItem1 Then
            edit_taahodat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            edit_khososiat()
        ElseIf TabControl2.SelectedTab Is TabItem2 Then
            If Not editToolStripButton.Enabled Then Exit Sub
            Try
                ActiveControl = DataGridView3
                DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(2)
            Catch ex As Exception
            End Try
            editToolStripButton.Enabled = False
            SaveToolStripButton.Enabled = True
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_kol()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_kol()
    End Sub
End Class
