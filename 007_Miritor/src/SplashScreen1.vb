''' <summary>
''' The payroll's "please wait" window: it runs the long job that noe names on the window that
''' asked for it, then closes. 1 calculate the salary list shown (M0A, M1, M21, M3 or the stored
''' results), 3 calculate the monthly input, 4 load the monthly input, 5 load the payroll voucher,
''' 6 post the voucher for every village council, 7/34 decrees to Excel (formats 1 and 2),
''' 8 select every payment row, 33 import the monthly input from Excel.
''' </summary>
Public Class SplashScreen1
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

    Private Sub SplashScreen1_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Dim job As Integer = noe
        Try
            Select Case job
                Case 1
                    If My.Forms.G_Frm_M_gozaresh_Hogog_M0A.Visible Then
                        My.Forms.G_Frm_M_gozaresh_Hogog_M0A.MohasebeHohog()
                    ElseIf My.Forms.G_Frm_M_gozaresh_Hogog_M1.Visible Then
                        My.Forms.G_Frm_M_gozaresh_Hogog_M1.lode()
                    ElseIf My.Forms.G_Frm_M_gozaresh_Hogog_M21.Visible Then
                        My.Forms.G_Frm_M_gozaresh_Hogog_M21.lode()
                    ElseIf My.Forms.G_Frm_M_gozaresh_Hogog_M3.Visible Then
                        My.Forms.G_Frm_M_gozaresh_Hogog_M3.lode()
                    ElseIf My.Forms.Frm_M_gozaresh_Hogog_MKol.Visible Then
                        My.Forms.Frm_M_gozaresh_Hogog_MKol.frm_lode()
                    End If
                Case 3
                    My.Forms.F_Frm_Ev_Etelaate_Mahane2.sabt()
                Case 4
                    My.Forms.F_Frm_Ev_Etelaate_Mahane2.load_data()
                Case 5
                    My.Forms.M_Frm_As_Asnad_Riz.db_show()
                Case 6
                    My.Forms.M_Frm_As_Asnad_Riz.sabtk()
                Case 7
                    My.Forms.F_Frm_Ev_Ahkam.ErsalExcl()
                Case 8
                    My.Forms.M_Frm_As_Pardakht_Hogog_Per1A.ClikAll()
                Case 33
                    My.Forms.F_Frm_Ev_Etelaate_Mahane2.ImportExcellData()
                Case 34
                    My.Forms.F_Frm_Ev_Ahkam.ErsalExcl2()
            End Select
        Finally
            noe = 0
            Close()
        End Try
    End Sub
End Class
