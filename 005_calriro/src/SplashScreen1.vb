''' <summary>
''' The "please wait" window: while it shows it runs the long job that noe names on the form that
''' asked for it (its default instance), then closes. 7 copies the chosen villages out of the
''' restored backup (Form_TaviezDeh), 9 sends the vouchers (Form_ٍErsal), 11/13/33 import a
''' budget workbook (approved revenue, approved current expenses, proposed revenue), 14/17
''' renumber vouchers/bills by date, 18 restores a backup (Frm_Restore), 21/23 ledgers to Excel,
''' 15/28 the monthly statistics of the period / of a date range, 31/32 direct print of the
''' receipts list with or without letterhead, 69 vouchers from a workbook (Form_sanad_ha1a).
''' 70-72 have no job routine in their form and only show the window.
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

    Private Sub SplashScreen1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Try
            Select Case noe
                Case 7 : Form_TaviezDeh.ImportData()
                Case 9 : Form_ٍErsal.ErsalKol2()
                Case 11 : Form_Budget_Mosavab_Daramad1.ImportExcellData()
                Case 13
                    If Form_Budget_Mosavab_Hazine_Jari99.Visible Then
                        Form_Budget_Mosavab_Hazine_Jari99.ImportExcellData()
                    Else
                        Form_Budget_Mosavab_Hazine_Jari.ImportExcellData()
                    End If
                Case 14 : Form_shomaregozari_asnad1.ShomreDate()
                Case 15 : Form_Amare_Mahane.print_asli()
                Case 17 : Form_shomaregozari_asnadSoratRiz.ShomreDate()
                Case 18 : Frm_Restore.Restor()
                Case 21 : Form_Daftare_Moen.ErsalExcil()
                Case 23 : Form_Daftare_Vabaste1.ErsalExcil()
                Case 28 : Form_Amare_Mahane.print_asli1()
                Case 31
                    If Form_Kh_DaryaftListA.Visible Then Form_Kh_DaryaftListA.chpBasarbargMostagim() Else Form_Kh_DaryaftList.chpBasarbargMostagim()
                Case 32
                    If Form_Kh_DaryaftListA.Visible Then Form_Kh_DaryaftListA.chpBedonsarbargMostagim() Else Form_Kh_DaryaftList.chpBedonsarbargMostagim()
                Case 33 : Form_Budget_Pishnahadi_Daramad99.ImportExcellData()
                Case 69 : Form_sanad_ha1a.InsertExcel()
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
