' Handlers of Form_entegal_anbar_r1 that nothing joined.
Partial Public Class Form_entegal_anbar_r1
    ''' <summary>راهنما: the program's help, as the main window's help item opens it (no page of this
    ''' window's own is named anywhere); a missing help program shows nothing.</summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Process.Start(Form_voroda.directory & "\help\Page266.exe")
        Catch ex As Exception
        End Try
    End Sub
End Class
