Partial Class Form_entakhab_hasab_daryaft1
    ' The picker's own list (its grid's source), not set_data.dtab, the user's rights row.
    Dim dtab As New DataTable
    ' from Form_entakhab_hasab_asli_vabaste.vb (twin form)
    Private Sub db_goroh_show()

        ' ShartCodeHesab is spliced directly in front of "salmali". For the SQL to parse, it must
        ' be empty or a complete condition that ends with a connector.
        dtab = objDbfunctions.FunQry("select *,(select sum(mablag_chek) from daryaft_daramad as d where d.id=" & Val(id_chek) & " and d.salmali=a.salmali and d.code_g_daramad=a.code_g and d.code_k_daramad=a.code_k and d.code_m_daramad=a.code_m and d.code_t_daramad=a.code_t and d.code_t2_daramad=a.code_t2 and d.code_a=a.code_a and d.code_sh=a.code_sh and d.code_b=a.code_b and d.code_da=a.code_da and d.code_dy=a.code_dy) as mablag_chek from  hasab_kol as a where " & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & s10 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

        ' Unbinding first and turning off AutoGenerateColumns keeps the designer columns. Fields
        ' are then mapped by column position, so column 0 holds the cheque's share of the account and the hidden columns 7 to 11 carry the codes that
        ' dv_show filters on.
        DataGridView1.DataSource = Nothing
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dtab
        DataGridView1.Columns(0).DataPropertyName = "mablag_chek"
        DataGridView1.Columns(1).DataPropertyName = "code_h"
        DataGridView1.Columns(2).DataPropertyName = "name_h"

        DataGridView1.Columns(3).DataPropertyName = "code_hm"
        DataGridView1.Columns(4).DataPropertyName = "name_m"

        DataGridView1.Columns(5).DataPropertyName = "code_hk"
        DataGridView1.Columns(6).DataPropertyName = "name_k"

        DataGridView1.Columns(7).DataPropertyName = "code_g"
        DataGridView1.Columns(8).DataPropertyName = "code_k"
        DataGridView1.Columns(9).DataPropertyName = "code_m"
        DataGridView1.Columns(10).DataPropertyName = "code_t"
        DataGridView1.Columns(11).DataPropertyName = "code_t2"

        ' Leaves no row current after a reload, and a failure to clear is ignored.
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F12 with no linked sub-group rows: the shares of the cheque typed in column 0 are saved for
    ''' the accounts of DataGridView1 (with NoeMali 4 the whole cheque goes to the current row, sabt
    ''' clearing the earlier shares). FormClosing then checks the sum and hands the account to the
    ''' calling form.
    ''' </summary>
    Private Sub entakab()
        Try
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            If set_narmafzar.NoeMali = 4 Then
                DataGridView1.CurrentRow.Cells(0).Value = mab_chek
                sabt(DataGridView1.CurrentRow.Index)
            Else
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    If Trim(DataGridView1.Rows(i).Cells(0).Value & "") <> "" Then sabt(i)
                Next
            End If
            entekkabtest = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F12 with linked sub-group rows: the share goes to the account of DataGridView1 together with
    ''' the sub-group of DataGridView2's current row (column 1 the sub-group, column 3 the group).
    ''' </summary>
    Private Sub entakab2()
        Try
            If DataGridView1.CurrentRow Is Nothing Or DataGridView2.CurrentRow Is Nothing Then Exit Sub
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            Dim v As DataGridViewRow = DataGridView2.CurrentRow
            Dim mablag As Double = If(set_narmafzar.NoeMali = 4, mab_chek, Val(v.Cells(0).Value & ""))
            Dim key As String = " where id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
            Dim codes() As Double = {Val(row.Cells(7).Value & ""), Val(row.Cells(8).Value & ""), Val(row.Cells(9).Value & ""), Val(row.Cells(10).Value & ""), Val(row.Cells(11).Value & ""), Val(v.Cells(3).Value & ""), Val(v.Cells(1).Value & "")}
            If set_narmafzar.NoeMali = 4 Then RunShare("delete from daryaft_daramad" & key, codes, 0)
            key &= " and code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=@m and code_t_daramad=@t and code_t2_daramad=@t2 and code_gv_daramad=@gv and code_zv_daramad=@zv "
            RunShare("delete from daryaft_daramad" & key, codes, 0)
            If mablag > 0 Then
                RunShare("insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_gv_daramad, code_zv_daramad, salmali, mablag_chek, code_a, code_sh, code_b, code_da, code_dy)" &
                         " values(@id, @g, @k, @m, @t, @t2, @gv, @zv, @salmali, @mablag, @code_a, @code_sh, @code_b, @code_da, @code_dy)", codes, mablag)
            End If
            entekkabtest = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>One statement on the cheque's shares, with the cheque key and the codes (g, k, m, t, t2, gv, zv) as parameters.</summary>
    Private Sub RunShare(ByVal sql As String, ByVal codes() As Double, ByVal mablag As Double)
        Using cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@id", id_chek)
            cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
            cmd.Parameters.AddWithValue("@code_a", code_a & "")
            cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
            cmd.Parameters.AddWithValue("@code_b", code_b & "")
            cmd.Parameters.AddWithValue("@code_da", code_da & "")
            cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
            Dim names() As String = {"@g", "@k", "@m", "@t", "@t2", "@gv", "@zv"}
            For i As Integer = 0 To 6
                cmd.Parameters.AddWithValue(names(i), CInt(codes(i)))
            Next
            cmd.Parameters.AddWithValue("@mablag", mablag)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

End Class
