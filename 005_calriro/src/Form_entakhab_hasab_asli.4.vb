' Routes several user actions (cell or row double-click, Enter in the grid, F12 in the navigator,
' a toolbar button) to entakab, and opens Form_tarif_hasab modally before calling db_goroh_show. A
' checkbox copies its state into column 11 of every grid row.
Partial Public Class Form_entakhab_hasab_asli
    Inherits System.Windows.Forms.Form

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        entakab()
    End Sub
    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F12 Then : entakab() : End If

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        entakab()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' ShowDialog blocks, so db_goroh_show runs only after the dialog closes.
        Form_tarif_hasab.ShowDialog()
        db_goroh_show()
    End Sub

    Private Sub CheckBoxX1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If DataGridView1.RowCount > 0 Then
                For i As Integer = 0 To DataGridView1.RowCount - 1
                    ' Setting Row makes row i current, and SetValue then writes to that row; with
                    ' three rows, indexes 0, 1 and 2 each get the checkbox value.
                    DataGridView1.Row = i
                    DataGridView1.SetValue(11, CheckBoxX1.Checked)
                Next
                ' Any exception in the loop or here is swallowed, so rows already set keep the new
                ' value.
                DataGridView1.RootTable.SortKeys.Clear()
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Enter Then
            Try
                ' Errors from entakab are ignored here, unlike the cell double-click, F12 and
                ' toolbar paths.
                entakab()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub DataGridView1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs)
        Try
            entakab()
        Catch ex As Exception

        End Try
    End Sub


End Class
