' Records or removes a check for the voucher code in t1 when the Boolean in column 6 of
' DataGridView1 is edited. It writes a vosol_bargashti2 row and sets the check's vaziat in
' daryaft2 according to r1, r2 or r3. The row must pass gates in order: no matching check in
' daryaft2 under a greater salmali, then chek_in_sandog for the row, then a daryaft2 lookup whose
' filter depends on set_narmafzar.NoeMali and on samat. Every query is scoped by
' set_data.id_salmali and the five set_data.code_* keys, and reads the grid row by fixed column
' positions. After a change it recomputes the total and count shown in t5 and t6, then calls
' set_sabt. Option Compare Text makes string comparisons with = in this file case-insensitive.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Kh_Vosol1
    Inherits Form

    ''' <summary>
    ''' Each failed gate leaves through Exit Sub. The totals and set_sabt at the end run only when
    ''' the row passed every gate, or when the insert/delete block finished or fell into its Catch.
    ''' </summary>
    Private Sub endedit()
        Try
            Dim d As New DataTable
            ' Finds the same check under a greater salmali with code_d=0. The amount from cell 1
            ' goes through Val and is compared as text, so '1500.00' becomes '1500'. Number, date
            ' and account from cells 2 to 4 are trimmed, with single quotes doubled so each
            ' literal stays closed.
            d = objDbfunctions.FunQry("select * from daryaft2 where   salmali>'" & set_data.id_salmali & "'  and  code_d=0 and mablag_chek='" & Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) & "'  and sh_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString), "'", "''") & "'  and date_chek='" & Replace(Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString), "'", "''") & "' and sh_jari='" & Replace(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString), "'", "''") & "' ", ClsFunction.DataType.DataTable)
            ' A match means the check already exists under a later salmali, so the grid edit is
            ' cancelled and nothing is written to the database.
            If d.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "چک مورد نظر به سال بعد منتقل شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CancelEdit()




                Exit Sub


            End If
        Catch ex As Exception

        End Try


        ' An error in the lookup above is swallowed and the method carries on. From here on, only
        ' an edit in column 6 goes further.
        Try
            If Not DataGridView1.CurrentCell.ColumnIndex = 6 Then Exit Sub
            ' chek_in_sandog is called with the row index and 1. When it returns False, column 6
            ' is forced back to True and the database is left untouched.
            If chek_in_sandog(Me.DataGridView1.CurrentCell.RowIndex, 1) = False Then
                Me.DataGridView1.CurrentRow.Cells(6).Value = True
                Exit Sub
            End If
        Catch ex As Exception
            ' Any error here, such as a null CurrentCell, ends the method before any write.
            Exit Sub
        End Try

        Dim qry As String = ""
        Dim dt As New DataTable

        Try
            qry = ""
            dt = New DataTable
            ' dt has rows only when samat has sabtdaramad='1' for the current five codes. Its row
            ' count chooses the filter when NoeMali is not 4.
            dt = objDbfunctions.FunQry("select sabtdaramad from samat where sabtdaramad='1' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
            ' There are three filter shapes. When NoeMali is not 4 and a samat row exists, the
            ' filter needs code_gv_h_a or code_gv_t_a, code_g_h_a and code_g_t_a above '0'. When
            ' NoeMali is not 4 and no samat row exists, it also needs a daryaft_daramad row with
            ' code_g_daramad above '0'. When NoeMali is 4, it drops the account conditions but
            ' keeps the daryaft_daramad one.
            If set_narmafzar.NoeMali <> 4 Then
                If dt.Rows.Count > 0 Then
                    If r1.Checked = True Then
                        ' Every variant takes the id from cell 31 through CDec. Each requires
                        ' amount, number, date, account and bank branch to be filled, plus
                        ' code_d=0, a code_g_bank above '0', or an id in
                        ' nagde_vagozari_daryafty_show with nagde other than 'true'. The r1 and
                        ' non-r1 texts differ only in spacing.
                        qry = " select id  FROM  daryaft2 where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & "     and mablag_chek>'0' and  sh_chek>'0' and  date_chek<>'' and  sh_jari<>'' and  code_bank_shobe >'0' and   (code_gv_h_a>'0'  or code_gv_t_a>'0') and code_g_h_a>'0' and code_g_t_a>'0' and (code_d=0 or  code_g_bank>'0' or id in (select id from nagde_vagozari_daryafty_show where nagde<>'true' ))  "
                    Else
                        qry = " select id  FROM  daryaft2 where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and   salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & "     and mablag_chek>'0' and  sh_chek>'0' and  date_chek<>'' and  sh_jari<>'' and  code_bank_shobe >'0' and (code_gv_h_a>'0'  or code_gv_t_a>'0') and code_g_h_a>'0' and code_g_t_a>'0'and (code_d=0 or  code_g_bank>'0' or id in (select id from nagde_vagozari_daryafty_show where nagde<>'true' )) "
                    End If
                Else
                    If r1.Checked = True Then
                        ' Same conditions as the samat branch, plus the daryaft_daramad condition.
                        qry = " select id  FROM  daryaft2 where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & "     and mablag_chek>'0' and  sh_chek>'0' and  date_chek<>'' and  sh_jari<>'' and  code_bank_shobe >'0' and   (code_gv_h_a>'0'  or code_gv_t_a>'0') and code_g_h_a>'0' and code_g_t_a>'0' and (code_d=0  or code_g_bank>'0' or id in (select id from nagde_vagozari_daryafty_show where nagde<>'true' )) and id in (select id from daryaft_daramad where code_g_daramad >'0' ) "
                    Else
                        qry = " select id  FROM  daryaft2 where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and   salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & "     and mablag_chek>'0' and  sh_chek>'0' and  date_chek<>'' and  sh_jari<>'' and  code_bank_shobe >'0' and (code_gv_h_a>'0'  or code_gv_t_a>'0') and code_g_h_a>'0' and code_g_t_a>'0'and (code_d=0  or code_g_bank>'0' or id in (select id from nagde_vagozari_daryafty_show where nagde<>'true' )) and id in (select id from daryaft_daramad where code_g_daramad >'0' ) "
                    End If
                End If
            Else
                ' With NoeMali 4 the code_gv/code_g account conditions are not applied.
                If r1.Checked = True Then
                    qry = " select id  FROM  daryaft2 where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & "     and mablag_chek>'0' and  sh_chek>'0' and  date_chek<>'' and  sh_jari<>'' and  code_bank_shobe >'0'  and (code_d=0  or code_g_bank>'0' or id in (select id from nagde_vagozari_daryafty_show where nagde<>'true' )) and id in (select id from daryaft_daramad where code_g_daramad >'0' ) "
                Else
                    qry = " select id  FROM  daryaft2 where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and   salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & "     and mablag_chek>'0' and  sh_chek>'0' and  date_chek<>'' and  sh_jari<>'' and  code_bank_shobe >'0' and (code_d=0  or code_g_bank>'0' or id in (select id from nagde_vagozari_daryafty_show where nagde<>'true' )) and id in (select id from daryaft_daramad where code_g_daramad >'0' ) "
                End If
            End If

            Dim dt2 As New DataTable
            dt2 = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)

            ' No row means the check fails the filter for the current settings, so column 6 is
            ' reset to False and nothing is inserted or deleted.
            If dt2.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "چک مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CurrentRow.Cells(6).Value = False
                Exit Sub
            End If

            ' True records the check against the code in t1. False removes that record and puts
            ' the daryaft2 status back from the row.
            If Me.DataGridView1.CurrentRow.Cells(6).Value = True Then

                Dim com As New SqlCommand
                com.Connection = ClsFunction.setcon

                ' The insert passes its values as parameters, so quotes in grid text need no
                ' doubling here. This differs from the concatenated queries around it.
                com.CommandText = "insert into vosol_bargashti2(salmali,code,id_chek,code_g_bank, code_k_bank, code_m_bank, code_t_bank, code_t2_bank, code_g_bad, code_k_bad, code_m_bad, code_t_bad, code_t2_bad, code_gv_bad, code_zv_bad, code_g_bas, code_k_bas, code_m_bas, code_t_bas, code_t2_bas, code_gv_bas, code_zv_bas,vaziatgabi,vaziat_farsi,IdNagde ,  code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code,@id_chek,@code_g_bank, @code_k_bank, @code_m_bank, @code_t_bank, @code_t2_bank, @code_g_bad, @code_k_bad, @code_m_bad, @code_t_bad, @code_t2_bad, @code_gv_bad, @code_zv_bad, @code_g_bas, @code_k_bas, @code_m_bas, @code_t_bas, @code_t2_bas, @code_gv_bas, @code_zv_bas,@vaziatgabi,@vaziat_farsi,@IdNagde ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"


                com.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                ' code comes from t1.Text as typed, while the confirmation lookup and the delete
                ' match it through Val(t1.Text).
                com.Parameters.AddWithValue("@code", t1.Text)
                com.Parameters.AddWithValue("@id_chek", CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString))

                ' Cells 12 to 16 feed the _bank codes, 17 to 23 the _bad codes and 24 to 30 the
                ' _bas codes. Each goes through Val, so empty text becomes 0 and '12a' becomes 12,
                ' since Val stops at the first character it cannot read.
                com.Parameters.AddWithValue("@code_g_bank", Val(DataGridView1.CurrentRow.Cells(12).Value.ToString))
                com.Parameters.AddWithValue("@code_k_bank", Val(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                com.Parameters.AddWithValue("@code_m_bank", Val(DataGridView1.CurrentRow.Cells(14).Value.ToString))
                com.Parameters.AddWithValue("@code_t_bank", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                com.Parameters.AddWithValue("@code_t2_bank", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))

                com.Parameters.AddWithValue("@code_g_bad", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                com.Parameters.AddWithValue("@code_k_bad", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                com.Parameters.AddWithValue("@code_m_bad", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))
                com.Parameters.AddWithValue("@code_t_bad", Val(DataGridView1.CurrentRow.Cells(20).Value.ToString))
                com.Parameters.AddWithValue("@code_t2_bad", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                com.Parameters.AddWithValue("@code_gv_bad", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
                com.Parameters.AddWithValue("@code_zv_bad", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))


                com.Parameters.AddWithValue("@code_g_bas", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))
                com.Parameters.AddWithValue("@code_k_bas", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))
                com.Parameters.AddWithValue("@code_m_bas", Val(DataGridView1.CurrentRow.Cells(26).Value.ToString))
                com.Parameters.AddWithValue("@code_t_bas", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
                com.Parameters.AddWithValue("@code_t2_bas", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
                com.Parameters.AddWithValue("@code_gv_bas", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
                com.Parameters.AddWithValue("@code_zv_bas", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))

                ' The uncheck path and the Catch write cells 37 and 38 back into daryaft2.vaziat
                ' and vaziat_farsi. The delete matches on cell 39 as IdNagde. Storing them here
                ' keeps the row consistent with what those paths restore and match.
                com.Parameters.AddWithValue("@vaziatgabi", Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString))
                com.Parameters.AddWithValue("@vaziat_farsi", Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString))
                com.Parameters.AddWithValue("@IdNagde", Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString))


                ' The five set_data codes scope the new row exactly as every query in this method
                ' is scoped.
                com.Parameters.AddWithValue("@code_a", set_data.code_a)
                com.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                com.Parameters.AddWithValue("@code_b", set_data.code_b)
                com.Parameters.AddWithValue("@code_da", set_data.code_da)
                com.Parameters.AddWithValue("@code_dy", set_data.code_dy)


                ' An error from the insert or from a status update is swallowed. Because the
                ' updates follow the insert in the same Try, a failed insert also skips them, and
                ' the lookup after this block then catches the missing row.
                Try
                    com.ExecuteNonQuery()
                    ' Each of r1, r2 and r3 that is checked writes its own vaziat and vaziat_farsi
                    ' to the daryaft2 row, in that order. Repeating the five code conditions in
                    ' the WHERE does not change which rows match.
                    If r1.Checked Then

                        objDbfunctions.FunQry("update daryaft2 set vaziat='vosokshode',vaziat_farsi=N'وصول شده' where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                    End If

                    If r2.Checked Then

                        objDbfunctions.FunQry("update daryaft2 set vaziat='bargashti',vaziat_farsi=N'برگشتی' where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                    End If

                    If r3.Checked Then


                        objDbfunctions.FunQry("update daryaft2 set vaziat='nazdesandogbargashti',vaziat_farsi=N'برگشتی به صندوق' where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

                    End If

                Catch ex As Exception

                End Try

                ' Confirms the insert by looking up this check under Val(t1.Text). If the row is
                ' missing, column 6 goes back to False, and since the status updates were skipped
                ' with the insert, daryaft2 is unchanged.
                qry = "  SELECT id_chek FROM  vosol_bargashti2 where  code='" & Val(Me.t1.Text) & "' and  id_chek='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      "
                dt2 = objDbfunctions.FunQry(qry, ClsFunction.DataType.DataTable)
                If dt2.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "چک مورد نظر موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Me.DataGridView1.CurrentRow.Cells(6).Value = False

                    Exit Sub
                End If

            Else

                ' Deletes only this check's record under this code, matching id_chek from cell 31
                ' and IdNagde from cell 39. The next statement restores the status from cells 37
                ' and 38.
                objDbfunctions.FunQry(" delete from   vosol_bargashti2 where code=" & Val(Me.t1.Text) & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and id_chek='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and IdNagde='" & Replace(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString), "'", "''") & "'  ", ClsFunction.DataType.DataTable)

                objDbfunctions.FunQry("update daryaft2 set vaziat='" & Replace(Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString), "'", "''") & "',vaziat_farsi=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString), "'", "''") & "' where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


            End If


        Catch ex As Exception

            ' Any error in the gate lookup, the insert block or the uncheck path lands here. It
            ' applies the same delete and restore as an uncheck, so the check ends up unrecorded
            ' with its status taken from the row.
            objDbfunctions.FunQry(" delete from   vosol_bargashti2 where code=" & Val(Me.t1.Text) & " and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and id_chek='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and IdNagde='" & Replace(Trim(DataGridView1.CurrentRow.Cells(39).Value.ToString), "'", "''") & "'", ClsFunction.DataType.DataTable)


            objDbfunctions.FunQry("update daryaft2 set vaziat='" & Replace(Trim(DataGridView1.CurrentRow.Cells(37).Value.ToString), "'", "''") & "',vaziat_farsi=N'" & Replace(Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString), "'", "''") & "' where id='" & CDec(DataGridView1.CurrentRow.Cells(31).Value.ToString) & "' and  salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  " & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)


        End Try
        Try

            ' SUM returns one row even when nothing matches, holding NULL. ToString turns NULL
            ' into an empty string and Val into 0, so t5 shows 0. For example, checks of 1000,
            ' 2500 and 500 under this code give 4000.
            Me.dt = objDbfunctions.FunQry(" SELECT  sum(mablag_chek)  FROM        vosol_bargashti_show where code='" & Val(Me.t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If Me.dt.Rows.Count > 0 Then

                t5.Clear()
                t5.Text = Val(Me.dt.Rows(0).Item(0).ToString)
            Else

                t5.Clear()


            End If

            ' Selects amounts without aggregating so that the row count is the number of checks;
            ' the three checks above give 3. With no rows, t6 is left empty rather than 0.
            Me.dt = objDbfunctions.FunQry(" SELECT  (mablag_chek)  FROM        vosol_bargashti_show where code='" & Val(Me.t1.Text) & "' and salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "'" & " and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If Me.dt.Rows.Count > 0 Then

                t6.Clear()
                t6.Text = Me.dt.Rows.Count

            Else

                t6.Clear()


            End If

        Catch ex As Exception

        End Try

        ' set_sabt runs after t5 and t6 are refreshed, even when the totals queries failed and
        ' were swallowed.
        set_sabt()

    End Sub
End Class
