Option Compare Text

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Double-clicking an account opens the next level under it: its codes become code_g..code_t,
    ''' its code and name go to the next tab's heading (as Form_Entekhabe_Hesab fills them), and
    ''' the tab change lists that level.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        code_g = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
        code_k = 0 : code_m = 0 : code_t = 0
        TextBoxX4.Text = code_g.ToString
        TextBoxX3.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
        TabControl1.SelectedTab = TabItem2
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        code_k = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
        code_m = 0 : code_t = 0
        TextBoxX10.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
        TextBoxX9.Text = code_hasab(code_g, code_k, 0, 0, 0)
        TabControl1.SelectedTab = TabItem3
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        If DataGridView3.CurrentRow Is Nothing Then Exit Sub
        code_m = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
        code_t = 0
        TextBoxX7.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
        TextBoxX8.Text = code_hasab(code_g, code_k, code_m, 0, 0)
        TabControl1.SelectedTab = TabItem5
    End Sub

    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
        If DataGridView4.CurrentRow Is Nothing Then Exit Sub
        code_t = Val(DataGridView4.CurrentRow.Cells(0).Value.ToString)
        TextBoxX11.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value.ToString)
        TextBoxX12.Text = code_hasab(code_g, code_k, code_m, code_t, 0)
        TabControl1.SelectedTab = TabItem22
    End Sub

    ''' <summary>The detail-2 tab lists its accounts when its heading account changes, as TextBoxX8 does for detail 1.</summary>
    Private Sub TextBoxX12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX12.TextChanged
        db_tafsli2_show()
    End Sub

    ''' <summary>
    ''' The ledger tab's picker: as ButtonX3 (ledger tab) and ButtonX6 (detail tab) do, the chosen
    ''' ledger (Form_Entekhabe_Hesab fills code_g, code_k, TextBoxX9, TextBoxX10) is listed and the
    ''' next free subsidiary code is offered.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        TextBoxX5.Clear()
        TextBoxX6.Clear()
        noe = 1
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
        db_moein_show()
        Me.ActiveControl = TextBoxX2
        TextBoxX2.Focus()
        TextBoxX3.Clear()
        TextBoxX4.Clear()
        TextBoxX7.Clear()
        TextBoxX8.Clear()
        If code_g < 1 Or code_k < 1 Then
            TextBoxX1.Clear()
        Else
            TextBoxX1.Text = Val(objDbfunctions.FunQry(" select max(code_m) as max from moein_hasab where salmali=" & Trim(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_g=" & code_g & " and  code_k=" & code_k & "", ClsFunction.DataType.Int16).ToString) + 1
        End If
        DataGridView4.DataSource = Nothing
        DataGridView2.DataSource = Nothing
        TextBoxX2.Clear()
        TextBoxX13.Clear()
    End Sub

    ''' <summary>"حذف - F5": deletes the account of the open level.</summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem2" : del_k()
            Case "TabItem3" : del_m()
            Case "TabItem5" : del_t()
            Case "TabItem22" : del_t2()
        End Select
    End Sub

    ''' <summary>Esc closes, F2 new, F4 save, F5 delete, as the toolbar's captions say.</summary>
    Private Sub Form_tarif_hasab_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F2 Then reset_k()
        If e.KeyCode = Keys.F4 Then sabt_kol()
        If e.KeyCode = Keys.F5 Then ToolStripButton1.PerformClick()
    End Sub

    ''' <summary>The heading boxes are filled by the pickers and by double-clicks, not typed into.</summary>
    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter, TextBoxX4.Enter, TextBoxX7.Enter, TextBoxX8.Enter, TextBoxX9.Enter, TextBoxX10.Enter, TextBoxX11.Enter, TextBoxX12.Enter
        Me.ActiveControl = BindingNavigator1
    End Sub

    ''' <summary>Search boxes: Left moves from code to name and from name to the list, Right back, as in Form_tarif_hasab_Vabaste.</summary>
    Private Sub TextBoxX6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX6.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBoxX6.Clear()
            TextBoxX5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then FocusList()
    End Sub
    Private Sub TextBoxX5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX5.KeyDown
        If e.KeyCode = Keys.Right Then
            TextBoxX5.Clear()
            TextBoxX6.Focus()
        End If
        If e.KeyCode = Keys.Left Or e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then FocusList()
    End Sub

    ''' <summary>Code or name search: entering one box empties the other, as in Form_tarif_hasab_Vabaste.</summary>
    Private Sub TextBoxX5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX5.Enter
        TextBoxX6.Clear()
    End Sub
    Private Sub TextBoxX6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX6.Enter
        TextBoxX5.Clear()
    End Sub

    Private Sub FocusList()
        Dim grid As DataGridView = Nothing
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1" : grid = DataGridView1
            Case "TabItem2" : grid = DataGridView2
            Case "TabItem3" : grid = DataGridView3
            Case "TabItem5" : grid = DataGridView4
            Case "TabItem22" : grid = DataGridView5
        End Select
        If grid Is Nothing Then Exit Sub
        Me.ActiveControl = grid
        Try
            grid.CurrentCell = grid.Rows(0).Cells(0)
            grid.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

End Class
