''' <summary>
''' Form whose buttons open selection dialogs modally through their default instances. Most handlers
''' first write the dialog's window Text and the ApplicationName of its OfficeFormAdorner1, then
''' call ShowDialog, which blocks until that dialog closes. Apart from Noe, no data is handed to the
''' dialogs. The toolbar button closes this form.
''' </summary>
Public Class Frm_RepT_Tafrig
    Private Sub BtnHesabDeh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshOstan.Text = "انتخاب استان"
        ' Noe is written only here, before ShowDialog, so the value is already in place while the
        ' dialog is open. The other dialogs get no such value.
        Frm_EntakhabGozareshOstan.Noe = "Ostan"
        ' The leading spaces are part of the assigned value, so they go into ApplicationName
        ' exactly as written.
        Frm_EntakhabGozareshOstan.OfficeFormAdorner1.ApplicationName = "                                  انتخاب استان"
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
        ' This caption has more leading spaces than the province, county and district ones.
        Frm_EntakhabGozareshDehstan.OfficeFormAdorner1.ApplicationName = "                                                  انتخاب دهستان"
        Frm_EntakhabGozareshDehstan.ShowDialog()
    End Sub
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshDehyari1.Text = "انتخاب دهیاری"
        Frm_EntakhabGozareshDehyari1.OfficeFormAdorner1.ApplicationName = "                                                  انتخاب دهیاری"
        Frm_EntakhabGozareshDehyari1.ShowDialog()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Dim table As New DataTable
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Frm_EntakhabHesab is shown as it is, with no caption or ApplicationName set first.
        Frm_EntakhabHesab.ShowDialog()
    End Sub

    Private Sub LabelX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
End Class
