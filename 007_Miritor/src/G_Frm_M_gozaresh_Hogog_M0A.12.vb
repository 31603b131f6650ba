' A toolbar button sets SplashScreen1's noe to 1, shows it modally, then disposes it.
Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form


    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' Set before ShowDialog, so the value is already in place while the dialog is open.
        SplashScreen1.noe = 1
        SplashScreen1.ShowDialog()
        SplashScreen1.Dispose()
    End Sub

End Class
