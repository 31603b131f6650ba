Option Compare Text

' The fiscal-year window's own events, joined as its twin in Miritor joins them: the list and the
' next year's code and dates when it shows, the toolbar's New, Delete, Return and Select with their
' keys, and the grid (the year under the cursor fills the boxes; a double click selects it).
Partial Public Class Form_salmali
    Inherits System.Windows.Forms.Form

    Private Sub Form_salmali_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        new1()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        new1()
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        del()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        entakhab()
    End Sub

    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' TextBoxX1_TextChanged reads the rest of the year from its code.
        TextBoxX1.Text = Trim(DataGridView1.Rows(e.RowIndex).Cells(0).Value & "")
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub Form_salmali_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then new1()
        If e.KeyCode = Keys.F4 Then SaveToolStripButton_Click(sender, e)
        If e.KeyCode = Keys.F5 Then del()
        If e.KeyCode = Keys.F12 Then entakhab()
    End Sub
End Class
