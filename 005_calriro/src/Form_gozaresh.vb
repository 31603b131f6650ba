''' <summary>
''' The report viewer every print job shows: the caller sets CrystalReportViewer1.ReportSource to a
''' report with its data and parameters and opens the form; PrintReport prints it.
''' </summary>
Public Class Form_gozaresh
    Inherits System.Windows.Forms.Form

    Friend WithEvents CrystalReportViewer1 As CrystalDecisions.Windows.Forms.CrystalReportViewer

    Public Sub New()
        CrystalReportViewer1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        CrystalReportViewer1.Dock = DockStyle.Fill
        CrystalReportViewer1.Name = "CrystalReportViewer1"
        Controls.Add(CrystalReportViewer1)
        ClientSize = New Size(900, 650)
        Name = "Form_gozaresh"
        Text = "گزارش"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        WindowState = FormWindowState.Maximized
    End Sub
End Class
