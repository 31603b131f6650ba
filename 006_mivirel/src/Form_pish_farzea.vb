Imports System.Data.SqlClient

''' <summary>
''' The year's default accounts (مقادیر پیش فرض, table pish_farz): each row's ledger account (code1,
''' cell 2) and the sub-account chosen under it (code2, cell 3). F1 on a row's sub-account opens the
''' sub-account list of its ledger (Form_entakhab_moein, which writes cell 3); a sub-account typed
''' or chosen is stored at once.
''' </summary>
Public Class Form_pish_farzea
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView2 As New DataGridView With {.Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False}

    Public Sub New()
        Controls.Add(DataGridView2)
        Name = "Form_pish_farzea"
        Text = "مقادیر پیش فرض"
        ClientSize = New Size(800, 500)
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
    End Sub

    Private Sub Form_pish_farzea_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim da As New SqlDataAdapter("SELECT r,name_h,code1,code2 FROM pish_farz where salmali=@salmali order by r", Form_voroda.con)
        da.SelectCommand.Parameters.AddWithValue("@salmali", Val(codesalmali))
        Dim dt As New DataTable
        da.Fill(dt)
        DataGridView2.DataSource = dt
        For c As Integer = 0 To 2
            DataGridView2.Columns(c).ReadOnly = True
        Next
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.F1 And DataGridView2.CurrentRow IsNot Nothing Then Form_entakhab_moein.ShowDialog()
    End Sub

    Private Sub DataGridView2_CellValueChanged(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView2.CellValueChanged
        If e.ColumnIndex <> 3 Or e.RowIndex < 0 Then Exit Sub
        Dim cmd As New SqlCommand(" update pish_farz set code2=@code2 where salmali=@salmali and r=@r", Form_voroda.con)
        cmd.Parameters.AddWithValue("@code2", Trim(DataGridView2.Rows(e.RowIndex).Cells(3).Value & ""))
        cmd.Parameters.AddWithValue("@salmali", Val(codesalmali))
        cmd.Parameters.AddWithValue("@r", Val(DataGridView2.Rows(e.RowIndex).Cells(0).Value & ""))
        cmd.ExecuteNonQuery()
    End Sub
End Class
