' Wires three menu items to the form's print routines; each click handler ignores its sender and
' event arguments and just calls one routine.
Partial Public Class F_Frm_Ev_Ahkam
    Inherits Form

    Private Sub کارکنانآتشنشانیToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles کارکنانآتشنشانیToolStripMenuItem.Click
        printAtash()
    End Sub

    Private Sub کارکناندهیاریفرمت2ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles کارکناندهیاریفرمت2ToolStripMenuItem.Click
        printAtash2()
    End Sub

    Private Sub فرمتدهیارومسئولمالی2ToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles فرمتدهیارومسئولمالی2ToolStripMenuItem.Click
        ' Only this handler passes an argument, the fixed value 1, to print2.
        print2(1)
    End Sub

End Class
