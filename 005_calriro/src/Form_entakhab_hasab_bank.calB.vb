Partial Public Class Form_entakhab_hasab_bank

    ''' <summary>
    ''' Keeps the account the picker (Form_entakhab_hasab_asli) wrote into the current row (code in
    ''' cell 0, name in cell 1, levels in cells 11 to 15): ends the edit so the row's values reach
    ''' the list bound to the grid, then books it for the line and hands it back (HandBack).
    ''' </summary>
    Public Sub sabt()
        Try
            DataGridView1.EndEdit()
            If DataGridView1.DataSource IsNot Nothing Then
                BindingContext(DataGridView1.DataSource, DataGridView1.DataMember).EndCurrentEdit()
            End If
            If DataGridView1.CurrentRow IsNot Nothing Then HandBack(DataGridView1.CurrentRow)
        Catch ex As Exception
        End Try
    End Sub

End Class
