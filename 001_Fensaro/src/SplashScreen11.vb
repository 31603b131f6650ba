''' <summary>
''' The "please wait" window of the uploads to the central servers: noe 10 sends the
''' municipality's accounts and payroll (Frm_vorod.ErsalKol2FensaroSh, ErsalKol2FensaroHogogSh);
''' 5 and 6 send the village's data (Frm_main.ErsalKol). Closes when done.
''' </summary>
Public Class SplashScreen11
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
        Label1.Text = "در حال ارسال اطلاعات ..."
        Controls.Add(Label1)
    End Sub

    Private Sub SplashScreen11_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Select Case noe
            Case 10
                Frm_vorod.ErsalKol2FensaroSh()
                Try
                    Frm_vorod.ErsalKol2FensaroHogogSh()
                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try
            Case 5, 6
                Frm_main.ErsalKol("")
        End Select
        Cursor = Cursors.Default
        noe = 0
        ' Closed once Shown has returned: under Mono a window that closes itself inside its Shown
        ' hangs on its next ShowDialog.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub
End Class
