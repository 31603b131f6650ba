Imports CrystalDecisions.Windows.Forms

''' <summary>The report preview: the report a form sets as CrystalReportViewer1.ReportSource.</summary>
Public Class Form_gozaresh
    Inherits System.Windows.Forms.Form

    Friend WithEvents CrystalReportViewer1 As CrystalReportViewer

    Public Sub New()
        CrystalReportViewer1 = New CrystalReportViewer With {.Dock = DockStyle.Fill}
        Controls.Add(CrystalReportViewer1)
        Text = "گزارش"
        RightToLeft = RightToLeft.Yes
        WindowState = FormWindowState.Maximized
        KeyPreview = True
    End Sub

    Private Sub Form_gozaresh_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub
End Class
