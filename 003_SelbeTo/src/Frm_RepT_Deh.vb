''' <summary>
''' Opens selection dialogs modally through their Visual Basic default form instances, and closes
''' itself from a toolbar button. Five handlers set the target dialog's title and its
''' OfficeFormAdorner1 caption before calling ShowDialog, so the text is in place when the dialog
''' appears. The handler for Frm_EntakhabHesab opens it without changing any text.
''' </summary>
Public Class Frm_RepT_Deh

#Region "Declare"
    Dim table As New DataTable
#End Region

#Region "Click Buttonx"
    Private Sub BtnHesabDeh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Frm_EntakhabGozareshOstan.Text = "انتخاب استان"
        ' Noe is set only for this dialog, and before ShowDialog, so it already holds "Ostan"
        ' while the dialog is shown.
        Frm_EntakhabGozareshOstan.Noe = "Ostan"
        ' The caption repeats the title padded with leading spaces; the padding differs between
        ' dialogs, so keep it when editing the text.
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
#End Region

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' No title or caption is set first, so the dialog keeps whatever text it already has.
        Frm_EntakhabHesab.ShowDialog()
    End Sub

    Private Sub LabelX11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


End Class
