' Gives the report form keyboard shortcuts: Escape closes it and F6 calls its print method.
Imports Microsoft.VisualBasic
Imports System
Imports System.Windows.Forms
Imports Bravara

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    Private Sub Form_M_Mohasebe_Hogog_M_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If (e.KeyCode = Keys.Escape) Then
            Me.Close()
        End If
        ' A second independent If works because a key event carries only one KeyCode, so at most
        ' one branch runs.
        If (e.KeyCode = Keys.F6) Then
            Me.print()
        End If

    End Sub


End Class
