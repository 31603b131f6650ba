' Adds blank payment rows to the form's two grids and resets cheque records. insert1 is the entry
' point: when saving is allowed, it hands off to insert3 on the second tab (an empty pardakht3
' row) or writes a pardakht2 row. That row's account codes come from the form's payee and income
' fields when the grid is empty, and from the current grid row otherwise. When samat has a
' copyradifchek='1' row for the current scope, the current row's cheque data and its
' pardakht_daramad lines are also copied to the new row. Every query is limited by the five
' set_data scope codes, and Option Compare Text makes the <> "" string tests case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    Public code_m1_daramad As Integer
    Public code_m2_daramad As Integer
    Public code_m3_daramad As Integer

    ''' <summary>
    ''' Resets one moror_dasta_chek cheque: mablag, code_dar and vazeat become 0, and date_ch and
    ''' name_dar become empty. The cheque is matched by the account codes in cells 11 to 15 of grid
    ''' row r, by sh_chek and by the set_data scope. Rows whose vazeat is 2 are excluded from the
    ''' WHERE, so they keep their values.
    ''' </summary>
    Public Sub sabt_chek2(ByVal sh_chek As String, ByVal r As Integer)
        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()

        ' Every matched value goes through Val first, so an empty cell matches code 0 and a cheque
        ' number of "12A" matches 12.
        cmd.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar ,vazeat=@vazeat  where code_gb ='" & Val(DataGridView1.Rows(r).Cells(11).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.Rows(r).Cells(12).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.Rows(r).Cells(13).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.Rows(r).Cells(14).Value.ToString) & "' and  code_t2b ='" & Val(DataGridView1.Rows(r).Cells(15).Value.ToString) & "'   and sh_chek='" & Val(sh_chek) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and vazeat <> 2 "
        cmd.CommandType = CommandType.Text
        ' Only the SET values are parameters, and they are constants, so any matching row ends up
        ' in the same cleared state.
        cmd.Parameters.AddWithValue("@mablag", 0)
        cmd.Parameters.AddWithValue("@date_ch", "")
        cmd.Parameters.AddWithValue("@code_dar", 0)
        cmd.Parameters.AddWithValue("@name_dar", "")
        cmd.Parameters.AddWithValue("@vazeat", 0)

        Try
            cmd.ExecuteNonQuery()

        Catch err1 As Exception
            ' The error is only shown, not rethrown, so the caller continues as if the update
            ' succeeded.
            Pmsgbox.ShowMessage(1, err1.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Appends one row to pardakht2 with r one past the current grid count. For a copied cheque row
    ''' it then clones the source row's pardakht_daramad lines, stamps a cheque number from
    ''' max_sh_chek, and reloads the grid.
    ''' </summary>
    Private Sub insert1()

        Try
            ' Val treats an empty t4 as 0, so a blank t4 counts as allowing the insert. Both
            ' conditions are always evaluated because And does not short-circuit.
            If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then
                ' Tab index 1 is the cash tab, which gets a pardakht3 row from insert3 instead of
                ' a pardakht2 row.
                If TabControl1.SelectedTabIndex = 1 Then
                    insert3()
                Else
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon()


                    Dim d1, d4, d5, d6, d15 As Integer
                    Dim dt4, dt5, dt, dtchek3_daryaftkonande As New DataTable
                    ' A non-empty dt5 is the only switch that adds the cheque columns to the
                    ' insert. The table's contents are never read, only its row count.
                    dt5 = objDbfunctions.FunQry(" select * from samat where  copyradifchek='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    Dim nmahal_s_chek, nmahal_daryaft_chek As String

                    ' With both strings empty, the splice points in the INSERT add nothing,
                    ' leaving only the base column list.
                    nmahal_s_chek = ""
                    nmahal_daryaft_chek = ""

                    ' With no rows to copy from, account codes come from the form's payee
                    ' (daryaftkonande) and income (daramad) fields, and r becomes 0 + 1 = 1.
                    If DataGridView1.Rows.Count = 0 Then
                        d1 = code_g_daryaftkonande
                        d4 = code_k_daryaftkonande
                        d5 = code_m_daryaftkonande
                        d6 = code_t_daryaftkonande
                        d15 = code_t2_daryaftkonande

                        ' Cheque columns are never added in this branch, even when dt5 has rows,
                        ' because both splice strings are still empty.
                        cmd.CommandText = "insert into pardakht2(salmali,code_d,r,shomare_parvand,code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a,code_gv_h_a,code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a ,code_gv_t_a,code_zv_t_a,code_m1_t_a, code_m2_t_a,code_m3_t_a ,  code_a, code_sh, code_b, code_da, code_dy   " _
                                          & nmahal_s_chek & _
                                          ",noe,vaziat,vaziat_farsi)values(@salmali,@code_d,@r,@shomare_parvand,@code_g_h_a,@code_k_h_a,@code_m_h_a,@code_t_h_a,@code_t2_h_a,@code_gv_h_a,@code_zv_h_a,@code_g_t_a,@code_k_t_a,@code_m_t_a,@code_t_t_a,@code_t2_t_a ,@code_gv_t_a,@code_zv_t_a ,@code_m1_t_a, @code_m2_t_a,@code_m3_t_a,  @code_a, @code_sh, @code_b, @code_da, @code_dy  " _
                                          & nmahal_daryaft_chek & _
                                          ",@noe,@vaziat,@vaziat_farsi)"
                        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd.Parameters.AddWithValue("@code_d", t1.Text)
                        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                        cmd.Parameters.AddWithValue("@shomare_parvand", "")
                        cmd.Parameters.AddWithValue("@code_g_h_a", Val(code_g_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_k_h_a", Val(code_k_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_m_h_a", Val(code_m_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_t_h_a", Val(code_t_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_t2_h_a", Val(code_t2_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_gv_h_a", Val(code_gv_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_zv_h_a", Val(code_zv_daryaftkonande))
                        cmd.Parameters.AddWithValue("@code_g_t_a", code_g_daramad)
                        cmd.Parameters.AddWithValue("@code_k_t_a", code_k_daramad)
                        cmd.Parameters.AddWithValue("@code_m_t_a", code_m_daramad)
                        cmd.Parameters.AddWithValue("@code_t_t_a", code_t_daramad)
                        cmd.Parameters.AddWithValue("@code_t2_t_a", code_t2_daramad)
                        cmd.Parameters.AddWithValue("@code_gv_t_a", code_gv_daramad)
                        cmd.Parameters.AddWithValue("@code_zv_t_a", code_zv_daramad)
                        cmd.Parameters.AddWithValue("@code_m1_t_a", code_m1_daramad)
                        cmd.Parameters.AddWithValue("@code_m2_t_a", code_m2_daramad)
                        cmd.Parameters.AddWithValue("@code_m3_t_a", code_m3_daramad)


                    ElseIf DataGridView1.CurrentCell.Selected = True Then
                        ' The column list and placeholder list must grow together. Each name added
                        ' here has a matching parameter added at 142 to 145.
                        If dt5.Rows.Count > 0 Then
                            nmahal_s_chek = ",mablag_chek,sh_jari,saheb_chek,SharhChek"
                            nmahal_daryaft_chek = ",@mablag_chek,@sh_jari,@saheb_chek,@SharhChek"
                        End If
                        cmd.CommandText = "insert into pardakht2(salmali,code_d,r,shomare_parvand,code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a,code_gv_h_a,code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a ,code_gv_t_a,code_zv_t_a ,code_m1_t_a, code_m2_t_a,code_m3_t_a,  code_a, code_sh, code_b, code_da, code_dy   " _
                                          & nmahal_s_chek & _
                                          ",noe,vaziat,vaziat_farsi)values(@salmali,@code_d,@r,@shomare_parvand,@code_g_h_a,@code_k_h_a,@code_m_h_a,@code_t_h_a,@code_t2_h_a,@code_gv_h_a,@code_zv_h_a,@code_g_t_a,@code_k_t_a,@code_m_t_a,@code_t_t_a,@code_t2_t_a ,@code_gv_t_a,@code_zv_t_a,@code_m1_t_a, @code_m2_t_a,@code_m3_t_a,  @code_a, @code_sh, @code_b, @code_da, @code_dy   " _
                                          & nmahal_daryaft_chek & _
                                          ",@noe,@vaziat,@vaziat_farsi)"


                        ' As in the empty-grid branch, r is the row count before the insert plus
                        ' one; with 4 rows shown, the new row gets r = 5.
                        cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                        cmd.Parameters.AddWithValue("@code_d", t1.Text)
                        cmd.Parameters.AddWithValue("@r", DataGridView1.Rows.Count + 1)
                        cmd.Parameters.AddWithValue("@shomare_parvand", "")


                        ' d1 to d15 repeat the payee codes in cells 11 to 15, because max_sh_chek
                        ' needs them after the command runs. Val's Double result is converted to
                        ' Integer on assignment.
                        d1 = Val(DataGridView1.CurrentRow.Cells(11).Value.ToString)
                        d4 = Val(DataGridView1.CurrentRow.Cells(12).Value.ToString)
                        d5 = Val(DataGridView1.CurrentRow.Cells(13).Value.ToString)
                        d6 = Val(DataGridView1.CurrentRow.Cells(14).Value.ToString)
                        d15 = Val(DataGridView1.CurrentRow.Cells(15).Value.ToString)


                        cmd.Parameters.AddWithValue("@code_g_h_a", Val(DataGridView1.CurrentRow.Cells(11).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_k_h_a", Val(DataGridView1.CurrentRow.Cells(12).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_m_h_a", Val(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_t_h_a", Val(DataGridView1.CurrentRow.Cells(14).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_t2_h_a", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_gv_h_a", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_zv_h_a", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                        ' Income codes come from cells 32 to 41 of the same row. This column order
                        ' has to match the grid's layout.
                        cmd.Parameters.AddWithValue("@code_g_t_a", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_k_t_a", Val(DataGridView1.CurrentRow.Cells(33).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_m_t_a", Val(DataGridView1.CurrentRow.Cells(34).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_t_t_a", Val(DataGridView1.CurrentRow.Cells(35).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_t2_t_a", Val(DataGridView1.CurrentRow.Cells(36).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_gv_t_a", Val(DataGridView1.CurrentRow.Cells(37).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_zv_t_a", Val(DataGridView1.CurrentRow.Cells(38).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_m1_t_a", Val(DataGridView1.CurrentRow.Cells(39).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_m2_t_a", Val(DataGridView1.CurrentRow.Cells(40).Value.ToString))
                        cmd.Parameters.AddWithValue("@code_m3_t_a", Val(DataGridView1.CurrentRow.Cells(41).Value.ToString))


                    End If

                    Try
                        ' The scope parameters are shared by both branches, so they are added once
                        ' here after the branch-specific ones.
                        cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                        ' Both strings are tested again because they are non-empty only when the
                        ' selected-row branch ran with dt5 non-empty.
                        If dt5.Rows.Count > 0 And nmahal_s_chek <> "" And nmahal_daryaft_chek <> "" Then
                            ' CDec throws on an empty or non-numeric amount in cell 3. The inner
                            ' handler reports that, and nothing is written.
                            cmd.Parameters.AddWithValue("@mablag_chek", CDec(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)))
                            ' sh_jari is read by name from the bound DataRowView rather than by
                            ' cell index, so the grid must be bound to a DataView for this cast to
                            ' work.
                            cmd.Parameters.AddWithValue("@sh_jari", Trim(CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView)("sh_jari").ToString))
                            cmd.Parameters.AddWithValue("@saheb_chek", Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString))
                            cmd.Parameters.AddWithValue("@SharhChek", Trim(DataGridView1.CurrentRow.Cells(43).Value.ToString))
                        End If

                        ' noepay 3 stores status "bargasti" with its display text; every other
                        ' value stores "nazdesandog".
                        cmd.Parameters.AddWithValue("@noe", noepay)
                        If noepay <> 3 Then
                            cmd.Parameters.AddWithValue("@vaziat", "nazdesandog")
                            cmd.Parameters.AddWithValue("@vaziat_farsi", "نزد صندوق")
                        Else
                            cmd.Parameters.AddWithValue("@vaziat", "bargasti")
                            cmd.Parameters.AddWithValue("@vaziat_farsi", "برگشتی")
                        End If
                        cmd.ExecuteNonQuery()


                        Dim dtchek As New DataTable
                        ' The new row's Id is found by code_d, r and scope. This relies on the
                        ' grid not having been reloaded yet, so Rows.Count + 1 still equals the r
                        ' just inserted.
                        dtchek = objDbfunctions.FunQry(" select Id from pardakht2 where code_d='" & Replace(t1.Text, "'", "''") & "'  and  r='" & DataGridView1.Rows.Count + 1 & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)

                        If dtchek.Rows.Count > 0 And dt5.Rows.Count > 0 And nmahal_s_chek <> "" And nmahal_daryaft_chek <> "" Then
                            ' INSERT ... SELECT copies every pardakht_daramad line of the source
                            ' row (id from cell 42), replacing its Id with the new row's Id. The
                            ' source id is quote-escaped because it is spliced into the text.
                            objDbfunctions.FunQry(" insert into pardakht_daramad  select '" & Val(dtchek.Rows(0).Item(0).ToString) & "' as Id , code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, mablag_chek, salmali, code_gv_daramad, code_zv_daramad,code_m1_daramad,code_m2_daramad,code_m3_daramad, code_a, code_sh, code_b, code_da, code_dy    from pardakht_daramad where id='" & Replace(Trim(DataGridView1.CurrentRow.Cells(42).Value.ToString), "'", "''") & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                        End If


                        ' This re-read only confirms that the new row exists. Its code_g_h_a value
                        ' is never used.
                        dtchek3_daryaftkonande = objDbfunctions.FunQry(" select code_g_h_a from pardakht2 where code_d='" & Replace(t1.Text, "'", "''") & "'  and  r='" & DataGridView1.Rows.Count + 1 & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                        If dtchek3_daryaftkonande.Rows.Count > 0 Then
                            ' The cheque number comes from max_sh_chek for the payee codes d1, d4,
                            ' d5, d6 and d15. The update is narrowed further by noe, so only the
                            ' row of the current payment type is stamped.
                            objDbfunctions.FunQry(" update pardakht2 set  sh_chek ='" & max_sh_chek(d1, d4, d5, d6, d15) & "' where code_d='" & Replace(t1.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  noe='" & noepay & "'   and r='" & Val(DataGridView1.Rows.Count + 1) & "' ", ClsFunction.DataType.DataTable)
                        Else
                            ' If the row could not be re-read, sh_chek is set to 0 with the same
                            ' filter.
                            objDbfunctions.FunQry(" update pardakht2 set  sh_chek ='" & 0 & "' where code_d='" & Replace(t1.Text, "'", "''") & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and  noe='" & noepay & "'   and r='" & Val(DataGridView1.Rows.Count + 1) & "' ", ClsFunction.DataType.DataTable)
                        End If


                        ' Reloading happens only after all lookups keyed on Rows.Count + 1, since
                        ' a refreshed grid would shift that count.
                        db_show()
                        Me.ActiveControl = Me.DataGridView1
                        ' Selecting the last row's column 1 moves the user to the new row. If the
                        ' reload leaves the grid empty, Rows(-1) throws and the handler below
                        ' reports it.
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.Rows.Count - 1).Cells(1)


                    Catch err1 As Exception
                        ' This inner handler catches failures from the insert onward, so earlier
                        ' writes such as the pardakht2 row stay in place when a later step fails.
                        Pmsgbox.ShowMessage(1, err1.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try

                End If
            End If
        Catch err As Exception
            ' This outer handler covers the command setup, including the CurrentCell and
            ' CurrentRow reads before the inner Try.
            Pmsgbox.ShowMessage(1, err.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub

    ''' <summary>
    ''' Appends a pardakht3 row to the cash grid, using the same guard as insert1, and leaves the
    ''' entry fields blank for the user to fill in.
    ''' </summary>
    Private Sub insert3()

        Try
            If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then

                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon()

                Dim dt2, dt3, dt5 As New DataTable
                dt5 = objDbfunctions.FunQry(" select * from samat where  copyradifchek='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                Dim nmahal_s_chek, nmahal_daryaft_chek As String

                nmahal_s_chek = ""
                nmahal_daryaft_chek = ""

                ' Every value column starts as 0 or an empty string; only the row number, fiscal
                ' year, document code and scope are real values.
                cmd.CommandText = "insert into pardakht3(r, salmali, code_d, code_a, code_sh, code_b, code_da, code_dy, mablag_nagd, sh_phish, date_fish, babat)values(@r, @salmali, @code_d, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mablag_nagd, @sh_phish, @date_fish, @babat)"
                ' r counts DataGridView3, not DataGridView1, so cash rows are numbered on their
                ' own, starting at 1.
                cmd.Parameters.AddWithValue("@r", DataGridView3.Rows.Count + 1)
                cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                ' code_d is passed as the raw text of t1, so rows from insert1 and insert3 share
                ' the same document key.
                cmd.Parameters.AddWithValue("@code_d", t1.Text)


                cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
                cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
                cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
                cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                cmd.Parameters.AddWithValue("@mablag_nagd", 0)
                cmd.Parameters.AddWithValue("@sh_phish", "")
                cmd.Parameters.AddWithValue("@date_fish", "")
                cmd.Parameters.AddWithValue("@babat", "")

                ' The pardakht3 row is written before db_show3 reloads the grid, so the reload
                ' includes it.
                cmd.ExecuteNonQuery()
                db_show3()

                Me.ActiveControl = Me.DataGridView3
                ' Focus moves to column 1 of the last row, where the new blank row is expected to
                ' appear.
                DataGridView3.CurrentCell = DataGridView3.Rows(DataGridView3.Rows.Count - 1).Cells(1)

            End If
        Catch err As Exception
            Pmsgbox.ShowMessage(1, err.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try


    End Sub


End Class
