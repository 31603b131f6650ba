''' <summary>The payroll's report window: shows the report the caller puts in CrystalReportViewer1.</summary>
Public Class Form_gozaresh
    Inherits System.Windows.Forms.Form

    Friend WithEvents CrystalReportViewer1 As New CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        Text = "گزارش"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        WindowState = FormWindowState.Maximized
        ClientSize = New Size(800, 600)
        CrystalReportViewer1.Dock = DockStyle.Fill
        Controls.Add(CrystalReportViewer1)
    End Sub
End Class
