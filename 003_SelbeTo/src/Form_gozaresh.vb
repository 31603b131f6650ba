''' <summary>The window the reports are shown in (CrystalReportViewer1 shows the report it is given).</summary>
Public Class Form_gozaresh
    Inherits System.Windows.Forms.Form

    Friend WithEvents CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Text = "گزارش"
        RightToLeft = RightToLeft.Yes
        WindowState = FormWindowState.Maximized
        KeyPreview = True
        CrystalReportViewer1.Dock = DockStyle.Fill
        Controls.Add(CrystalReportViewer1)
    End Sub

    Private Sub Form_gozaresh_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
