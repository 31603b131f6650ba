Partial Class Form_tarif_hasab_Vabaste
    ''' <summary>Binds a grid to rows by column position: code, name, inactive flag, description, budget code, then extra fields.</summary>
    Private Sub BindLevel(ByVal grid As DataGridView, ByVal dt As DataTable, ByVal codeColumn As String, ByVal ParamArray extra() As String)
        grid.DataSource = Nothing
        grid.AutoGenerateColumns = False
        grid.DataSource = dt
        Dim names As New List(Of String)({codeColumn, "name_m", "gofl", "sharh", "code_boje"})
        names.AddRange(extra)
        For i As Integer = 0 To Math.Min(names.Count, grid.Columns.Count) - 1
            grid.Columns(i).DataPropertyName = names(i)
        Next
    End Sub

    Private Function ScopeCommand(ByVal sql As String) As System.Data.SqlClient.SqlCommand
        Dim cmd As New System.Data.SqlClient.SqlCommand(sql & " and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
        cmd.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
        Return cmd
    End Function

    Private Function Fill(ByVal cmd As System.Data.SqlClient.SqlCommand) As DataTable
        Dim dt As New DataTable
        Using adapter As New System.Data.SqlClient.SqlDataAdapter(cmd)
            adapter.Fill(dt)
        End Using
        Return dt
    End Function

    ''' <summary>Lists the groups (groh_vabaste) of the open year in DataGridView1; s1 holds the search filter, gofl the active/inactive choice (c1).</summary>
    Private Sub db_m_show()
        Using cmd = ScopeCommand("select * from groh_vabaste where 1=1 " & s1 & gofl)
            BindLevel(DataGridView1, Fill(cmd), "code_m")
        End Using
    End Sub

    ''' <summary>
    ''' Lists the sub-levels (zirgroh_vabaste) of group TextBoxX8 for the selected tab: TabItem2 lists
    ''' code_m, TabItem3 code_m1 under the chosen code_m, TabItem4 code_m2, TabItem5 code_m3.
    ''' </summary>
    Private Sub db_zirgroh_show()
        Dim level As Integer = Val(TabControl1.SelectedTab.Name.Replace("TabItem", "")) - 2
        If level < 0 OrElse level > 3 Then Exit Sub
        Dim codes() As String = {"code_m", "code_m1", "code_m2", "code_m3"}
        Dim parents() As Integer = {code_m, code_m1, code_m2}
        Dim sql As String = "select * from zirgroh_vabaste where code_groh=@code_groh"
        For i As Integer = 0 To level - 1
            sql &= " and " & codes(i) & "=@p" & i
        Next
        For i As Integer = level + 1 To 3
            sql &= " and isnull(" & codes(i) & ",0)=0"
        Next
        Using cmd = ScopeCommand(sql & " " & s1 & gofl)
            cmd.Parameters.AddWithValue("@code_groh", Val(TextBoxX8.Text))
            For i As Integer = 0 To level - 1
                cmd.Parameters.AddWithValue("@p" & i, parents(i))
            Next
            Dim grids() As DataGridView = {DataGridView2, DataGridView3, DataGridView4, DataGridView5}
            BindLevel(grids(level), Fill(cmd), codes(level), "adamchapgovahi", "sarfnazar", "Darsadkhak")
        End Using
    End Sub

    ''' <summary>Clears the group fields for a new group.</summary>
    Private Sub reset1()
        TextBox1.Clear() : TextBox2.Clear() : TextBox3.Clear() : TextBoxX14.Clear()
        CheckBoxX1.Checked = False
        TextBox1.Focus()
    End Sub

    ''' <summary>Clears the sub-level fields (and the address form) for a new entry.</summary>
    Private Sub reset2()
        reset1()
        CheckBox1.Checked = False
        For Each t In {Form_Address.t1, Form_Address.t2, Form_Address.t3, Form_Address.t4, Form_Address.t5, Form_Address.t6, Form_Address.t7, Form_Address.t8}
            t.Clear()
        Next
    End Sub
End Class
