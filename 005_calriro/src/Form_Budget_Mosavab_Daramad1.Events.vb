Option Compare Text

Partial Public Class Form_Budget_Mosavab_Daramad1

    Private Sub DataGridView1_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        jostajo = False
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.SkyBlue
    End Sub

    Private Sub DataGridView1_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        BudgetGrid.SaveCell(DataGridView1, "budje_pishnahadi_daramad", e.RowIndex, e.ColumnIndex)
        set_jammablag()
    End Sub

    Private Sub DataGridView1_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        BudgetGrid.DataError(DataGridView1, e)
    End Sub

    Private Sub DataGridView1_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DataGridView1.EditingControlShowing
        BudgetGrid.EditingControl(DataGridView1, e, 4, 5)
    End Sub

    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        ' Up from the first row goes back to the search boxes.
        If e.KeyCode = Keys.Up AndAlso DataGridView1.CurrentCell IsNot Nothing AndAlso DataGridView1.CurrentCell.RowIndex = 0 Then
            e.Handled = True
            TextBoxX11.Focus()
        End If
    End Sub

    Private Sub TextBoxX11_Enter(sender As Object, e As EventArgs) Handles TextBoxX11.Enter
        ' While searching, reloading the grid leaves the focus in the search box.
        jostajo = True
    End Sub

    Private Sub TextBoxX11_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX11.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub TextBoxX12_Enter(sender As Object, e As EventArgs) Handles TextBoxX12.Enter
        ' While searching, reloading the grid leaves the focus in the search box.
        jostajo = True
    End Sub

    Private Sub TextBoxX12_TextChanged(sender As Object, e As EventArgs) Handles TextBoxX12.TextChanged
        BudgetGrid.Filter(DataGridView1, TextBoxX11.Text, TextBoxX12.Text)
    End Sub

    Private Sub Form_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        LabelX28.Text = ArgaBe
        Dim data As New DataTable
        data = objDbfunctions.FunQry(" select shoro from sal_mali where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and code=" & Val(set_data.id_salmali) & " ", ClsFunction.DataType.DataTable)
        If data.Rows.Count > 0 Then sal = Val(Mid(data.Rows(0)(0).ToString, 1, 4))
        DataGridView1.Columns(2).HeaderText = sal.ToString
        DataGridView1.Columns(4).HeaderText = sal.ToString
        dg_show()
        Dim tarikh As String = ""
        sabt_form = BudgetGrid.Registered("sabt_daramad_mosavab", "date_mosavab", tarikh)
        TextBoxX20.Text = tarikh
        TextBoxX20.Enabled = False
        SaveToolStripButton.Enabled = Not sabt_form
        ToolStripButton1.Enabled = sabt_form
        ToolStripButton3.Enabled = Not sabt_form
        PrintToolStripButton.Enabled = sabt_form
        ToolStripButton5.Enabled = Not sabt_form
        set_jammablag()
    End Sub

End Class
