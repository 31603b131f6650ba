Partial Class Form_tarif_hasab_Ertebat_Vabaste
    ''' <summary>
    ''' Saves the link flag (cell 2) of row ii of the open sub-level tab into ertabat_zirgroh_vabaste
    ''' for the account being edited, like sabt_1 does for groups. The row is picked the way dg2_show
    ''' lists it: tab 1 by code_zirgroh, tabs 2-4 by code_m1..code_m3 under the chosen parents.
    ''' </summary>
    Private Sub sabt_2(ByVal ii As Integer)
        If biginedit = False Then Exit Sub
        Try
            Dim tab As Integer = TabControl1.SelectedTabIndex
            Dim grids() As DataGridView = {Nothing, DataGridView2, DataGridView3, DataGridView4, DataGridView5}
            If tab < 1 OrElse tab > 4 OrElse ii < 0 OrElse ii >= grids(tab).Rows.Count Then Exit Sub
            Dim row As DataGridViewRow = grids(tab).Rows(ii)
            Dim code As Integer = CInt(Val(row.Cells(0).Value.ToString))
            ' Level values code_zirgroh, code_m1, code_m2, code_m3 for this row; deeper levels are 0.
            Dim lv() As Integer = {CInt(Val(TextboxX_fensaro1.Text)), CInt(Val(TextboxX_fensaro3.Text)), CInt(Val(TextboxX_fensaro5.Text)), 0}
            lv(tab - 1) = code
            For i As Integer = tab To 3 : lv(i) = 0 : Next
            Using cmd As New System.Data.SqlClient.SqlCommand("update ertabat_zirgroh_vabaste set ertabat=@ertabat where code_groh=@code_groh and code_zirgroh=@z and code_m1=@m1 and code_m2=@m2 and code_m3=@m3 and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@ertabat", CBool(row.Cells(2).Value))
                cmd.Parameters.AddWithValue("@code_groh", Val(TextBoxX8.Text))
                cmd.Parameters.AddWithValue("@z", lv(0))
                cmd.Parameters.AddWithValue("@m1", lv(1))
                cmd.Parameters.AddWithValue("@m2", lv(2))
                cmd.Parameters.AddWithValue("@m3", lv(3))
                cmd.Parameters.AddWithValue("@code_g", Form_tarif_hasab.code_g)
                cmd.Parameters.AddWithValue("@code_k", Form_tarif_hasab.code_k)
                cmd.Parameters.AddWithValue("@code_m", Form_tarif_hasab.code_m)
                cmd.Parameters.AddWithValue("@code_t", Form_tarif_hasab.code_t)
                cmd.Parameters.AddWithValue("@code_t2", Form_tarif_hasab.code_t2)
                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                If cmd.Connection.State <> ConnectionState.Open Then cmd.Connection.Open()
                cmd.ExecuteNonQuery()
            End Using
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>F2: reloads the open tab's list from the database, dropping unsaved ticks.</summary>
    Private Sub reset()
        If TabControl1.SelectedTabIndex = 0 Then dg1_show() Else dg2_show()
    End Sub
End Class
