' Forwards toolbar and menu clicks on this form to other handlers, so a toolbar button and a menu
' item can run the same code.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Calls the menu item's handler with Nothing for both sender and e, so that handler must not
    ''' depend on either argument.
    ''' </summary>
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ناظرToolStripMenuItem_Click(Nothing, Nothing)
    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

    End Sub

    Private Sub فرمت1ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles فرمت1ToolStripMenuItem.Click
        print(0)
    End Sub
End Class
