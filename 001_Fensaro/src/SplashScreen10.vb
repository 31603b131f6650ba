''' <summary>
''' The "please wait" window of closing: with noe 1 it runs the closing backup
''' (Frm_main.BakClose), which closes the main window when it succeeds, then closes.
''' </summary>
Public Class SplashScreen10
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
        Label1.Text = "در حال تهیه نسخه پشتیبان ..."
        Controls.Add(Label1)
    End Sub

    Private Sub SplashScreen10_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Dim job As Integer = noe
        noe = 0
        If job = 1 Then Frm_main.BakClose()
        ' Closed once Shown has returned: under Mono a window that closes itself inside its Shown
        ' hangs on its next ShowDialog. Asked only after the job, as a close asked while the job's
        ' own windows (the settings BakClose opens with no backup path) are up is lost.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub
End Class
