' Handles a button click on this form by setting a value on SplashScreen1 and showing it as a
' modal dialog.
Imports calriro.Utils
Imports System.Data.OleDb
Imports System.Threading.Thread
Imports System.ComponentModel.BackgroundWorker
Imports Microsoft.Office.Interop.Excel
Imports bravara.ConvertC
Partial Public Class Form_shomaregozari_asnad1
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Assigned before ShowDialog, so the value 14 is already in place while the dialog runs.
        SplashScreen1.noe = 14
        ' ShowDialog blocks this handler until SplashScreen1 closes.
        SplashScreen1.ShowDialog()
    End Sub

End Class
