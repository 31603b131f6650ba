Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        BudgetGrid.DataError(DataGridView1, e)
    End Sub

    Private Sub HelpToolStripButton_Click(sender As Object, e As EventArgs) Handles HelpToolStripButton.Click
        BudgetMenu.Help(BudgetMenu.StageOf(noe_form))
    End Sub

    Private Sub TextBoxX1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX1.TextChanged
        BudgetGrid.Thousands(TextBoxX1)
    End Sub

    Private Sub TextBoxX10_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX10.TextChanged
        BudgetGrid.Thousands(TextBoxX10)
    End Sub

    Private Sub TextBoxX2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX2.TextChanged
        BudgetGrid.Thousands(TextBoxX2)
    End Sub

    Private Sub TextBoxX3_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX3.TextChanged
        BudgetGrid.Thousands(TextBoxX3)
    End Sub

    Private Sub TextBoxX4_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX4.TextChanged
        BudgetGrid.Thousands(TextBoxX4)
    End Sub

    Private Sub TextBoxX5_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX5.TextChanged
        BudgetGrid.Thousands(TextBoxX5)
    End Sub

    Private Sub TextBoxX6_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX6.TextChanged
        BudgetGrid.Thousands(TextBoxX6)
    End Sub

    Private Sub TextBoxX7_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX7.TextChanged
        BudgetGrid.Thousands(TextBoxX7)
    End Sub

    Private Sub TextBoxX8_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX8.TextChanged
        BudgetGrid.Thousands(TextBoxX8)
    End Sub

    Private Sub TextBoxX9_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX9.TextChanged
        BudgetGrid.Thousands(TextBoxX9)
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        BudgetMenu.OpenTarifHasab()
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub cm1_KeyDown(sender As Object, e As KeyEventArgs) Handles cm1.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t1_KeyDown(sender As Object, e As KeyEventArgs) Handles t1.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t12_KeyDown(sender As Object, e As KeyEventArgs) Handles t12.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t14_KeyDown(sender As Object, e As KeyEventArgs) Handles t14.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t16_KeyDown(sender As Object, e As KeyEventArgs) Handles t16.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t17_KeyDown(sender As Object, e As KeyEventArgs) Handles t17.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t19_KeyDown(sender As Object, e As KeyEventArgs) Handles t19.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t2_KeyDown(sender As Object, e As KeyEventArgs) Handles t2.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t4_KeyDown(sender As Object, e As KeyEventArgs) Handles t4.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t5_KeyDown(sender As Object, e As KeyEventArgs) Handles t5.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t6_KeyDown(sender As Object, e As KeyEventArgs) Handles t6.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t7_KeyDown(sender As Object, e As KeyEventArgs) Handles t7.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t8_KeyDown(sender As Object, e As KeyEventArgs) Handles t8.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t9_KeyDown(sender As Object, e As KeyEventArgs) Handles t9.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub برآوردهزینههایجاریToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایجاریToolStripMenuItem.Click
        BudgetMenu.OpenJari(BudgetMenu.StageOf(noe_form))
    End Sub

    Private Sub برآوردهزینههایعمرانیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles برآوردهزینههایعمرانیToolStripMenuItem.Click
        BudgetMenu.OpenDaramad(BudgetMenu.StageOf(noe_form))
    End Sub

    Private Sub ثبتبودجهپیشنهادیToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ثبتبودجهپیشنهادیToolStripMenuItem.Click
        BudgetMenu.OpenSabt(BudgetMenu.StageOf(noe_form))
    End Sub

    Private Sub NewToolStripButton_Click(sender As Object, e As EventArgs) Handles NewToolStripButton.Click
        Form_Budget_Pishnahadi_Hazine_Omrani_KeyDown(Me, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Form_Budget_Pishnahadi_Hazine_Omrani_KeyDown(Me, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        delete()
    End Sub

    Private Sub t1_TextChanged(sender As Object, e As EventArgs) Handles t1.TextChanged
        ' The date box takes the 4/2/2 mask as the budget forms' date boxes do.
        t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
        t1.SelectionStart = Len(t1.Text)
    End Sub

    Private Sub t14_TextChanged(sender As Object, e As EventArgs) Handles t14.TextChanged
        ' The operation is looked up by both codes, t12 and t14, so a new unit code looks it up again.
        t12_TextChanged(sender, e)
    End Sub

    ''' <summary>The funding-source grid: only the credit (column 3) is typed, and saved as it is left.</summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        BudgetGrid.LockCells(DataGridView1, sabt_form, 3)
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView1, e, 3)
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        If e.RowIndex < 0 Or e.RowIndex >= DataGridView1.Rows.Count - 1 Then Exit Sub
        If Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value & "") = "" Then Exit Sub
        sabt_manabe_tamin()
        set_jammablag()
    End Sub

End Class
