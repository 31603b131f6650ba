Option Compare Text

Partial Public Class Form_Budget_Motamem_Hazine_Jari_p

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        BudgetGrid.SaveCell(DataGridView1, "budje_pishnahadi_hazinejari", e.RowIndex, e.ColumnIndex)
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        BudgetGrid.DataError(DataGridView1, e)
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView1, e, 4, 5)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Up from the first row goes back to the search boxes.
        If e.KeyCode = Keys.Up AndAlso DataGridView1.CurrentCell IsNot Nothing AndAlso DataGridView1.CurrentCell.RowIndex = 0 Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        BudgetMenu.Help("mtp")
    End Sub

    Private Sub TextBoxX11_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX11.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub TextBoxX12_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX12.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        ExportToExcelKoli(DataGridView1, "")
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        BudgetMenu.OpenTarifHasab()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        BudgetMenu.OpenDaramad("mtp")
    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        BudgetMenu.OpenOmrani("mtp")
    End Sub

    Private Sub تنظیماتToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles تنظیماتToolStripMenuItem.Click
        Form_Tanzimat1.ShowDialog()
    End Sub

    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        BudgetMenu.OpenSabt("mtp")
    End Sub

    Private Sub SaveToolStripButton_Click(sender As Object, e As EventArgs) Handles SaveToolStripButton.Click
        If SaveToolStripButton.Enabled = False Then Exit Sub
        If IsDate(shamsi_to_miliadi.tabdil(TextBoxX20.Text)) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Try
            DataGridView1.EndEdit()
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        BudgetGrid.Register("sabt_hazinejari_motamem_p", "date_motamem_p", TextBoxX20.Text, 1)
        sabt_form = True
        SaveToolStripButton.Enabled = False
        ToolStripButton1.Enabled = True
        ToolStripButton3.Enabled = False
        PrintToolStripButton.Enabled = True
        TextBoxX20.Enabled = False
    End Sub

    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        If ToolStripButton1.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        BudgetGrid.Register("sabt_hazinejari_motamem_p", "", "", 0)
        sabt_form = False
        SaveToolStripButton.Enabled = True
        ToolStripButton1.Enabled = False
        ToolStripButton3.Enabled = True
        PrintToolStripButton.Enabled = False
    End Sub

    Private Sub DataGridView1_Scroll(sender As Object, e As ScrollEventArgs) Handles DataGridView1.Scroll
        ' This keeps the header grid DataGridView11 horizontally aligned with DataGridView1.
        DataGridView11.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

End Class
