' Reloads the grid through data_show(False, 0) when the form is shown and on each header click,
' and opens Form_sanad_ha1a modally for the selected row by swapping id_salmali to that row's
' column-12 value.
Partial Public Class Form_yafte_sanad_kol
    Inherits System.Windows.Forms.Form

    Private Sub Form_yafte_sanad_kol_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        data_show(False, 0)
    End Sub

    Private Sub DataGridView1_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.ColumnHeaderMouseClick
        data_show(False, 0)
    End Sub

    Private Sub نمایشToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles نمایشToolStripMenuItem.Click
        If Not Form_sanad_ha1a.Visible And DataGridView1.Rows.Count > 0 Then
            Try
                Dim k As Integer = 0
                k = id_salmali
                ' Val turns text without a leading number into 0, so such a cell yields 0.
                id_salmali = CInt(Val(DataGridView1.CurrentRow.Cells(12).Value.ToString))
                Form_sanad_ha1a.ShowDialog()
                ' Restored only after the modal dialog closes.
                id_salmali = k
            Catch ex As Exception
            End Try
        End If
    End Sub
End Class
