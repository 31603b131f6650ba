' Handles toolbar and list-box events for the form. One button opens the Form_TestAsnadBaDaryaft1
' dialog. Another passes the grid of the selected tab to ClsFunction.ExportToExcelKoli. Text
' changes in two list boxes are copied into the two TextBoxX fields.
Imports System.Data.OleDb
Imports System.data.SqlClient
Imports System.Object
Imports Janus.Windows.EditControls
Imports System.Math
Imports System.Convert
Imports System.Data
Imports Janus.Windows.GridEX


Partial Public Class Form_Kh_Daftar_As_Daryaftani
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBoxX1 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents TextBoxX2 As DevComponents.DotNetBar.Controls.TextBoxX


    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)

    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ' ShowDialog opens the dialog modally, so this handler waits until the dialog is closed.
        Form_TestAsnadBaDaryaft1.ShowDialog()

    End Sub

    Private Sub ListBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox7.TextChanged
        Try
            ' Any exception here is caught and ignored, so on failure TextBoxX2 keeps its previous
            ' text.
            TextBoxX2.Text = ListBox7.Text
        Catch ex As Exception
        End Try

    End Sub

    Private Sub ListBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.TextChanged
        Try
            TextBoxX1.Text = ListBox3.Text
        Catch ex As Exception

        End Try
    End Sub


    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Tab index 0 exports DataGridView1. Every other tab index exports DataGridView11.
        If TabControl1.SelectedTabIndex = 0 Then

            ' A grid with zero rows ends the handler, and nothing is exported.
            If (DataGridView1.RowCount < 1) Then Exit Sub

            Dim dt As DataTable = New DataTable()
            ClsFunction.ExportToExcelKoli(DataGridView1, "")


        Else
            If (DataGridView11.RowCount < 1) Then Exit Sub

            Dim dt As DataTable = New DataTable()
            ClsFunction.ExportToExcelKoli(DataGridView11, "")
        End If

    End Sub


End Class
