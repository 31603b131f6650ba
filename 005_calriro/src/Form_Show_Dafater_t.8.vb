' Sends both the print toolbar button and the F6 key to the same print call, with the same
' arguments.
Partial Public Class Form_Show_Dafater_t
    Inherits System.Windows.Forms.Form

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print(False, False, "")
    End Sub

    ''' <summary>
    ''' One handler takes KeyUp from the grid, the navigator and ButtonX1, so F6 prints from
    ''' whichever of them has focus.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, BindingNavigator1.KeyUp, ButtonX1.KeyUp
        If e.KeyCode = Keys.F6 Then
            print(False, False, "")
        End If
    End Sub

End Class
