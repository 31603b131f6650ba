Option Compare Text

Partial Public Class Form_Daftare_Moen
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts from the defaults, and when a trial balance view is open, takes the account of its
    ''' current row and shows that ledger, as Form_Daftare_Kol11 does on Shown.
    ''' </summary>
    Private Sub Form_Daftare_Moen_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        noe = 0
        reset()
        Try
            If Form_Show_Taraz4.Visible Then FromTaraz(Form_Show_Taraz4.DataGridView1, 7)
            If Form_Show_Taraz6.Visible Then FromTaraz(Form_Show_Taraz6.DataGridView1, 8)
            If Form_Show_Taraz8.Visible Then FromTaraz(Form_Show_Taraz8.DataGridView1, 10)
        Catch ex As Exception
        End Try
        TextBox5.SelectAll()
        ButtonX5.Focus()
    End Sub

    ''' <summary>Code and name from cells 0 and 1, g/k/m from the cells starting at gCell.</summary>
    Private Sub FromTaraz(ByVal grid As DataGridView, ByVal gCell As Integer)
        If grid.CurrentRow Is Nothing Then Exit Sub
        TextBox5.Text = Trim(grid.CurrentRow.Cells(0).Value.ToString)
        TextBox6.Text = Trim(grid.CurrentRow.Cells(1).Value.ToString)
        g = Val(grid.CurrentRow.Cells(gCell).Value.ToString)
        k = Val(grid.CurrentRow.Cells(gCell + 1).Value.ToString)
        m = Val(grid.CurrentRow.Cells(gCell + 2).Value.ToString)
        nomayash()
    End Sub

End Class
