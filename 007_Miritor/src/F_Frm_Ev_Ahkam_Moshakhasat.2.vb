' Four toolbar buttons each open another form as a modal dialog through its default instance and
' dispose it when closed, and a fifth button closes this form.
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports System.Math
Imports DevComponents.DotNetBar.Controls
Imports DevComponents.DotNetBar
Imports Janus.Windows.CalendarCombo
Partial Public Class F_Frm_Ev_Ahkam_Moshakhasat
    Inherits System.Windows.Forms.Form

    Private Sub ButtonX5_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        ' ShowDialog blocks this handler until the user closes the dialog.
        F_Frm_Ev_Anvae_Hokm.ShowDialog()
        ' Disposing the default instance makes the next click build a new form instance.
        F_Frm_Ev_Anvae_Hokm.Dispose()
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        B_Frm_Poste_sazemani.ShowDialog()
        B_Frm_Poste_sazemani.Dispose()
    End Sub

    Private Sub ButtonX2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        B_Frm_Mahal.ShowDialog()
        B_Frm_Mahal.Dispose()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        B_Frm_Mashagel.ShowDialog()
        B_Frm_Mashagel.Dispose()
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Close only this form.
        Me.Close()
    End Sub
End Class
