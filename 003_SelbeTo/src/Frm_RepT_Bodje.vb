' Opens selection dialogs for a report form. Each button handler sets the window text and the
' adorner's application caption on a shared default instance of a selection form, then shows it
' modally. ShowDialog blocks the handler until that dialog closes. Values written here stay on the
' default instance between openings. The toolbar button closes this form.
Imports DevComponents.DotNetBar.Controls
Public Class Frm_RepT_Bodje
    Dim table As New DataTable()
    Private Sub BtnHesabDeh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Frm_EntakhabGozareshOstan.Text = "انتخاب استان"
        ' Only the province dialog also receives Noe, set before ShowDialog so the value is
        ' already in place when the dialog opens.
        Frm_EntakhabGozareshOstan.Noe = "Ostan"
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
    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike the other handlers, this one opens the account selection dialog without setting
        ' its captions first.
        Frm_EntakhabHesab.ShowDialog()
    End Sub
    Private Sub LabelX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
