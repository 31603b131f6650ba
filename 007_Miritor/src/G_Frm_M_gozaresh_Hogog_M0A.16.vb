' A click on one toolbar button of this form runs its print routine.
Imports Fensaro
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class G_Frm_M_gozaresh_Hogog_M0A
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' Each click calls print directly, without checking any form state first.
        print()
    End Sub


End Class
