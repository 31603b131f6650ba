''' <summary>
''' Gives keyboard navigation through a chain of eight controls: Enter or Down moves focus forward
''' from t1 to t8, and Up moves it back one step. When the form first appears, the chain starts at
''' t1. From t8, Enter or Down leaves the chain for the close button on BindingNavigator4, so one
''' more Enter can close the form. Escape, handled at form level, closes the form by the same
''' Me.Close call as that button.
''' </summary>
Public Class Frm_EP_Address
    Private Sub CloseToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripButton.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' t1 is the head of the chain, so only forward keys are handled and Up leaves focus where it
    ''' is.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t2.Focus()
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t3.Focus()
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then t2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t4.Focus()
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then t3.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t5.Focus()
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then t4.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t6.Focus()
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then t5.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t7.Focus()
    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then t6.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t8.Focus()
    End Sub

    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Marks the key as consumed before focus moves back to t7.
            e.Handled = True
            t7.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            e.Handled = True
            ' The navigator is made the active control first, so the Select on its button lands in
            ' a ToolStrip that already holds focus.
            Me.ActiveControl = BindingNavigator4
            CloseToolStripButton.Select()
        End If
    End Sub

    Private Sub Frm_EP_Address_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Shown is raised once, on first display, so every opening of the form begins at t1.
    ''' </summary>
    Private Sub Frm_EP_Address_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        t1.Focus()
    End Sub
End Class
