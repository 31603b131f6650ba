Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    ' The budget-realisation tab (print_asli2): c21 the kind, c31 the section, c11 the stage, t11
    ' the cut-off date; Enter or Down moves on to the next box and to the print button, Up back.

    Private Sub c21_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c21.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then e.Handled = True : c31.Focus()
    End Sub

    Private Sub c31_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c31.KeyDown
        If e.KeyCode = Keys.Up Then e.Handled = True : c21.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then e.Handled = True : c11.Focus()
    End Sub

    Private Sub c11_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles c11.KeyDown
        If e.KeyCode = Keys.Up Then e.Handled = True : c31.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then e.Handled = True : t11.Focus()
    End Sub

    Private Sub t11_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles t11.KeyDown
        If e.KeyCode = Keys.Up Then c11.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton9.Select()
        End If
    End Sub

    ''' <summary>The date as typed digits shows as yyyy/mm/dd, as the other date boxes do.</summary>
    Private Sub t11_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles t11.TextChanged
        t11.Text = Format(Val(Replace(t11.Text, "/", "")), "####/##/##")
        t11.SelectionStart = Len(t11.Text)
    End Sub
End Class
