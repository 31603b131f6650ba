Option Compare Text

Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1

    Private Sub ToolStripButton13_Click(sender As Object, e As EventArgs) Handles ToolStripButton13.Click
        delete()
    End Sub

    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub cm1_KeyDown(sender As Object, e As KeyEventArgs) Handles cm1.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t1_KeyDown(sender As Object, e As KeyEventArgs) Handles t1.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t10_KeyDown(sender As Object, e As KeyEventArgs) Handles t10.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t11_KeyDown(sender As Object, e As KeyEventArgs) Handles t11.KeyDown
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

    Private Sub ToolStripButton11_Click(sender As Object, e As EventArgs) Handles ToolStripButton11.Click
        sabt_k()
    End Sub

    Private Sub t1_TextChanged(sender As Object, e As EventArgs) Handles t1.TextChanged
        ' The date box takes the 4/2/2 mask as the budget forms' date boxes do.
        t1.Text = Format(Val(Replace(t1.Text, "/", "")), "####/##/##")
        t1.SelectionStart = Len(t1.Text)
    End Sub

    ''' <summary>
    ''' The project's funding sources (DataGridView1: source, credit) are read-only; entering a row
    ''' puts its source in cm1 and its credit in t10 to be changed there.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Only the user's own move in the list (keys or a click); a refill of the list leaves cm1
        ' and t10 alone.
        If Not (DataGridView1.Focused Or Control.MouseButtons = MouseButtons.Left) Then Exit Sub
        If e.RowIndex < 0 Or e.RowIndex >= DataGridView1.Rows.Count Then Exit Sub
        cm1.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value & "")
        t10.Text = Val(DataGridView1.Rows(e.RowIndex).Cells(1).Value & "")
    End Sub

    ''' <summary>
    ''' A source picked in cm1 shows the credit already entered for it in the list (t10), or an
    ''' empty amount for a new source.
    ''' </summary>
    Private Sub cm1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cm1.SelectedIndexChanged
        Dim credit As String = ""
        For Each r As DataGridViewRow In DataGridView1.Rows
            If Trim(r.Cells(0).Value & "") = Trim(cm1.Text) Then credit = Val(r.Cells(1).Value & "").ToString
        Next
        t10.Text = credit
    End Sub

End Class
