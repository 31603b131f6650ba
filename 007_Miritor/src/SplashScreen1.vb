''' <summary>
''' The payroll's "please wait" window: it runs the long job that noe names on the window that
''' asked for it, then closes. 1 calculate the salary list shown (M0A, M1, M21, M3 or MKol),
''' 3 calculate the monthly input, 4 load the monthly input, 5 load the payroll voucher (the
''' mission voucher when that kind is chosen), 6 post the voucher for every village council,
''' 7/34 decrees to Excel (formats 1 and 2), 8 select every payment row, 33 import the monthly
''' input from Excel. The job starts from Load, which comes with every ShowDialog, once the window
''' is up: under Mono a window that closes itself inside its Shown hangs on its next ShowDialog.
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

    Private Sub SplashScreen1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Run once the window shows, inside its own modal loop, from a timer: a delegate posted
        ' with BeginInvoke runs in another call context, where My.Forms holds new, unshown
        ' instances instead of the windows that asked.
        Dim start As New Timer With {.Interval = 1}
        AddHandler start.Tick, Sub(s, a)
                                   start.Dispose()
                                   RunJob()
                               End Sub
        start.Start()
    End Sub

    Private Sub RunJob()
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        ' Under Mono a modal window disables the others through their Enabled property, and the
        ' jobs test their window's buttons' Enabled first: the others are enabled while the job
        ' runs, as under Windows, where they are disabled natively only.
        Dim others As List(Of Form) = Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Me AndAlso Not f.Enabled).ToList()
        For Each f As Form In others
            f.Enabled = True
        Next
        Try
            Select Case noe
                Case 1 : CalculateSalaryList()
                Case 3 : My.Forms.F_Frm_Ev_Etelaate_Mahane2.sabt()
                Case 4 : My.Forms.F_Frm_Ev_Etelaate_Mahane2.load_data()
                Case 5
                    ' As sabtk loads each kind: the mission voucher (c1 item 2) has its own loader.
                    If My.Forms.M_Frm_As_Asnad_Riz.c1.SelectedIndex = 2 Then
                        My.Forms.M_Frm_As_Asnad_Riz.db_showmamoriyat()
                    Else
                        My.Forms.M_Frm_As_Asnad_Riz.db_show()
                    End If
                Case 6 : My.Forms.M_Frm_As_Asnad_Riz.sabtk()
                Case 7 : My.Forms.F_Frm_Ev_Ahkam.ErsalExcl()
                Case 8 : My.Forms.M_Frm_As_Pardakht_Hogog_Per1A.ClikAll()
                Case 33 : My.Forms.F_Frm_Ev_Etelaate_Mahane2.ImportExcellData()
                Case 34 : My.Forms.F_Frm_Ev_Ahkam.ErsalExcl2()
            End Select
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
        For Each f As Form In others
            If Not f.IsDisposed Then f.Enabled = False
        Next
        Cursor = Cursors.Default
        noe = 0
        Close()
    End Sub

    ''' <summary>
    ''' Each salary list asks for noe 1 from its "محاسبه" button. The list that asked is the one
    ''' opened last of those still shown: they open one over another as modal dialogs.
    ''' </summary>
    Private Sub CalculateSalaryList()
        For i As Integer = Application.OpenForms.Count - 1 To 0 Step -1
            Dim f As Form = Application.OpenForms(i)
            If f Is Me OrElse Not f.Visible Then Continue For
            If TypeOf f Is G_Frm_M_gozaresh_Hogog_M0A Then
                CType(f, G_Frm_M_gozaresh_Hogog_M0A).MohasebeHohog() : Exit Sub
            ElseIf TypeOf f Is G_Frm_M_gozaresh_Hogog_M1 Then
                CType(f, G_Frm_M_gozaresh_Hogog_M1).lode() : Exit Sub
            ElseIf TypeOf f Is G_Frm_M_gozaresh_Hogog_M21 Then
                CType(f, G_Frm_M_gozaresh_Hogog_M21).lode() : Exit Sub
            ElseIf TypeOf f Is G_Frm_M_gozaresh_Hogog_M3 Then
                CType(f, G_Frm_M_gozaresh_Hogog_M3).lode() : Exit Sub
            ElseIf TypeOf f Is Frm_M_gozaresh_Hogog_MKol Then
                ' lode refills the amounts of the rows the list already holds (frm_lode would add
                ' the staff rows a second time).
                CType(f, Frm_M_gozaresh_Hogog_MKol).lode() : Exit Sub
            End If
        Next
    End Sub
End Class
