' Checks account codes typed into rows of DataGridView1 against the account tables for the current
' fiscal year (id_salmali) and the organization keys code_a, code_sh, code_b, code_da and code_dy,
' then copies the matched account's level codes into other columns of the same row.
' test_code_hasab_1, _2 and _3 check the codes in columns 7, 8 and 10, and fill columns 13–17 with
' 35–37, 18–22, and 25–29. test_h_v_1 checks the dependent code in column 9 against the codes that
' test_code_hasab_2 writes into columns 18–22, so those columns must already be filled for it to
' find a match. When nothing matches, the row's derived cells are reset and the cell's position is
' stored in the shared fields m and k; when several rows match, a modal selection form opens with
' a filter passed through shared fields. Only test_code_hasab_1 writes to the database, replacing
' one daryaft_daramad row inside a transaction.
Imports System.Data.SqlClient
Imports mivirel.modPublic
Imports System.Math
Partial Public Class Form_Kh_Daryaft2
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Looks up the code in column 7 in serch_hasab_vabaste and branches on how many rows match:
    ''' none, several, or exactly one. When c_edite is True, a single match is also saved to
    ''' daryaft_daramad. When c_edite is False, several matches leave the row unchanged, because
    ''' neither branch below applies.
    ''' </summary>
    Private Function test_code_hasab_1(ByVal c_edite As Boolean) As Boolean
        Dim result As Boolean = False
        Try
            Dim DT_h As New DataTable
            ' code_hv and name_hv are aliased, so result columns 0–8 are code_h, code_g, code_k,
            ' code_m, code_t, code_t2, name_h, code_groh and code_zirgroh. The index reads below
            ' depend on that order. ShartCodeHesab is placed in front of the salmali condition,
            ' and doubling single quotes lets a code containing an apostrophe still form a valid
            ' literal.
            DT_h = objDbfunctions.FunQry(" select code_hv as code_h,code_g,code_k,code_m,code_t,code_t2,name_hv as name_h,code_groh,code_zirgroh from " _
                                                 & " " + "" + " serch_hasab_vabaste where " & ShartCodeHesab & " salmali " + " =" + CStr(Val(id_salmali)) _
                        & "  and code_hv='" + Replace(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                                 ClsFunction.DataType.DataTable)

            ' No match: the typed code is blanked and every cell derived from it is reset, so
            ' stale codes from an earlier account stay out of the row.
            If DT_h.Rows.Count < 1 Then
                DataGridView1.CurrentCell.Value = ""

                ' The row and column of the rejected cell are kept in the form-level fields m and
                ' k.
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
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Function
            End If
            ' Example: one match with 0 in the amount column (2) and c_edite True takes this
            ' branch and asks for the amount. One match with a nonzero amount goes to the ElseIf
            ' instead. Val turns an empty or non-numeric amount into 0.
            If (DT_h.Rows.Count > 1 Or Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = 0) And c_edite = True Then
                ' The filter clause is stored on Form_sanad_ha1a only while the selection dialog
                ' is open, and it is blanked once the dialog returns.
                Form_sanad_ha1a.s3 = " and code_h='" + Replace(Trim(DataGridView1.CurrentRow.Cells(7).Value.ToString), "'", "''") + "'"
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
                ' noe is set on the selection form before it is shown.
                Form_entakhab_hasab_daryaft1.noe = 3
                ' The selection dialog opens only when an amount exists. Otherwise the user is
                ' sent back to enter it first.
                If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) <> 0 Then
                    Form_entakhab_hasab_daryaft1.ShowDialog()
                Else
                    Pmsgbox.ShowMessage(1, "لطفا مبلغ را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
               MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    m = DataGridView1.CurrentCell.RowIndex
                    ' k points at column 2, the amount column read above, rather than at the code
                    ' cell.
                    k = 2
                    Exit Function
                End If
                Form_sanad_ha1a.s3 = ""
            ElseIf DT_h.Rows.Count = 1 Then
                ' Maps the result columns into the row: code_g..code_t2 into 13–17, code_groh into
                ' 35, code_zirgroh into 36 and the account name into 37. Val turns a null or empty
                ' field into 0.
                DataGridView1.CurrentRow.Cells(13).Value = Val(DT_h.Rows(0)(1).ToString())
                DataGridView1.CurrentRow.Cells(14).Value = Val(DT_h.Rows(0)(2).ToString())
                DataGridView1.CurrentRow.Cells(15).Value = Val(DT_h.Rows(0)(3).ToString())
                DataGridView1.CurrentRow.Cells(16).Value = Val(DT_h.Rows(0)(4).ToString())
                DataGridView1.CurrentRow.Cells(17).Value = Val(DT_h.Rows(0)(5).ToString())
                DataGridView1.CurrentRow.Cells(35).Value = Val(DT_h.Rows(0)(7).ToString())
                DataGridView1.CurrentRow.Cells(36).Value = Val(DT_h.Rows(0)(8).ToString())
                DataGridView1.CurrentRow.Cells(37).Value = Trim(DT_h.Rows(0)(6).ToString())
                ' The row is persisted only in edit mode. A plain check fills the grid without
                ' touching the database.
                If c_edite = True Then
                    Dim conr9a As New SqlClient.SqlCommand
                    conr9a.Connection = ClsFunction.setcon()
                    ' The delete is keyed by the row id in column 33 plus the fiscal year and
                    ' organization keys. It shares conr9a's connection so both commands can join
                    ' one transaction.
                    Dim conr9d As New SqlClient.SqlCommand("delete from  daryaft_daramad " _
                        & " where  id='" & CStr(Val(DataGridView1.CurrentRow.Cells(33).Value.ToString)) & "'  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", conr9a.Connection)
                    ' The insert copies the cells just filled, together with the amount from
                    ' column 2 as mablag_chek, under the same id. The delete-then-insert pair
                    ' therefore leaves one row per id.
                    conr9a.CommandText = "insert into daryaft_daramad(id, code_g_daramad, code_k_daramad, code_m_daramad, code_t_daramad, code_t2_daramad, salmali, mablag_chek,code_gv_daramad,code_zv_daramad ,  code_a, code_sh, code_b, code_da, code_dy)values(@id,@code_g_daramad,@code_k_daramad,@code_m_daramad,@code_t_daramad,@code_t2_daramad,@salmali,@mablag_chek,@code_gv_daramad,@code_zv_daramad ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
                    conr9a.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(33).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_g_daramad", Val(DataGridView1.CurrentRow.Cells(13).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_k_daramad", Val(DataGridView1.CurrentRow.Cells(14).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_m_daramad", Val(DataGridView1.CurrentRow.Cells(15).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_t_daramad", Val(DataGridView1.CurrentRow.Cells(16).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_t2_daramad", Val(DataGridView1.CurrentRow.Cells(17).Value.ToString))
                    conr9a.Parameters.AddWithValue("@salmali", id_salmali) 'id_salmali
                    conr9a.Parameters.AddWithValue("@mablag_chek", Val(DataGridView1.CurrentRow.Cells(2).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_gv_daramad", Val(DataGridView1.CurrentRow.Cells(35).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_zv_daramad", Val(DataGridView1.CurrentRow.Cells(36).Value.ToString))
                    conr9a.Parameters.AddWithValue("@code_a", code_a)
                    conr9a.Parameters.AddWithValue("@code_sh", code_sh)
                    conr9a.Parameters.AddWithValue("@code_b", code_b)
                    conr9a.Parameters.AddWithValue("@code_da", code_da)
                    conr9a.Parameters.AddWithValue("@code_dy", code_dy)
                    Try
                        ' The transaction is on the shared connection, so it is begun here and always
                        ' ended below; one left open would fail every other query on it.
                        conr9a.Transaction = conr9a.Connection.BeginTransaction()
                        conr9d.Transaction = conr9a.Transaction
                        ' The delete must run before the insert. If the order were swapped, the
                        ' freshly inserted row would be removed too.
                        conr9d.ExecuteNonQuery()
                        conr9a.ExecuteNonQuery()
                        conr9a.Transaction.Commit()

                    Catch ex As Exception
                        ' If BeginTransaction itself fails, Transaction is still Nothing, and this
                        ' check keeps Rollback from being called on it.
                        If conr9a.Transaction IsNot Nothing Then conr9a.Transaction.Rollback()
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                            MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End Try
                End If

            End If

        Catch ex As Exception
            ' Any failure above, including ToString on a cell whose Value is Nothing, is reported
            ' here, and the grid is left as far as it got.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

        ' result is never assigned, so every path returns False. Callers learn the outcome only
        ' from the grid cells and m, k.
        Return (result)
    End Function
    ''' <summary>
    ''' Checks the code in column 8 against hasab_kol and fills columns 18–22 with its five level
    ''' codes. It has no edit flag and never writes to the database.
    ''' </summary>
    Private Function test_code_hasab_2() As Boolean
        Dim result As Boolean = False

        Try
            Dim DT_h As New DataTable
            ' Only six columns are selected, so indices 1–5 below are code_g through code_t2.
            DT_h = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2 from " _
                                               & " " + "" + " hasab_kol where " & ShartCodeHesab & " salmali " + " =" + CStr(Val(id_salmali)) _
           & " and code_h='" + Replace(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                               ClsFunction.DataType.DataTable)
            If DT_h.Rows.Count < 1 Then
                DataGridView1.CurrentCell.Value = ""
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(18).Value = 0
                DataGridView1.CurrentRow.Cells(19).Value = 0
                DataGridView1.CurrentRow.Cells(20).Value = 0
                DataGridView1.CurrentRow.Cells(21).Value = 0
                DataGridView1.CurrentRow.Cells(22).Value = 0
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
          MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Function
            End If

            ' Several accounts share this code, so the user picks one from
            ' Form_entakhab_hasab_asli, with noe set to 4 and the clause in s3 restricting the
            ' list to this code.
            If DT_h.Rows.Count > 1 Then
                Form_sanad_ha1a.s3 = " and code_h='" + Replace(Trim(DataGridView1.CurrentRow.Cells(8).Value.ToString), "'", "''") + "'"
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
            ElseIf DT_h.Rows.Count = 1 Then
                ' With one match the five level codes are copied, and those cell values are then
                ' used to search ertabat_groh_vabaste for link rows with ertabat above 0.
                DataGridView1.CurrentRow.Cells(18).Value = Val(DT_h.Rows(0)(1).ToString())
                DataGridView1.CurrentRow.Cells(19).Value = Val(DT_h.Rows(0)(2).ToString())
                DataGridView1.CurrentRow.Cells(20).Value = Val(DT_h.Rows(0)(3).ToString())
                DataGridView1.CurrentRow.Cells(21).Value = Val(DT_h.Rows(0)(4).ToString())
                DataGridView1.CurrentRow.Cells(22).Value = Val(DT_h.Rows(0)(5).ToString())
                ' The codes are compared as trimmed text of the cells just filled, so they match
                ' the stored values in the form Val produced.
                DT_h = objDbfunctions.FunQry(" select * from " _
                                            & "" + "" + "ertabat_groh_vabaste where " _
                                            & "salmali" + "=" + CStr(Val(id_salmali)) _
                                            & " and code_g" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString), "'", "''") + "'" + "and code_k" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString), "'", "''") + "'" + "and code_m" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString), "'", "''") + "'" + "and code_t" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString), "'", "''") + "'" + " and code_t2" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString), "'", "''") + "'" + " and ertabat > 0   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", _
                                                ClsFunction.DataType.DataTable)
                If DT_h.Rows.Count < 1 Then
                    ' When the account has no link rows, the grid's default selection background
                    ' is set to white. This applies to the whole grid, not only to this row.
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    Try
                    Catch ex As Exception

                    End Try

                End If
            End If
        Catch ex As Exception

        End Try

        ' As in test_code_hasab_1, this always returns False, and exceptions are swallowed by the
        ' empty Catch above.
        Return (result)
    End Function

    ''' <summary>
    ''' Does the same for the code in column 10, filling columns 25–29. It differs in passing noe 5
    ''' to the selection form and in moving the focus when the account has no links.
    ''' </summary>
    Private Function test_code_hasab_3() As Boolean
        Dim result As Boolean = False
        Try
            Dim DT_h As New DataTable
            DT_h = objDbfunctions.FunQry(" select code_h,code_g,code_k,code_m,code_t,code_t2 from " _
                                           & " " + "" + " hasab_kol where " & ShartCodeHesab & " salmali " + " =" + CStr(Val(id_salmali)) _
       & " and code_h='" + Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") + "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", _
                                           ClsFunction.DataType.DataTable)
            If DT_h.Rows.Count < 1 Then
                DataGridView1.CurrentCell.Value = ""
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(25).Value = 0
                DataGridView1.CurrentRow.Cells(26).Value = 0
                DataGridView1.CurrentRow.Cells(27).Value = 0
                DataGridView1.CurrentRow.Cells(28).Value = 0
                DataGridView1.CurrentRow.Cells(29).Value = 0
                Pmsgbox.ShowMessage(1, "کد حساب موجود نمی باشد ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
     MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                Exit Function
            End If

            ' Several matches reset columns 25–29 and defer to the selection form, with s3 limited
            ' to this code for the length of the dialog.
            If DT_h.Rows.Count > 1 Then
                Form_sanad_ha1a.s3 = " and code_h='" + Replace(Trim(DataGridView1.CurrentRow.Cells(10).Value.ToString), "'", "''") + "'"
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(25).Value = 0
                DataGridView1.CurrentRow.Cells(26).Value = 0
                DataGridView1.CurrentRow.Cells(27).Value = 0
                DataGridView1.CurrentRow.Cells(28).Value = 0
                DataGridView1.CurrentRow.Cells(29).Value = 0
                Form_entakhab_hasab_asli.noe = 5
                Form_entakhab_hasab_asli.ShowDialog()
                Form_sanad_ha1a.s3 = ""
            ElseIf DT_h.Rows.Count = 1 Then
                DataGridView1.CurrentRow.Cells(25).Value = Val(DT_h.Rows(0)(1).ToString())
                DataGridView1.CurrentRow.Cells(26).Value = Val(DT_h.Rows(0)(2).ToString())
                DataGridView1.CurrentRow.Cells(27).Value = Val(DT_h.Rows(0)(3).ToString())
                DataGridView1.CurrentRow.Cells(28).Value = Val(DT_h.Rows(0)(4).ToString())
                DataGridView1.CurrentRow.Cells(29).Value = Val(DT_h.Rows(0)(5).ToString())
                ' Checks the codes just copied into 25–29 against ertabat_groh_vabaste, with the
                ' same organization keys and ertabat above 0.
                DT_h = objDbfunctions.FunQry(" select * from " _
                                                     & "" + "" + "ertabat_groh_vabaste where " _
                                                     & "salmali" + "=" + CStr(Val(id_salmali)) _
                                                     & " and code_g" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(25).Value.ToString), "'", "''") + "'" + "and code_k" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(26).Value.ToString), "'", "''") + "'" + "and code_m" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(27).Value.ToString), "'", "''") + "'" + "and code_t" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(28).Value.ToString), "'", "''") + "'" + " and code_t2" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(29).Value.ToString), "'", "''") + "'" + " and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", _
                                                       ClsFunction.DataType.DataTable)
                ' With no link rows, the selection colour is reset and the current cell jumps to
                ' column 12 of the same row.
                If DT_h.Rows.Count < 1 Then
                    DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
                    Try
                        ' Setting CurrentCell can throw while the grid is in the middle of another
                        ' cell change. The empty Catch drops such a failure and leaves the focus
                        ' where it was.
                        DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.CurrentCell.RowIndex).Cells(12)

                    Catch ex As Exception

                    End Try

                End If
            End If

        Catch ex As Exception

        End Try

        Return (result)
    End Function

    ''' <summary>
    ''' Checks the dependent code in column 9 against the account already held in columns 18–22, and
    ''' fills columns 23 and 24 with its group and subgroup codes. There is no Try here, so a query
    ''' or conversion error reaches the caller.
    ''' </summary>
    Private Sub test_h_v_1()
        Dim DT_v_1 As New DataTable
        Dim code_v As Integer

        ' code_v is compared as a number, so an empty cell becomes 0. The five account codes are
        ' compared as trimmed text.
        DT_v_1 = objDbfunctions.FunQry(" select code_groh,code_zirgroh from " _
                                        & "" + "ertabat_zirgroh_vabaste_show" + " where " _
                                        & "code_v" + "=" + CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)) + " and salmali" + "=" + CStr(Val(id_salmali)) _
                                        & " and code_g" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString), "'", "''") + "'" + "and code_k" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(19).Value.ToString), "'", "''") + "'" + "and code_m" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(20).Value.ToString), "'", "''") + "'" + "and code_t" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(21).Value.ToString), "'", "''") + "'" + "and code_t2" + "='" + Replace(Trim(DataGridView1.CurrentRow.Cells(22).Value.ToString), "'", "''") + "' " + " and ertabat > 0  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", _
                                                      ClsFunction.DataType.DataTable)
        ' No link between this dependent code and the account: the code is cleared, its derived
        ' group cells are zeroed and the cell position is kept in m, k.
        If DT_v_1.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "کد وابسته تعریف نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, _
                                MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            DataGridView1.CurrentRow.Cells(9).Value = ""
            DataGridView1.CurrentRow.Cells(23).Value = 0
            DataGridView1.CurrentRow.Cells(24).Value = 0
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        ElseIf DataGridView1.CurrentCell.ColumnIndex = 9 And edite_vabste = True Then
            ' Exactly one link gives code_groh and code_zirgroh directly. Several links need the
            ' user to choose.
            If DT_v_1.Rows.Count = 1 Then
                DataGridView1.CurrentRow.Cells(23).Value = Val(DT_v_1.Rows(0)(0).ToString())
                DataGridView1.CurrentRow.Cells(24).Value = Val(DT_v_1.Rows(0)(1).ToString())
            Else
                ' The code is read before column 9 is cleared two lines below, because the filter
                ' for the selection form is built from it. A value beyond Integer range makes CInt
                ' throw.
                code_v = CInt(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString()))
                DataGridView1.CurrentRow.Cells(9).Value = ""
                DataGridView1.CurrentRow.Cells(23).Value = 0
                DataGridView1.CurrentRow.Cells(24).Value = 0
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                Form_entakhab_hasab_vabaste11.noe = 3
                ' The filter is built from CStr(Val(...)) of each cell, so its numbers are
                ' normalized; for example a cell holding " 07" appears as '7' here, while the
                ' lookup above compared the trimmed text "07".
                Form_entakhab_hasab_vabaste11.shart = " and (code_g='" & CStr(Val(DataGridView1.CurrentRow.Cells(18).Value.ToString)) & "' and code_k='" & CStr(Val(DataGridView1.CurrentRow.Cells(19).Value.ToString)) & "' and  code_m='" & CStr(Val(DataGridView1.CurrentRow.Cells(20).Value.ToString)) & "' and  code_t='" & CStr(Val(DataGridView1.CurrentRow.Cells(21).Value.ToString)) & "' and code_t2='" & CStr(Val(DataGridView1.CurrentRow.Cells(22).Value.ToString)) & "' and code_v='" & CInt(code_v) & "' ) "
                ' The dialog is modal, so this method resumes only after the selection form
                ' closes.
                Form_entakhab_hasab_vabaste11.ShowDialog()
            End If
        End If
    End Sub

End Class
