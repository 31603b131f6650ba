' Arrow and Enter keys move focus among the text box, the combo box, c2 and DataGridView1, so the
' user can step through the fields from the keyboard.
Imports fensaro
Imports comboBox_fensaro900411.combobox_fensaro
Imports calriro
Imports Bravara
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi_eslahi
    Inherits System.Windows.Forms.Form

    Private Sub Combobox_fensaro1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Combobox_fensaro1.KeyDown
        If e.KeyCode = Keys.Right Then
            ' Marking the key handled keeps the combo box from also acting on Right.
            e.Handled = True
            TextboxX_fensaroAll1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.ActiveControl = DataGridView1
            Try
                ' Setting this cell throws if the grid has fewer than three rows or five columns,
                ' and the empty Catch then skips setting rdif.
                DataGridView1.CurrentCell = DataGridView1.Rows(2).Cells(4)
                rdif = -1
            Catch ex As Exception
            End Try
        End If
        
    End Sub

    Private Sub TextboxX_fensaroAll1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll1.KeyDown

        ' Unlike the combo box handler, this one leaves e.Handled unset.
        If e.KeyCode = Keys.Up Then

            c2.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then

            Combobox_fensaro1.Focus()
        End If
    End Sub

End Class
