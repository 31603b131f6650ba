''' <summary>Events of the account/sub-group link screen that had no handler (shared/unhandled-events.md).</summary>
Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1

    ''' <summary>The grid of the tab shown: groups on tab 0, sub-group levels on tabs 1 to 4.</summary>
    Private Function TabGrid() As DataGridView
        Select Case TabControl1.SelectedTabIndex
            Case 0 : Return DataGridView1
            Case 1 : Return DataGridView2
            Case 2 : Return DataGridView3
            Case 3 : Return DataGridView4
            Case 4 : Return DataGridView5
        End Select
        Return Nothing
    End Function

    ''' <summary>A changed link check is saved as soon as its cell is left, as FormClosing saves the last one.</summary>
    Private Sub DataGridView_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit, DataGridView2.CellEndEdit, DataGridView3.CellEndEdit, DataGridView4.CellEndEdit, DataGridView5.CellEndEdit
        If sender Is DataGridView1 Then
            sabt_1(e.RowIndex)
        Else
            sabt_2(e.RowIndex)
        End If
        biginedit = False
    End Sub

    ''' <summary>The edit of the tab being left is committed (and so saved) before another tab shows.</summary>
    Private Sub TabControl1_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        Dim grid As DataGridView = TabGrid()
        If grid Is Nothing Then Exit Sub
        Try
            grid.EndEdit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>"انتخاب همه": every row of the tab shown is linked and saved.</summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Dim grid As DataGridView = TabGrid()
        If grid Is Nothing OrElse grid.ReadOnly Then Exit Sub
        For i As Integer = 0 To grid.Rows.Count - 1
            Dim v As Object = grid.Rows(i).Cells(2).Value
            If v Is Nothing OrElse v Is DBNull.Value OrElse Not CBool(v) Then
                grid.Rows(i).Cells(2).Value = True
                biginedit = True
                If grid Is DataGridView1 Then sabt_1(i) Else sabt_2(i)
            End If
        Next
        biginedit = False
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>F2 / "جدید": back to the group tab with the search boxes cleared and the groups shown again.</summary>
    Private Sub reset()
        form_shown = True
        TabControl1.SelectedTab = TabItem1
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        dg1_show()
        noe = False
        biginedit = False
        form_shown = False
    End Sub

    ''' <summary>Enter in a level grid opens the next level for the current row, as a double-click does (the sub-group levels end at the fifth tab).</summary>
    Private Sub LevelGrids_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown, DataGridView2.KeyDown, DataGridView3.KeyDown, DataGridView4.KeyDown
        If e.KeyCode <> Keys.Enter Then Exit Sub
        e.Handled = True
        If sender Is DataGridView1 Then DataGridView1_CellDoubleClick(sender, Nothing)
        If sender Is DataGridView2 Then DataGridView2_CellDoubleClick(sender, Nothing)
        If sender Is DataGridView3 Then DataGridView3_CellDoubleClick(sender, Nothing)
        If sender Is DataGridView4 Then DataGridView4_CellDoubleClick(sender, Nothing)
    End Sub

    ''' <summary>"راهنما": the payroll help, as the main window's help item opens it.</summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(set_data.buffer & "\HelpHogog\help_hogoog.htm")
        Catch ex As Exception
        End Try
    End Sub
End Class
