Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the link check of row ii on the subgroup tab shown (tabs 1 to 4) for this account,
    ''' at the level of that tab under the parents chosen on the tabs above.
    ''' </summary>
    Private Sub sabt_2(ByVal ii As Integer)
        If biginedit = False Then
            Return
        End If
        Dim grid As DataGridView
        Dim w As String
        Select Case TabControl1.SelectedTabIndex
            Case 1
                grid = DataGridView2
                w = " and code_zirgroh=@code and code_m1=0 "
            Case 2
                grid = DataGridView3
                w = " and code_zirgroh=@p1 and code_m1=@code and code_m2=0 "
            Case 3
                grid = DataGridView4
                w = " and code_zirgroh=@p1 and code_m1=@p3 and code_m2=@code and code_m3=0 "
            Case 4
                grid = DataGridView5
                w = " and code_zirgroh=@p1 and code_m1=@p3 and code_m2=@p5 and code_m3=@code "
            Case Else
                Return
        End Select
        If grid.Rows.Count < 1 Then Return
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        cmd.CommandText = " update ertabat_zirgroh_vabaste set ertabat=@ertabat where code_groh=@code_groh and code_g=@code_g and code_k=@code_k and code_m=@code_m and code_t=@code_t and code_t2=@code_t2 and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & w
        cmd.Parameters.AddWithValue("@ertabat", CBool(grid.Rows(ii).Cells(2).Value))
        cmd.Parameters.AddWithValue("@code", Val(grid.Rows(ii).Cells(0).Value.ToString))
        cmd.Parameters.AddWithValue("@p1", Val(TextboxX_fensaro1.Text))
        cmd.Parameters.AddWithValue("@p3", Val(TextboxX_fensaro3.Text))
        cmd.Parameters.AddWithValue("@p5", Val(TextboxX_fensaro5.Text))
        cmd.Parameters.AddWithValue("@code_groh", Val(TextBoxX8.Text))
        cmd.Parameters.AddWithValue("@code_g", code_g)
        cmd.Parameters.AddWithValue("@code_k", code_k)
        cmd.Parameters.AddWithValue("@code_m", code_m)
        cmd.Parameters.AddWithValue("@code_t", code_t)
        cmd.Parameters.AddWithValue("@code_t2", code_t2)
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        cmd.ExecuteNonQuery()
    End Sub
End Class
