''' <summary>Close buttons of the sub-group definitions that had no handler (shared/unhandled-events.md).</summary>
Partial Public Class Form_tarif_hasab_Vabaste

    ''' <summary>"بازگشت - Esc", and Button1, the form's CancelButton (Esc).</summary>
    Private Sub CloseButtons_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button1.Click
        Me.Close()
    End Sub
End Class
