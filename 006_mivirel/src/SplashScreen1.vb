''' <summary>
''' The "please wait" window that runs a long job while it shows, then closes: noe 1 lists the
''' temporary accounts that closing the year books (Form_bastan_hasab_a.bar; the form then reads
''' sum_bad1), 3 values the stock before the stock report is built (Form_gozaresh_Anbardaria's
''' new1 and hasab, as the year closing runs them). Noe 2, asked for after Form_sabt_sanada writes
''' an opening voucher, names no routine the code holds (Form_sanad_aftatahe_a is only a stand-in
''' here), so the window just shows and closes. The job starts from Load, which comes with every
''' ShowDialog (under Mono a window that closes itself inside its Shown hangs on its next ShowDialog).
''' </summary>
Public Class SplashScreen1
    Inherits System.Windows.Forms.Form

    Public noe As Integer
    Friend WithEvents Label1 As New Label

    Public Sub New()
        Name = "SplashScreen1"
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

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        BeginInvoke(New MethodInvoker(AddressOf RunJob))
    End Sub

    Private Sub RunJob()
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Try
            Select Case noe
                Case 1
                    My.Forms.Form_bastan_hasab_a.bar()
                Case 3
                    My.Forms.Form_gozaresh_Anbardaria.new1()
                    My.Forms.Form_gozaresh_Anbardaria.hasab()
            End Select
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        Cursor = Cursors.Default
        noe = 0
        Close()
    End Sub
End Class
