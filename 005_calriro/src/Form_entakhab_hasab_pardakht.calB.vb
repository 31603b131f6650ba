Partial Class Form_entakhab_hasab_pardakht
    ' The picker's own list (its grid's source), not set_data.dtab, the user's rights row.
    Dim dtab As New DataTable
    ' from Form_entakhab_hasab_asli_vabaste.vb (twin form)
    Private Sub db_goroh_show()

        ' ShartCodeHesab is spliced directly in front of "salmali". For the SQL to parse, it must
        ' be empty or a complete condition that ends with a connector.
        dtab = objDbfunctions.FunQry("select *,(select sum(mablag_chek) from pardakht_daramad as d where d.id=" & Val(id_chek) & " and d.salmali=a.salmali and d.code_g_daramad=a.code_g and d.code_k_daramad=a.code_k and d.code_m_daramad=a.code_m and d.code_t_daramad=a.code_t and d.code_t2_daramad=a.code_t2 and d.code_a=a.code_a and d.code_sh=a.code_sh and d.code_b=a.code_b and d.code_da=a.code_da and d.code_dy=a.code_dy) as mablag_chek from  hasab_kol as a where " & ShartCodeHesab & " salmali  =" & id_salmali & "  " & s1 & s2 & s5 & s10 & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    order by code_g,code_k,code_m,code_t,code_t2", ClsFunction.DataType.DataTable)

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
    ''' F12 with no linked sub-group rows: the account of DataGridView1's current row is the pick.
    ''' For a cheque (id_chek), the shares typed in column 0 are saved (with NoeMali 4 the whole
    ''' cheque goes to the current row, sabt clearing the earlier shares), and FormClosing checks
    ''' the sum and hands the account to the payment form. Without a cheque the account goes
    ''' straight into the current row of the payment grid.
    ''' </summary>
    Private Sub entakab()
        Try
            If DataGridView1.CurrentRow Is Nothing Then Exit Sub
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            If id_chek <> 0 Then
                If NoeMali = 4 Then
                    row.Cells(0).Value = mab_chek
                    sabt(row.Index)
                Else
                    For i As Integer = 0 To DataGridView1.Rows.Count - 1
                        If Trim(DataGridView1.Rows(i).Cells(0).Value & "") <> "" Then sabt(i)
                    Next
                End If
                entekkabtest = True
                Exit Sub
            End If
            set_pardakht(Val(row.Cells(7).Value & ""), Val(row.Cells(8).Value & ""), Val(row.Cells(9).Value & ""), Val(row.Cells(10).Value & ""), Val(row.Cells(11).Value & ""),
                         0, 0, 0, 0, 0, Trim(row.Cells(1).Value & ""), "0", Trim(row.Cells(2).Value & ""))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' F12 with linked sub-group rows: the account of DataGridView1 together with the sub-group of
    ''' DataGridView2's current row (columns 5 to 9: group, sub-group, levels 1 to 3).
    ''' </summary>
    Private Sub entakab2()
        Try
            If DataGridView1.CurrentRow Is Nothing Or DataGridView2.CurrentRow Is Nothing Then Exit Sub
            Dim row As DataGridViewRow = DataGridView1.CurrentRow
            Dim v As DataGridViewRow = DataGridView2.CurrentRow
            Dim g As Double = Val(row.Cells(7).Value & ""), k As Double = Val(row.Cells(8).Value & ""), m As Double = Val(row.Cells(9).Value & "")
            Dim t As Double = Val(row.Cells(10).Value & ""), t2 As Double = Val(row.Cells(11).Value & "")
            Dim gv As Double = Val(v.Cells(5).Value & ""), zv As Double = Val(v.Cells(6).Value & "")
            Dim m1 As Double = Val(v.Cells(7).Value & ""), m2 As Double = Val(v.Cells(8).Value & ""), m3 As Double = Val(v.Cells(9).Value & "")
            If id_chek <> 0 Then
                Dim mablag As Double = If(NoeMali = 4, mab_chek, Val(v.Cells(0).Value & ""))
                Dim key As String = " where id=@id and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                If NoeMali = 4 Then RunShare("delete from pardakht_daramad" & key, g, k, m, t, t2, gv, zv, m1, m2, m3, 0)
                key &= " and code_g_daramad=@g and code_k_daramad=@k and code_m_daramad=@m and code_t_daramad=@t and code_t2_daramad=@t2 and code_gv_daramad=@gv and code_zv_daramad=@zv and code_m1_daramad=@m1 and code_m2_daramad=@m2 and code_m3_daramad=@m3 "
                RunShare("delete from pardakht_daramad" & key, g, k, m, t, t2, gv, zv, m1, m2, m3, 0)
                If mablag > 0 Then
                    RunShare("insert into pardakht_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, code_gv_daramad, code_zv_daramad, code_m1_daramad, code_m2_daramad, code_m3_daramad, salmali, mablag_chek, code_a, code_sh, code_b, code_da, code_dy)" &
                             " values(@id, @g, @k, @m, @t, @t2, @gv, @zv, @m1, @m2, @m3, @salmali, @mablag, @code_a, @code_sh, @code_b, @code_da, @code_dy)", g, k, m, t, t2, gv, zv, m1, m2, m3, mablag)
                End If
                entekkabtest = True
                Exit Sub
            End If
            set_pardakht(g, k, m, t, t2, gv, zv, m1, m2, m3, Trim(row.Cells(1).Value & "") & Trim(v.Cells(1).Value & ""), Trim(v.Cells(1).Value & ""), Trim(v.Cells(2).Value & ""))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>One statement on the cheque's shares, with the cheque key and the codes as parameters.</summary>
    Private Sub RunShare(ByVal sql As String, ByVal g As Double, ByVal k As Double, ByVal m As Double, ByVal t As Double, ByVal t2 As Double,
                         ByVal gv As Double, ByVal zv As Double, ByVal m1 As Double, ByVal m2 As Double, ByVal m3 As Double, ByVal mablag As Double)
        Using cmd As New SqlClient.SqlCommand(sql, ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@id", id_chek)
            cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
            cmd.Parameters.AddWithValue("@code_a", code_a & "")
            cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
            cmd.Parameters.AddWithValue("@code_b", code_b & "")
            cmd.Parameters.AddWithValue("@code_da", code_da & "")
            cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
            cmd.Parameters.AddWithValue("@g", g.ToString)
            cmd.Parameters.AddWithValue("@k", k.ToString)
            cmd.Parameters.AddWithValue("@m", m.ToString)
            cmd.Parameters.AddWithValue("@t", t.ToString)
            cmd.Parameters.AddWithValue("@t2", t2.ToString)
            cmd.Parameters.AddWithValue("@gv", gv)
            cmd.Parameters.AddWithValue("@zv", zv)
            cmd.Parameters.AddWithValue("@m1", m1.ToString)
            cmd.Parameters.AddWithValue("@m2", m2.ToString)
            cmd.Parameters.AddWithValue("@m3", m3.ToString)
            cmd.Parameters.AddWithValue("@mablag", mablag)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' Puts a pick made without a cheque into the current row of the payment grid, in the cells
    ''' FormClosing fills from pardakht_daramad_max for a cheque.
    ''' </summary>
    Private Sub set_pardakht(ByVal g As Double, ByVal k As Double, ByVal m As Double, ByVal t As Double, ByVal t2 As Double,
                             ByVal gv As Double, ByVal zv As Double, ByVal m1 As Double, ByVal m2 As Double, ByVal m3 As Double,
                             ByVal code_h As String, ByVal code_vabaste As String, ByVal name_h As String)
        ' Callers that open the picker themselves (noe above 100) read the pick from set_data.
        set_data.code_h = code_h : set_data.name_h = name_h
        set_data.code_v = If(code_vabaste = "0", "", code_vabaste)
        set_data.code_g = g : set_data.code_k = k : set_data.code_m = m : set_data.code_t1 = t : set_data.code_t2 = t2
        set_data.code_v1 = gv : set_data.code_v2 = zv
        set_data.code_m1 = m1 : set_data.code_m2 = m2 : set_data.code_m3 = m3
        If Not Form_Kh_Pardakht1.Visible Then Exit Sub
        Dim r As DataGridViewRow = Form_Kh_Pardakht1.DataGridView1.CurrentRow
        Dim codes() As Double = {g, k, m, t, t2, gv, zv}
        For i As Integer = 0 To 6
            r.Cells(21 + i).Value = codes(i)
            r.Cells(32 + i).Value = codes(i)
        Next
        r.Cells(29).Value = m1 : r.Cells(30).Value = m2 : r.Cells(31).Value = m3
        r.Cells(39).Value = m1 : r.Cells(40).Value = m2 : r.Cells(41).Value = m3
        r.Cells(6).Value = code_h
        If code_vabaste <> "0" Then
            r.Cells(7).Value = code_h.Replace(code_vabaste, "")
        Else
            r.Cells(7).Value = code_h
        End If
        r.Cells(8).Value = code_vabaste
        r.Cells(9).Value = name_h
        entekkabtest = True
    End Sub

End Class
