''' <summary>Events of the annual list's choices that had no handler (shared/unhandled-events.md).</summary>
Partial Public Class G_Frm_M_gozaresh_Hogog3

    ''' <summary>Enter goes to the employment type; F1 chooses the village, as the other list windows' TDeh.</summary>
    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then te1.Focus()
        If e.KeyCode = Keys.F1 Then Form_Tarif_Deh_a.ShowDialog()
    End Sub

    ''' <summary>The employment type's name.</summary>
    Private Sub te1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles te1.TextChanged
        te2.Clear()
        If Val(te1.Text) < 1 Then Exit Sub
        Dim cmd As New SqlClient.SqlCommand("select noe_estekhdam from p_estekhdam where code_estekhdam=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@code", Val(te1.Text))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        te2.Text = Trim(cmd.ExecuteScalar & "")
    End Sub

    ''' <summary>From year, from month, to year, to month, then the staff list: Enter/Down forward, Up back (the lists keep Up/Down).</summary>
    Private Sub Period_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown, t2.KeyDown, c1.KeyDown, c2.KeyDown
        Dim order() As Control = {te1, t1, c1, t2, c2, DataGridView1}
        Dim i As Integer = Array.IndexOf(order, CType(sender, Control))
        Dim isList As Boolean = TypeOf sender Is ComboBox
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.Down And Not isList) Then
            e.Handled = True
            order(i + 1).Focus()
        ElseIf e.KeyCode = Keys.Up And Not isList Then
            order(i - 1).Focus()
        End If
    End Sub

    ''' <summary>Enter in a search box goes to the list it filters.</summary>
    Private Sub Search_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown, t4.KeyDown, t7.KeyDown, t8.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If sender Is t3 Or sender Is t4 Then DataGridView1.Focus() Else DataGridView2.Focus()
        End If
    End Sub

    ''' <summary>Enter on a member of staff moves him to the chosen list (ButtonX2); on a chosen one, back (ButtonX4).</summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ButtonX2.PerformClick()
        End If
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            ButtonX4.PerformClick()
        End If
    End Sub

    ''' <summary>After a sort the old selection no longer means anything.</summary>
    Private Sub Grids_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted, DataGridView2.Sorted
        Try
            CType(sender, DataGridView).CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Entering one search box of a list empties its other one, as the monthly list windows do (one filter at a time).</summary>
    Private Sub SearchBoxes_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Enter, t4.Enter, t7.Enter, t8.Enter
        If sender Is t3 Then t4.Clear()
        If sender Is t4 Then t3.Clear()
        If sender Is t7 Then t8.Clear()
        If sender Is t8 Then t7.Clear()
    End Sub

    ''' <summary>The two counts are not typed into: focus goes on to the navigator.</summary>
    Private Sub Counts_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.Enter, t6.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub
End Class
