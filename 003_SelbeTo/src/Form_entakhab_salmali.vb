''' <summary>
''' Chooses the fiscal year the reports cover (set_data.id_salmali, a sal_mali code), as the main
''' window's status bar shows it; double click or Enter takes the year.
''' </summary>
Public Class Form_entakhab_salmali
    Inherits System.Windows.Forms.Form

    Friend WithEvents DataGridView1 As New DataGridView

    Public Sub New()
        Text = "انتخاب سال مالی"
        RightToLeft = RightToLeft.Yes
        StartPosition = FormStartPosition.CenterScreen
        KeyPreview = True
        ClientSize = New Size(360, 300)
        DataGridView1.Dock = DockStyle.Fill
        DataGridView1.ReadOnly = True
        DataGridView1.AllowUserToAddRows = False
        DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DataGridView1.MultiSelect = False
        DataGridView1.RowHeadersVisible = False
        Controls.Add(DataGridView1)
    End Sub

    Private Sub Form_entakhab_salmali_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        DataGridView1.DataSource = objDbfunctions.FunQry(" select distinct code as [کد], shoro as [شروع], payan as [پایان] from sal_mali order by code ", ClsFunction.DataType.DataTable)
    End Sub

    Private Sub Pick()
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        set_data.id_salmali = DataGridView1.CurrentRow.Cells(0).Value.ToString.Trim
        Frm_main.ToolStripStatusLabel19.Text = "سال مالی :" & set_data.id_salmali
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Pick()
    End Sub

    Private Sub Form_entakhab_salmali_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            Pick()
        End If
    End Sub
End Class
