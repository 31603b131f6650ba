''' <summary>
''' Buttons on this form open selection dialogs: each handler sets the dialog's caption and its
''' OfficeFormAdorner1 application name, then opens it modally. The dialogs are reached through
''' their default form instances rather than new objects, and the calling handler waits until the
''' dialog closes.
''' </summary>
Public Class Frm_RepT_Eslahi
    Dim table As New DataTable
    Private Sub BtnHesabDeh_Click(sender As Object, e As EventArgs)
        Frm_EntakhabGozareshOstan.Text = "انتخاب استان"
        ' Noe is set only for this dialog, and it is set before the dialog is shown so that it is
        ' in place when the dialog opens.
        Frm_EntakhabGozareshOstan.Noe = "Ostan"
        Frm_EntakhabGozareshOstan.OfficeFormAdorner1.ApplicationName = "                                  انتخاب استان"
        ' ShowDialog blocks until the dialog closes, so every property must be set before this
        ' call.
        Frm_EntakhabGozareshOstan.ShowDialog()
    End Sub
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshSharstan.Text = "انتخاب شهرستان"
        Frm_EntakhabGozareshSharstan.OfficeFormAdorner1.ApplicationName = "                                  انتخاب شهرستان"
        Frm_EntakhabGozareshSharstan.ShowDialog()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshBakhsh1.Text = "انتخاب بخش"
        Frm_EntakhabGozareshBakhsh1.OfficeFormAdorner1.ApplicationName = "                                  انتخاب بخش"
        Frm_EntakhabGozareshBakhsh1.ShowDialog()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshDehstan.Text = "انتخاب دهستان"
        ' The leading spaces are passed into ApplicationName unchanged; this dialog and the next
        ' use a longer run of spaces than the others.
        Frm_EntakhabGozareshDehstan.OfficeFormAdorner1.ApplicationName = "                                                  انتخاب دهستان"
        Frm_EntakhabGozareshDehstan.ShowDialog()
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshDehyari1.Text = "انتخاب دهیاری"
        Frm_EntakhabGozareshDehyari1.OfficeFormAdorner1.ApplicationName = "                                                  انتخاب دهیاری"
        Frm_EntakhabGozareshDehyari1.ShowDialog()
    End Sub

    ''' <summary>
    ''' This is the only handler here with a Handles clause, and it closes this form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabHesab.ShowDialog()
    End Sub

    Private Sub LabelX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
