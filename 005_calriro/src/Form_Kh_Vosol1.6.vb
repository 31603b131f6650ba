' Checks a form's input and then records account links for the ticked rows of DataGridView1.
' sabt_ereor first calls date1 and tests t5, and only then touches the database. Each ticked row
' carries two accounts. For each one, the code looks up a matching row in ertabat_zirgroh_vabaste
' and either inserts it with ertabat 1 or sets ertabat on the existing row. It then sets
' noe_vabaste in moein_hasab, tafsili_hasab or tafsili_hasab2, depending on which codes are
' nonzero. Every query is scoped by salmali and the set_data codes. Option Compare Text makes
' string comparisons with = in this file ignore case.
Option Compare Text

Imports calriro.ClsFunction
Imports System.Data.SqlClient

Partial Public Class Form_Kh_Vosol1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the form before a cheque collection is saved. For every ticked row it also links
    ''' both of the row's accounts to their subgroup and flags the matching account level. It
    ''' returns False if the date or cheque check fails or a link insert fails (its error is shown),
    ''' and True once all rows are processed. Both checks run before any database write, so their
    ''' False return leaves the tables unchanged.
    ''' </summary>
    Private Function sabt_ereor() As Boolean
        ' Assigning the function name sets the return value up front. Each Exit Function below
        ' therefore returns False without assigning it again, and only the final assignment turns
        ' the result to True.
        sabt_ereor = False

        ' When date1 returns False, the function leaves without showing a message of its own, and
        ' t5 is not tested.
        If date1() = False Then
            Exit Function
        ElseIf Trim(t5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "چک مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If

        Dim i As Integer
        ' With no rows the loop is skipped, and the function goes straight to returning True once
        ' the two checks have passed.
        If DataGridView1.Rows.Count > 0 Then
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Column 6 is the tick column. The DBNull test runs first, so a cell that was
                ' never set is skipped rather than compared with True.
                If Not IsDBNull(Me.DataGridView1.Rows(i).Cells(6).Value) Then
                    ' Rows are written only when ticked and vosol is False; if vosol is True,
                    ' nothing is written and the result is still True. The row's two accounts are
                    ' handled in turn. The first uses cells 17 to 23 as code_g, code_k, code_m,
                    ' code_t, code_t2, code_groh and code_zirgroh, and the second uses cells 24 to
                    ' 30 in the same order.
                    If Me.DataGridView1.Rows(i).Cells(6).Value = True And vosol = False Then

                        Dim Dt28 As New DataTable
                        ' The lookup matches the link on the account's five codes, its code_groh
                        ' and code_zirgroh, plus salmali and the five set_data codes. Each cell
                        ' passes through Val, so a non-numeric cell becomes 0 and a cell holding
                        ' "07" is matched as 7.
                        Dt28 = objDbfunctions.FunQry(" select code_groh from ertabat_zirgroh_vabaste  where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(20).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(21).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(i).Cells(22).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(i).Cells(23).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                        ' A link is inserted only when none exists and the row has a group,
                        ' meaning code_groh is above 0; an account with group 0 never gets a link.
                        ' VB And does not short-circuit, so both sides are evaluated.
                        If Dt28.Rows.Count < 1 And Val(DataGridView1.Rows(i).Cells(22).Value.ToString) > 0 Then
                            Dim cmd1 As New SqlClient.SqlCommand
                            cmd1.Connection = setcon()
                            ' The column list and the values list match one to one, and each value
                            ' comes from a named parameter added below.
                            cmd1.CommandText = " insert into ertabat_zirgroh_vabaste (salmali,code_groh, code_v, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_zirgroh)" & _
                            "values(@salmali,@code_groh,@code_v,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_zirgroh)"

                            cmd1.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            cmd1.Parameters.AddWithValue("@code_groh", Val(DataGridView1.Rows(i).Cells(22).Value.ToString))
                            ' code_v joins the group and subgroup cell texts before calling Val.
                            ' Group 3 with subgroup 12 gives the text "312" and so the value 312,
                            ' not the sum 15. Subgroup "05" gives "305", which is 305.
                            cmd1.Parameters.AddWithValue("@code_v", Val(DataGridView1.Rows(i).Cells(22).Value.ToString & DataGridView1.Rows(i).Cells(23).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_g", Val(DataGridView1.Rows(i).Cells(17).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_k", Val(DataGridView1.Rows(i).Cells(18).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_m", Val(DataGridView1.Rows(i).Cells(19).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_t", Val(DataGridView1.Rows(i).Cells(20).Value.ToString))
                            cmd1.Parameters.AddWithValue("@code_t2", Val(DataGridView1.Rows(i).Cells(21).Value.ToString))
                            ' New links are written with ertabat already set to 1, the same value
                            ' the else branch writes onto an existing link.
                            cmd1.Parameters.AddWithValue("@ertabat", 1)
                            ' code_h is the trimmed result of Form_tarif_hasab.code_hasab, called
                            ' with this account's g, k, m, t and t2 codes in that order.
                            cmd1.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab((Val(DataGridView1.Rows(i).Cells(17).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(18).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(19).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(20).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(21).Value.ToString)))))
                            cmd1.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmd1.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmd1.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmd1.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmd1.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            cmd1.Parameters.AddWithValue("@code_zirgroh", Val(DataGridView1.Rows(i).Cells(23).Value.ToString))
                            ' The flag updates sit after ExecuteNonQuery inside the Try, so they
                            ' run only if the insert succeeded. A failed insert is shown, this
                            ' account gets no flag update and the function returns False.
                            Try
                                cmd1.ExecuteNonQuery()

                                ' The three level tests cannot overlap, and together they pick the
                                ' deepest level whose code is nonzero. m above 0 with t and t2 at
                                ' 0 flags moein_hasab. m and t above 0 with t2 at 0 flags
                                ' tafsili_hasab. All three above 0 flags tafsili_hasab2. For
                                ' example, m=4, t=0, t2=0 updates only moein_hasab. If m is 0, or
                                ' t is 0 while t2 is above 0, no level table is flagged.
                                If Val(DataGridView1.Rows(i).Cells(19).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(20).Value.ToString) = 0 And Val(DataGridView1.Rows(i).Cells(21).Value.ToString) = 0 Then

                                    ' This update matches on g, k, m and the shared context only,
                                    ' which is the key at this level.
                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                                End If

                                If Val(DataGridView1.Rows(i).Cells(19).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(20).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(21).Value.ToString) = 0 Then

                                    ' At this level the key adds code_t to g, k and m.
                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(20).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                End If

                                If Val(DataGridView1.Rows(i).Cells(19).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(20).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(21).Value.ToString) > 0 Then
                                    ' At this level the key adds code_t2 as well, so all five
                                    ' account codes must match.
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(20).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(21).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                                End If
                            Catch ex As Exception
                                ' After the error is shown, the function returns. This row's
                                ' second account and all later rows are not processed. Writes
                                ' already made for earlier rows stay in the tables, because
                                ' nothing groups them into one unit.
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Function
                            End Try

                        Else

                            ' The else branch runs either when a link already exists or when
                            ' code_groh is 0 or less. This test keeps only the first case: with a
                            ' group above 0, the lookup must have found a row.
                            If Val(DataGridView1.Rows(i).Cells(22).Value.ToString) > 0 Then

                                ' Instead of inserting, this sets ertabat to 1 on the existing
                                ' link, using the same full key as the lookup.
                                objDbfunctions.FunQry(" update  ertabat_zirgroh_vabaste set  ertabat='1'  where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(20).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(21).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(i).Cells(22).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(i).Cells(23).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                ' The level is chosen the same way as after an insert, so an
                                ' account is flagged whether its link is new or already existed.
                                If Val(DataGridView1.Rows(i).Cells(19).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(20).Value.ToString) = 0 And Val(DataGridView1.Rows(i).Cells(21).Value.ToString) = 0 Then

                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                                End If

                                If Val(DataGridView1.Rows(i).Cells(19).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(20).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(21).Value.ToString) = 0 Then

                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(20).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                End If

                                If Val(DataGridView1.Rows(i).Cells(19).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(20).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(21).Value.ToString) > 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(18).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(17).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(19).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(20).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(21).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                                End If

                            End If
                        End If

                        ' The second account repeats the same steps using cells 24 to 30, and Dt28
                        ' is reused for its lookup. This runs even when the first account had
                        ' group 0 and was skipped.
                        Dt28 = objDbfunctions.FunQry(" select code_groh from ertabat_zirgroh_vabaste  where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(28).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(i).Cells(29).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(i).Cells(30).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)

                        ' The rule is the same as for the first account: insert only when no link
                        ' exists and cell 29, the group, is above 0.
                        If Dt28.Rows.Count < 1 And Val(DataGridView1.Rows(i).Cells(29).Value.ToString) > 0 Then

                            Dim cmd2 As New SqlClient.SqlCommand
                            ' This command is separate from cmd1 so the second account's insert
                            ' carries its own parameter set.
                            cmd2.Connection = setcon()

                            cmd2.CommandText = " insert into ertabat_zirgroh_vabaste (salmali,code_groh, code_v, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_zirgroh)" & _
                            "values(@salmali,@code_groh,@code_v,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_zirgroh)"


                            cmd2.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            cmd2.Parameters.AddWithValue("@code_groh", Val(DataGridView1.Rows(i).Cells(29).Value.ToString))
                            ' This is the same joining rule as for the first account, using cells
                            ' 29 and 30. Group "2" with subgroup "1" gives code_v 21.
                            cmd2.Parameters.AddWithValue("@code_v", Val(DataGridView1.Rows(i).Cells(29).Value.ToString & DataGridView1.Rows(i).Cells(30).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_g", Val(DataGridView1.Rows(i).Cells(24).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_k", Val(DataGridView1.Rows(i).Cells(25).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_m", Val(DataGridView1.Rows(i).Cells(26).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_t", Val(DataGridView1.Rows(i).Cells(27).Value.ToString))
                            cmd2.Parameters.AddWithValue("@code_t2", Val(DataGridView1.Rows(i).Cells(28).Value.ToString))
                            cmd2.Parameters.AddWithValue("@ertabat", 1)
                            ' code_h is built from this account's codes in cells 24 to 28, in the
                            ' same argument order as for the first account.
                            cmd2.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab((Val(DataGridView1.Rows(i).Cells(24).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(25).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(26).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(27).Value.ToString)), (Val(DataGridView1.Rows(i).Cells(28).Value.ToString)))))
                            cmd2.Parameters.AddWithValue("@code_a", set_data.code_a)
                            cmd2.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            cmd2.Parameters.AddWithValue("@code_b", set_data.code_b)
                            cmd2.Parameters.AddWithValue("@code_da", set_data.code_da)
                            cmd2.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            cmd2.Parameters.AddWithValue("@code_zirgroh", Val(DataGridView1.Rows(i).Cells(30).Value.ToString))
                            ' As above, the flags are set only if this insert succeeded, and a
                            ' failure is shown and returns False.
                            Try
                                cmd2.ExecuteNonQuery()

                                ' Cells 26, 27 and 28 play the roles of m, t and t2 here, and they
                                ' choose the level table exactly as for the first account.
                                If Val(DataGridView1.Rows(i).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(27).Value.ToString) = 0 And Val(DataGridView1.Rows(i).Cells(28).Value.ToString) = 0 Then

                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                                End If

                                If Val(DataGridView1.Rows(i).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(28).Value.ToString) = 0 Then

                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                End If

                                If Val(DataGridView1.Rows(i).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(28).Value.ToString) > 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(28).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                End If
                            Catch ex As Exception
                                ' If this insert fails, the first account's writes for this row
                                ' are already done and stay in place while the function returns.
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Function
                            End Try

                        Else
                            ' As for the first account, only a group above 0 reaches the update,
                            ' and such a group implies the lookup found a link.
                            If Val(DataGridView1.Rows(i).Cells(29).Value.ToString) > 0 Then

                                ' The existing link for the second account gets ertabat 1, matched
                                ' on the same keys used by its lookup.
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(28).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(i).Cells(29).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(i).Cells(30).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)

                                ' The level is flagged here just as in the insert path, so the
                                ' result does not depend on whether the link already existed.
                                If Val(DataGridView1.Rows(i).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(27).Value.ToString) = 0 And Val(DataGridView1.Rows(i).Cells(28).Value.ToString) = 0 Then

                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
                                End If

                                If Val(DataGridView1.Rows(i).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(28).Value.ToString) = 0 Then

                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                End If

                                If Val(DataGridView1.Rows(i).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(28).Value.ToString) > 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(i).Cells(25).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(i).Cells(24).Value.ToString) & "'and code_m='" & Val(DataGridView1.Rows(i).Cells(26).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(i).Cells(27).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(i).Cells(28).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)

                                End If
                            End If
                        End If

                    End If

                End If
            Next
        End If

        ' Reached only when both checks passed and every link insert succeeded.
        sabt_ereor = True


    End Function


End Class
