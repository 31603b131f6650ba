' Closes the budget report form from a toolbar button or Escape, and starts print() from F6 or F7,
' each key first setting noe_print to its own value.
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Partial Public Class Form_Budget_Rep
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Form_Budget_Rep_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' F6 and F7 differ only in the noe_print value they assign before calling print().
        If e.KeyCode = Keys.F6 Then
            noe_print = "m"
            print()
        End If
        If e.KeyCode = Keys.F7 Then
            noe_print = "n"
            print()
        End If
    End Sub
End Class
