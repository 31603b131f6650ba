Option Compare Text

Partial Public Class Form_Budget_Motamem_Daramad_p

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        jostajo = False
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        BudgetGrid.SaveCell(DataGridView1, "budje_pishnahadi_daramad", e.RowIndex, e.ColumnIndex)
        set_jammablag()
    End Sub

    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        BudgetGrid.LockCells(DataGridView1, sabt_form, 4, 5)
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

    Private Sub DataGridView1_Scroll(sender As Object, e As ScrollEventArgs) Handles DataGridView1.Scroll
        DataGridView3.HorizontalScrollingOffset = DataGridView1.HorizontalScrollingOffset
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        BudgetMenu.Help("mtp")
    End Sub

    Private Sub TextBoxX11_Enter(sender As Object, e As EventArgs) Handles TextBoxX11.Enter
        ' While searching, reloading the grid leaves the focus in the search box.
        jostajo = True
    End Sub

    Private Sub TextBoxX11_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX11.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub TextBoxX12_Enter(sender As Object, e As EventArgs) Handles TextBoxX12.Enter
        ' While searching, reloading the grid leaves the focus in the search box.
        jostajo = True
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
        dg_show()
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        BudgetMenu.OpenJari("mtp")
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

End Class
