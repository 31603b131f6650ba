Option Compare Text

Partial Public Class Form_tarif_hasab_Ertebat_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>"جدید - F2": reloads the open tab, as F2 does.</summary>
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>A link tick that was edited is saved as soon as its cell is left.</summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        sabt_1(e.RowIndex)
    End Sub
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit, DataGridView3.CellEndEdit, DataGridView4.CellEndEdit, DataGridView5.CellEndEdit
        sabt_2(e.RowIndex)
    End Sub

    ''' <summary>Leaving a tab saves the tick being edited there, as closing the form does.</summary>
    Private Sub TabControl1_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        If form_shown Then Exit Sub
        Form_tarif_hasab_Ertebat_Vabaste_FormClosing(sender, Nothing)
    End Sub

    ''' <summary>Enter in a level grid opens the next level for the current row, as a double-click does.</summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown, DataGridView2.KeyDown, DataGridView3.KeyDown, DataGridView4.KeyDown, DataGridView5.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.Handled = True
        If sender Is DataGridView1 Then DataGridView1_CellDoubleClick(sender, Nothing)
        If sender Is DataGridView2 Then DataGridView2_CellDoubleClick(sender, Nothing)
        If sender Is DataGridView3 Then DataGridView3_CellDoubleClick(sender, Nothing)
        If sender Is DataGridView4 Then DataGridView4_CellDoubleClick(sender, Nothing)
    End Sub

    ''' <summary>"انتخاب همه": ticks every row of the open tab (or clears them all when the first is ticked) and saves each.</summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim grids() As DataGridView = {DataGridView1, DataGridView2, DataGridView3, DataGridView4, DataGridView5}
        Dim tab As Integer = TabControl1.SelectedTabIndex
        If tab < 0 OrElse tab > 4 Then Exit Sub
        Dim grid As DataGridView = grids(tab)
        If grid.ReadOnly Or grid.Rows.Count < 1 Then Exit Sub
        grid.EndEdit()
        Dim tik As Boolean = True
        Try
            tik = Not CBool(grid.Rows(0).Cells(2).Value)
        Catch ex As Exception
        End Try
        biginedit = True
        For i As Integer = 0 To grid.Rows.Count - 1
            grid.Rows(i).Cells(2).Value = tik
            If tab = 0 Then sabt_1(i) Else sabt_2(i)
        Next
    End Sub

End Class
