''' <summary>
''' The "please wait" window that fills report data while it shows, then closes: noe 4 picks every
''' account (Frm_EntakhabHesab.EntakhabHameHesab), 5 rebuilds the budget tables
''' (Frm_GozareshTajmi.reset_table), 11, 12 and 13 fill the monthly performance reports
''' (PrintAmalgarMahaneShow, PrintAmalgarMahane3Show, PrintAmalgarMahaneShow2).
''' </summary>
Public Class SplashScreen
    Inherits System.Windows.Forms.Form

    Public noe As Integer
    Friend WithEvents Label1 As New Label

    Public Sub New()
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        RightToLeft = RightToLeft.Yes
        ClientSize = New Size(320, 80)
        Label1.Dock = DockStyle.Fill
        Label1.TextAlign = ContentAlignment.MiddleCenter
        Label1.Text = "لطفا صبر کنید ..."
        Controls.Add(Label1)
    End Sub

    ' Shown is raised only the first time a form shows; the reports show this one window each time.
    Private Sub SplashScreen_VisibleChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.VisibleChanged
        If Visible AndAlso noe <> 0 Then BeginInvoke(New MethodInvoker(AddressOf Fill))
    End Sub

    Private Sub Fill()
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Try
            Select Case noe
                Case 4 : Frm_EntakhabHesab.EntakhabHameHesab()
                Case 5 : Frm_GozareshTajmi.reset_table()
                Case 11 : Frm_GozareshTajmi.PrintAmalgarMahaneShow()
                Case 12 : Frm_GozareshTajmi.PrintAmalgarMahane3Show()
                Case 13 : Frm_GozareshTajmi.PrintAmalgarMahaneShow2()
            End Select
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        Cursor = Cursors.Default
        noe = 0
        Close()
    End Sub
End Class
