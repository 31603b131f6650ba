' Toolbar handlers: one button runs delete, the New button resets the entry form, filling year and
' month from the MiladiToShamsi.tabdil string for dRemoteDate.
Imports calriro
Imports fensaro
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        delete()
    End Sub
    Private Sub reset()
        ' Reset is skipped entirely while the New button is disabled.
        If NewToolStripButton.Enabled = False Then Exit Sub

        Me.Combobox_fensaro1.SelectedIndex = 0
        NoeMohasebe = ""
        t6.Clear()
        t7.Clear()
        t1.Clear()
        t1.Focus()
        t3.Text = Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4)
        ' Characters 6–7 become a zero-based month index, e.g. "05" gives 5 − 1 = 4.
        c1.SelectedIndex = CInt(Val(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)) - 1)
        c2.SelectedIndex = 4
        set_sabt()
        Me.CheckBox1.Checked = True
    End Sub
    Private Sub ToolStripButton15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

End Class
