' Shows an information dialog. On load, the version from modPublic is written into LabelX4.
' Several controls close the form, the link label opens its own text through the operating system,
' and a toolbar button shows the update-list form modally.
Option Compare Text
Public Class Frm_darbare

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Me.Close()
    End Sub

    Private Sub PanelEx1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PanelEx1.Click

    End Sub

    Private Sub PanelEx1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PanelEx1.MouseClick

    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Frm_darbare_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The label text joins a fixed prefix, modPublic.Version and a fixed suffix, and is set
        ' again on each load.
        LabelX4.Text = "ورژن نرم افزار : " & modPublic.Version & " - 1403/02/19"
    End Sub

    Private Sub LabelX9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelX9.Click

    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    Private Sub LinkLabel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LinkLabel1.Click
        ' The label's visible text goes straight to Process.Start, so it must be something the
        ' operating system can open. This form stays open afterward.
        System.Diagnostics.Process.Start(LinkLabel1.Text)
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ' ShowDialog blocks until the update-list form closes. My.Forms supplies that form's
        ' default instance.
        My.Forms.Frm_ListUpdate1.ShowDialog()

    End Sub
End Class
