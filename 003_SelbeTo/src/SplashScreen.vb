''' <summary>
''' "Please wait" while a long fill runs: noe picks the job (4 all accounts chosen, 5 the trial
''' balance tables, 11/13/12 the monthly performance tables); the form closes when it is done.
''' </summary>
Public Class SplashScreen
    Inherits System.Windows.Forms.Form

    Public noe As Integer

    Public Sub New()
        Dim l As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter, .Text = "لطفا منتظر بمانید ..."}
        Controls.Add(l)
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        Size = New Size(300, 80)
        RightToLeft = RightToLeft.Yes
    End Sub

    Private Sub SplashScreen_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Application.DoEvents()
        Try
            Select Case noe
                Case 4 : Frm_EntakhabHesab.EntakhabHameHesab()
                Case 5 : Frm_GozareshTajmi.reset_table()
                Case 11 : Frm_GozareshTajmi.PrintAmalgarMahaneShow()
                Case 12 : Frm_GozareshTajmi.PrintAmalgarMahane3Show()
                Case 13 : Frm_GozareshTajmi.PrintAmalgarMahaneShow2()
            End Select
        Finally
            Close()
        End Try
    End Sub
End Class
