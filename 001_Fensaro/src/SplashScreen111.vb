''' <summary>
''' The "please wait" window that runs a long database job while it shows, then closes: noe 1 a
''' full backup of the company databases (Frm_main.Bakup), 2 a differential one (BakupD), 3 the
''' restore chosen in Frm_Restore (Restor), 4 brings the newly chosen company's database up to
''' date (Frm_vorod.SetDatabase). With noe 0 it is only shown (at Opacity 0) to hold text in t_d.
''' </summary>
Public Class SplashScreen111
    Inherits System.Windows.Forms.Form

    Public noe As Integer
    Friend WithEvents t_d As New TextBox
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
        t_d.Visible = False
        Controls.Add(t_d)
        Controls.Add(Label1)
    End Sub

    Private Sub SplashScreen111_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        If noe = 0 Then Exit Sub
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Try
            Select Case noe
                Case 1 : Frm_main.Bakup()
                Case 2 : Frm_main.BakupD()
                Case 3 : Frm_Restore.Restor()
                Case 4 : Frm_vorod.SetDatabase()
            End Select
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Cursor = Cursors.Default
        noe = 0
        ' Closed once Shown has returned: under Mono a window that closes itself inside its Shown
        ' hangs on its next ShowDialog.
        BeginInvoke(New MethodInvoker(AddressOf Close))
    End Sub
End Class
