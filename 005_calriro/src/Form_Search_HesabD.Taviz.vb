Option Compare Text

' The account search as the code-change form (Form_Ep_Taviz_Cod_V2) opens it with F1: it lists the
' year's accounts with their dependents, and the chosen one fills the box that asked (its Noe: 1 the
' source TA1/TA2 and ga1..va21, 2 the target TA3/TA4 and ga2..va22), which ButtonX3 moves.
Partial Class Form_Search_HesabD

    Private Function TavizList() As DataTable
        Return ParamTable("select serch_hasab_vabaste.*, 0 as id, 0 as mablag_chek from serch_hasab_vabaste where salmali=@salmali " & s1 & s2 & " and " & UnitWhere &
                          " order by code_g,code_k,code_m,code_t,code_t2,code_groh,code_zirgroh")
    End Function

    Private Sub TavizChoose()
        If Not Form_Ep_Taviz_Cod_V2.Visible OrElse DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim r As DataRow = CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Row
        Dim v() As String = {"code_g", "code_k", "code_m", "code_t", "code_t2", "code_groh", "code_zirgroh"}.Select(Function(c) Val(r(c).ToString).ToString).ToArray
        With Form_Ep_Taviz_Cod_V2
            If .Noe = 1 Then
                .TA1.Text = r("code_hv").ToString.Trim : .TA2.Text = r("name_hv").ToString.Trim
                .ga1 = v(0) : .ka1 = v(1) : .ma1 = v(2) : .ta11 = v(3) : .ta21 = v(4) : .va11 = v(5) : .va21 = v(6)
            Else
                .TA3.Text = r("code_hv").ToString.Trim : .TA4.Text = r("name_hv").ToString.Trim
                .ga2 = v(0) : .ka2 = v(1) : .ma2 = v(2) : .ta12 = v(3) : .ta22 = v(4) : .va12 = v(5) : .va22 = v(6)
            End If
        End With
        Close()
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        TavizChoose()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then TavizChoose()
    End Sub
End Class
