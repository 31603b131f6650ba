Option Compare Text

Partial Public Class Form_Budget_Tafrig

    Private Sub c11_KeyDown(sender As Object, e As KeyEventArgs) Handles c11.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub c21_KeyDown(sender As Object, e As KeyEventArgs) Handles c21.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub c31_KeyDown(sender As Object, e As KeyEventArgs) Handles c31.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

    Private Sub t11_KeyDown(sender As Object, e As KeyEventArgs) Handles t11.KeyDown
        BudgetGrid.NextField(Me, sender, e)
    End Sub

End Class
