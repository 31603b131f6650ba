' Checks an account code typed into the current row of DataGridView1 against the database and
' fills that row's code columns from the match. The first routine reads column 7 and looks it up
' in serch_hasab_vabaste. When asked, it also replaces the row's daramad_daramad record in one
' transaction. The second routine reads column 8 and looks it up among bank accounts in hasab_kol.
' Both routines branch the same way: no match clears the row's codes and shows an error, several
' matches open a chooser dialog, and exactly one match copies its codes into the row. They share
' the form's fiscal-year and organisation fields (id_salmali, code_a to code_dy), the position
' fields m and k, and the filter field Form_sanad_ha1a.s3, and they expect CurrentRow and
' CurrentCell to be set.
Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    Private Function test_code_hasab_1(ByVal c_edite As Boolean) As Boolean
        'كنترل كد حساب
        Try
            Dim ts As New DataTable
            ' From fiscal year 1399 on, when NoeMali is 1, accounts whose code_g is 8 only match
            ' if they carry a group (code_groh > 0); otherwise the two queries are identical.
            If NoeMali = 1 And salmali > 1398 Then
                ' ShartCodeHesab is spliced in directly before "salmali", so it must be empty or
                ' end with a connector such as "and" to keep the WHERE clause valid. Doubling
                ' single quotes keeps a typed apostrophe inside the quoted literal, so "O'1"
                ' becomes 'O''1'.
                ts = objDbfunctions.FunQry(" select code_hv as code_h,code_g,code_k,code_m,code_t,code_t2,name_hv as name_h,code_groh,code_zirgroh from  serch_hasab_vabaste where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali.ToString) & "  and (code_g<>8 or (code_g=8 and code_groh>0)) and code_hv='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            Else
                ts = objDbfunctions.FunQry(" select code_hv as code_h,code_g,code_k,code_m,code_t,code_t2,name_hv as name_h,code_groh,code_zirgroh from  serch_hasab_vabaste where " & ShartCodeHesab & " salmali  =" & Trim(id_salmali.ToString) & "   and code_hv='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)

            End If

            ' No account matches: the typed code is erased and every derived code column is reset,
            ' so the row cannot keep codes from an earlier match.
            If ts.Rows.Count < 1 Then
                DataGridView1.CurrentCell.Value = ""
                ' m and k remember the row and column of the edited cell for other form code; they
                ' are written before any dialog appears.
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(13).Value = 0
                DataGridView1.CurrentRow.Cells(14).Value = 0
                DataGridView1.CurrentRow.Cells(15).Value = 0
                DataGridView1.CurrentRow.Cells(16).Value = 0
                DataGridView1.CurrentRow.Cells(17).Value = 0
                DataGridView1.CurrentRow.Cells(35).Value = 0
                DataGridView1.CurrentRow.Cells(39).Value = 0

                DataGridView1.CurrentRow.Cells(37).Value = ""
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
            ' The code is ambiguous, so the same columns are cleared and the user picks the
            ' account in a chooser dialog.
            If ts.Rows.Count > 1 Then
                ' This filter fragment restricts the lookup to the typed code; it is set only for
                ' the lifetime of the modal dialog and emptied once the dialog returns.
                Form_sanad_ha1a.s3 = " and code_h='" & Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString).Replace("'", "''") & "'"
                DataGridView1.CurrentCell.Value = ""
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(13).Value = 0
                DataGridView1.CurrentRow.Cells(14).Value = 0
                DataGridView1.CurrentRow.Cells(15).Value = 0
                DataGridView1.CurrentRow.Cells(16).Value = 0
                DataGridView1.CurrentRow.Cells(17).Value = 0
                DataGridView1.CurrentRow.Cells(35).Value = 0
                DataGridView1.CurrentRow.Cells(39).Value = 0

                DataGridView1.CurrentRow.Cells(37).Value = ""


                ' noe is assigned before ShowDialog because ShowDialog blocks until the chooser
                ' closes; 3 is the mode used for this column.
                Form_entakhab_hasab_daryaft1.noe = 3
                Form_entakhab_hasab_daryaft1.ShowDialog()
                Form_sanad_ha1a.s3 = ""
                Exit Function

            End If
            ' Query column order is code_h, code_g, code_k, code_m, code_t, code_t2, name_h,
            ' code_groh, code_zirgroh. Indexes 1 to 5 go to cells 13 to 17, 7 and 8 go to cells 35
            ' and 36, and 6 (the name) goes to cell 37. Val turns an empty or non-numeric value
            ' into 0.
            If ts.Rows.Count = 1 Then
                DataGridView1.CurrentRow.Cells(13).Value = Val(ts.Rows(0)(1).ToString)
                DataGridView1.CurrentRow.Cells(14).Value = Val(ts.Rows(0)(2).ToString)
                DataGridView1.CurrentRow.Cells(15).Value = Val(ts.Rows(0)(3).ToString)
                DataGridView1.CurrentRow.Cells(16).Value = Val(ts.Rows(0)(4).ToString)
                DataGridView1.CurrentRow.Cells(17).Value = Val(ts.Rows(0)(5).ToString)
                DataGridView1.CurrentRow.Cells(35).Value = Val(ts.Rows(0)(7).ToString)
                DataGridView1.CurrentRow.Cells(36).Value = Val(ts.Rows(0)(8).ToString)

                DataGridView1.CurrentRow.Cells(37).Value = Trim(ts.Rows(0)(6).ToString)
                ' Only in edit mode is the match written to daramad_daramad, keyed by the row id
                ' held in cell 33.
                If c_edite Then
                    ' The delete uses literal values rather than parameters. Val reads the leading
                    ' number of the id, so "12a" gives 12 and an empty cell gives 0.
                    Dim deleteText As String = "delete from  daramad_daramad  where  id='" & Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) & "'  and salmali='" & id_salmali.ToString & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' "

                    Dim cmd = New SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    ' The insert reuses cells 13 to 17, 35 and 36 that were filled just above, so
                    ' those assignments must happen before this point.
                    cmd.CommandText = "insert into daramad_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    cmd.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(33).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_g_daramad", Val(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_daramad", Val(DataGridView1.CurrentRow.Cells(14).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m_daramad", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t_daramad", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t2_daramad", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                    cmd.Parameters.AddWithValue("@salmali", id_salmali.ToString)
                    ' mablag_chek comes from the amount in column 2 of the row.
                    cmd.Parameters.AddWithValue("@mablag_chek", Val(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_gv_daramad", Val(DataGridView1.CurrentRow.Cells(35).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zv_daramad", Val(DataGridView1.CurrentRow.Cells(36).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    Try
                        ' Delete then insert run inside one transaction on one command, so the row
                        ' is either fully replaced or left untouched. The parameters stay attached
                        ' while the delete runs, and the delete text references none of them.
                        cmd.Transaction = cmd.Connection.BeginTransaction()
                        Dim insertText As String = cmd.CommandText
                        cmd.CommandText = deleteText
                        cmd.ExecuteNonQuery()
                        cmd.CommandText = insertText
                        cmd.ExecuteNonQuery()
                        cmd.Transaction.Commit()
                    Catch ex As Exception
                        ' On any failure the transaction is undone and the database error text is
                        ' shown; the grid keeps the values already copied in.
                        If cmd.Transaction IsNot Nothing Then cmd.Transaction.Rollback()
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try

                End If

            End If
        Catch ex As Exception
            ' Any other error, such as a database or cell access failure, is reported as its
            ' message and the function ends.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function

    Private Function test_code_hasab_2() As Boolean
        Try
            Dim ts As New DataTable
            ' The lookup is limited to accounts with code_g 1 and code_k equal to code_k_bank,
            ' within the same fiscal year and organisation codes, using the code typed in column
            ' 8.
            ts = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2 from hasab_kol where  code_g='1' and code_k=" & code_k_bank & " and salmali=" & Trim(id_salmali.ToString) & " and code_h='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.DataTable)
            If ts.Rows.Count < 1 Then
                DataGridView1.CurrentCell.Value = ""
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(18).Value = 0
                DataGridView1.CurrentRow.Cells(19).Value = 0
                DataGridView1.CurrentRow.Cells(20).Value = 0
                DataGridView1.CurrentRow.Cells(21).Value = 0
                DataGridView1.CurrentRow.Cells(22).Value = 0

                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Function
            End If
            ' Several bank accounts match: the codes in cells 18 to 22 are zeroed, but the typed
            ' code is left in the cell while the chooser opens in mode 4.
            If ts.Rows.Count > 1 Then
                Form_sanad_ha1a.s3 = " and code_h='" & Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString).Replace("'", "''") & "'"

                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(18).Value = 0
                DataGridView1.CurrentRow.Cells(19).Value = 0
                DataGridView1.CurrentRow.Cells(20).Value = 0
                DataGridView1.CurrentRow.Cells(21).Value = 0
                DataGridView1.CurrentRow.Cells(22).Value = 0

                Form_entakhab_hasab_asli.noe = 4
                Form_entakhab_hasab_asli.ShowDialog()
                Form_sanad_ha1a.s3 = ""



                Exit Function
            End If
            If ts.Rows.Count = 1 Then
                ' Indexes 1 to 5 (code_g to code_t2) go into cells 18 to 22.
                DataGridView1.CurrentRow.Cells(18).Value = Val(ts.Rows(0)(1).ToString)
                DataGridView1.CurrentRow.Cells(19).Value = Val(ts.Rows(0)(2).ToString)
                DataGridView1.CurrentRow.Cells(20).Value = Val(ts.Rows(0)(3).ToString)
                DataGridView1.CurrentRow.Cells(21).Value = Val(ts.Rows(0)(4).ToString)
                DataGridView1.CurrentRow.Cells(22).Value = Val(ts.Rows(0)(5).ToString)


                ' The relation check builds its key from cells 18 to 22 just written, so it only
                ' sees the newly matched account; ts is reused for this second result.
                ts = objDbfunctions.FunQry(" select * from ertabat_groh_vabaste where salmali=" & Trim(id_salmali.ToString) & "  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "'and code_k='" & Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString) & "'and code_m='" & Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString) & "'and code_t='" & Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "' and code_t2='" & Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString) & "' and ertabat > 0  ", ClsFunction.DataType.DataTable)

                ' With no positive relation (ertabat > 0) for that account, the grid's
                ' selected-cell background is set to white.
                If ts.Rows.Count < 1 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    Try

                    Catch ex As Exception

                    End Try
                End If
            End If
        Catch ex As Exception
            ' Query or grid errors are shown as their message text; the cells already written keep
            ' their values.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Function

End Class
