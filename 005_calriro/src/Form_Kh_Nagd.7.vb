' Checks the form's input and records group links for the accounts in the selected rows of
' DataGridView1. sabt_ereor first checks the date through date1 and requires t5 and t7 to be
' non-blank. It then walks the grid, and for each row flagged in column 8 while nagde is False it
' handles two account sides the same way, cells 13 to 19 and cells 20 to 26. For each side it
' either inserts an ertabat_zirgroh_vabaste row or sets ertabat on the existing one, then sets
' noe_vabaste on the deepest non-zero ledger level. Every query is scoped by set_data.id_salmali
' and set_data's code_a, code_sh, code_b, code_da and code_dy, so those must be set before a call.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the date check passes, t5 and t7 are non-blank, and every selected
    ''' row finishes both sides without an exception caught here. Each Exit Function leaves the
    ''' implicit return value at its Boolean default, False, so any early exit means failure.
    ''' Database writes made for earlier rows are not undone when a later step fails.
    ''' </summary>
    Private Function sabt_ereor() As Boolean
        ' Stays False until the grid loop completes, and the early exits never reach the
        ' assignment that sets it to True.
        Dim chekes_ok_ As Boolean = False
        ' The date is checked before the fields, so a date failure stops the call before either
        ' field message can appear.
        If Me.date1() = False Then
            Exit Function
        End If
        ' Trim makes a field holding only spaces count as blank.
        If Trim(Me.t5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب بانک را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        ' This check runs only after t5 passes, so one call shows at most one field message.
        If Trim(Me.t7.Text) = "" Then
            Pmsgbox.ShowMessage(1, "چک مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Function
        End If
        ' An empty grid skips all link work, and the function returns True once the date and field
        ' checks pass.
        If DataGridView1.Rows.Count > 0 Then
            For R As Integer = 0 To DataGridView1.Rows.Count - 1
                ' A row whose column 8 is DBNull, or holds anything other than True, gets no link
                ' work.
                If Not IsDBNull(DataGridView1.Rows(R).Cells(8).Value) Then
                    ' While nagde is True, no row is processed, whatever column 8 holds. VB's And
                    ' evaluates both operands.
                    If DataGridView1.Rows(R).Cells(8).Value = True And nagde = False Then
                        Dim DT1 As New DataTable
                        ' First side: cells 13 to 19 hold the g, k, m, t, t2, groh and zirgroh
                        ' codes. Each goes through Val, so "12" becomes 12, text like "12a"
                        ' becomes 12, and blank or non-numeric text becomes 0. DT1 receives any
                        ' existing link that matches all seven codes plus salmali and the five
                        ' set_data codes.
                        DT1 = objDbfunctions.FunQry(" select code_groh from ertabat_zirgroh_vabaste  where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(16).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(17).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(R).Cells(18).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(R).Cells(19).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        ' An insert needs two things: no matching link and a positive groh. A row
                        ' with groh 0 falls to the Else branch, where the same groh guard skips
                        ' it, so groh 0 writes nothing for this side.
                        If DT1.Rows.Count < 1 And Val(DataGridView1.Rows(R).Cells(18).Value.ToString) > 0 Then
                            Dim sqlcom As New SqlClient.SqlCommand
                            sqlcom.Connection = ClsFunction.setcon()
                            ' The insert writes ertabat 1, the same value the Else branch sets on
                            ' an existing link. Either branch therefore leaves the link with
                            ' ertabat 1.
                            sqlcom.CommandText = " insert into ertabat_zirgroh_vabaste (salmali,code_groh, code_v, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_zirgroh )values(@salmali,@code_groh,@code_v,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_zirgroh )"
                            sqlcom.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            sqlcom.Parameters.AddWithValue("@code_groh", Val(DataGridView1.Rows(R).Cells(18).Value.ToString))
                            ' code_v joins the groh and zirgroh texts before Val. For example,
                            ' groh "3" and zirgroh "12" give "312", which is stored as 312.
                            sqlcom.Parameters.AddWithValue("@code_v", Val(DataGridView1.Rows(R).Cells(18).Value.ToString & DataGridView1.Rows(R).Cells(19).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_g", Val(DataGridView1.Rows(R).Cells(13).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_k", Val(DataGridView1.Rows(R).Cells(14).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_m", Val(DataGridView1.Rows(R).Cells(15).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_t", Val(DataGridView1.Rows(R).Cells(16).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_t2", Val(DataGridView1.Rows(R).Cells(17).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@ertabat", 1)
                            ' code_h is the trimmed result of Form_tarif_hasab.code_hasab, called
                            ' with the Val'd codes in the order g, k, m, t, t2.
                            sqlcom.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(DataGridView1.Rows(R).Cells(13).Value.ToString), Val(DataGridView1.Rows(R).Cells(14).Value.ToString), Val(DataGridView1.Rows(R).Cells(15).Value.ToString), Val(DataGridView1.Rows(R).Cells(16).Value.ToString), Val(DataGridView1.Rows(R).Cells(17).Value.ToString))))
                            sqlcom.Parameters.AddWithValue("@code_a", set_data.code_a)
                            sqlcom.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            sqlcom.Parameters.AddWithValue("@code_b", set_data.code_b)
                            sqlcom.Parameters.AddWithValue("@code_da", set_data.code_da)
                            sqlcom.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                            ' zirgroh is stored on its own as well as inside code_v.
                            sqlcom.Parameters.AddWithValue("@code_zirgroh", Val(DataGridView1.Rows(R).Cells(19).Value.ToString))
                            ' The level flag updates run only after the insert succeeds. An
                            ' exception from the insert or an update skips the remaining updates
                            ' for this side, is shown, and the function returns False.
                            Try

                                sqlcom.ExecuteNonQuery()


                                ' At most one of these three updates runs, chosen by the deepest
                                ' non-zero level. m alone flags moein_hasab with '1'. m and t flag
                                ' tafsili_hasab with '1'. m, t and t2 flag tafsili_hasab2 with
                                ' '1'. If m is 0, no ledger level is flagged.
                                If Val(DataGridView1.Rows(R).Cells(15).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(16).Value.ToString) = 0 And Val(DataGridView1.Rows(R).Cells(17).Value.ToString) = 0 Then
                                    ' For example, m 5, t 0 and t2 0 select this update. It
                                    ' matches moein_hasab on g, k and m plus the salmali and
                                    ' set_data scope.
                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.Rows(R).Cells(15).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(16).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(17).Value.ToString) = 0 Then
                                    ' The tafsili_hasab row is matched on g, k, m and t. t2 is not
                                    ' part of this filter.
                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(16).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.Rows(R).Cells(15).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(16).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(17).Value.ToString) > 0 Then
                                    ' The tafsili_hasab2 row is matched on all five codes g, k, m,
                                    ' t and t2.
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(16).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(17).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            Catch ex As Exception
                                ' The message is shown and the function returns False. The second
                                ' side of this row and all later rows are left unprocessed.
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Function
                            End Try

                        Else
                            ' This branch runs when a link already exists or groh is 0. With groh
                            ' 0 nothing is written for this side, not even a level flag: groh 0
                            ' with m 5 leaves moein_hasab untouched.
                            If Val(DataGridView1.Rows(R).Cells(18).Value.ToString) > 0 Then
                                ' Sets ertabat to '1' on the matched link, so a link found with
                                ' any ertabat value ends at '1'. These calls sit outside any Try
                                ' in this method, so an exception they raise leaves the method
                                ' uncaught.
                                objDbfunctions.FunQry(" update  ertabat_zirgroh_vabaste set  ertabat='1'  where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(16).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(17).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(R).Cells(18).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(R).Cells(19).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                ' Same level choice as after an insert: m alone goes to
                                ' moein_hasab, m and t go to tafsili_hasab, and m, t and t2 go to
                                ' tafsili_hasab2.
                                If Val(DataGridView1.Rows(R).Cells(15).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(16).Value.ToString) = 0 And Val(DataGridView1.Rows(R).Cells(17).Value.ToString) = 0 Then
                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.Rows(R).Cells(15).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(16).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(17).Value.ToString) = 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(16).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.Rows(R).Cells(15).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(16).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(17).Value.ToString) > 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(14).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(13).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(15).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(16).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(17).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            End If

                        End If
                        ' Second side: cells 20 to 26 hold g, k, m, t, t2, groh and zirgroh. DT1
                        ' is overwritten here, so the first side's lookup is no longer used.
                        DT1 = objDbfunctions.FunQry(" select code_groh from ertabat_zirgroh_vabaste  where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(23).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(24).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(R).Cells(25).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(R).Cells(26).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                        ' This side is decided independently of the first side's outcome. One row
                        ' can insert two links, update two, or mix both.
                        If DT1.Rows.Count < 1 And Val(DataGridView1.Rows(R).Cells(25).Value.ToString) > 0 Then
                            Dim sqlcom As New SqlClient.SqlCommand
                            sqlcom.Connection = ClsFunction.setcon()
                            sqlcom.CommandText = " insert into ertabat_zirgroh_vabaste (salmali,code_groh, code_v, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_zirgroh )values(@salmali,@code_groh,@code_v,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_zirgroh )"
                            sqlcom.Parameters.AddWithValue("@salmali", Val(set_data.id_salmali))
                            sqlcom.Parameters.AddWithValue("@code_groh", Val(DataGridView1.Rows(R).Cells(25).Value.ToString))
                            ' For example, groh "7" and zirgroh "4" give "74", stored as 74.
                            sqlcom.Parameters.AddWithValue("@code_v", Val(DataGridView1.Rows(R).Cells(25).Value.ToString & DataGridView1.Rows(R).Cells(26).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_g", Val(DataGridView1.Rows(R).Cells(20).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_k", Val(DataGridView1.Rows(R).Cells(21).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_m", Val(DataGridView1.Rows(R).Cells(22).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_t", Val(DataGridView1.Rows(R).Cells(23).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@code_t2", Val(DataGridView1.Rows(R).Cells(24).Value.ToString))
                            sqlcom.Parameters.AddWithValue("@ertabat", 1)
                            ' Built like the first side's code_h, but from cells 20 to 24.
                            sqlcom.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(DataGridView1.Rows(R).Cells(20).Value.ToString), Val(DataGridView1.Rows(R).Cells(21).Value.ToString), Val(DataGridView1.Rows(R).Cells(22).Value.ToString), Val(DataGridView1.Rows(R).Cells(23).Value.ToString), Val(DataGridView1.Rows(R).Cells(24).Value.ToString))))
                            sqlcom.Parameters.AddWithValue("@code_a", set_data.code_a)
                            sqlcom.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                            sqlcom.Parameters.AddWithValue("@code_b", set_data.code_b)
                            sqlcom.Parameters.AddWithValue("@code_da", set_data.code_da)
                            sqlcom.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                            sqlcom.Parameters.AddWithValue("@code_zirgroh", Val(DataGridView1.Rows(R).Cells(26).Value.ToString))
                            ' As on the first side, a failed insert skips this side's level flag
                            ' updates, is shown, and stops validation with a False result.
                            Try
                                sqlcom.ExecuteNonQuery()
                                ' m, t and t2 for this side come from cells 22, 23 and 24, and the
                                ' same deepest-level rule picks at most one update.
                                If Val(DataGridView1.Rows(R).Cells(22).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(23).Value.ToString) = 0 And Val(DataGridView1.Rows(R).Cells(24).Value.ToString) = 0 Then
                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.Rows(R).Cells(22).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(23).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(24).Value.ToString) = 0 Then
                                    ' As on the first side, the tafsili_hasab match leaves out t2.
                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(23).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                If Val(DataGridView1.Rows(R).Cells(22).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(23).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(24).Value.ToString) > 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(23).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(24).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            Catch ex As Exception
                                ' The first side of this row may already have been written before
                                ' this failure returns False.
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Exit Function
                            End Try

                        Else


                            ' With groh 0 in cell 25, this side writes nothing, matching the first
                            ' side's rule.
                            If Val(DataGridView1.Rows(R).Cells(25).Value.ToString) > 0 Then
                                ' Sets ertabat to '1' on this side's existing link, matched on
                                ' cells 20 to 26 plus the salmali and set_data scope.
                                objDbfunctions.FunQry(" update ertabat_zirgroh_vabaste set ertabat='1'  where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(23).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(24).Value.ToString) & "' and code_groh='" & Val(DataGridView1.Rows(R).Cells(25).Value.ToString) & "' and code_zirgroh='" & Val(DataGridView1.Rows(R).Cells(26).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
                                ' Marks moein_hasab only when cell 22 is positive and cells 23 and
                                ' 24 are 0.
                                If Val(DataGridView1.Rows(R).Cells(22).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(23).Value.ToString) = 0 And Val(DataGridView1.Rows(R).Cells(24).Value.ToString) = 0 Then
                                    objDbfunctions.FunQry(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "'  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                ' Marks tafsili_hasab when cells 22 and 23 are positive and cell
                                ' 24 is 0.
                                If Val(DataGridView1.Rows(R).Cells(22).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(23).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(24).Value.ToString) = 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(23).Value.ToString) & "' and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                ' Marks tafsili_hasab2 only when cells 22, 23 and 24 are all
                                ' positive.
                                If Val(DataGridView1.Rows(R).Cells(22).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(23).Value.ToString) > 0 And Val(DataGridView1.Rows(R).Cells(24).Value.ToString) > 0 Then
                                    objDbfunctions.FunQry(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(R).Cells(21).Value.ToString) & "'and code_g='" & Val(DataGridView1.Rows(R).Cells(20).Value.ToString()) & "'and code_m='" & Val(DataGridView1.Rows(R).Cells(22).Value.ToString) & "' and code_t='" & Val(DataGridView1.Rows(R).Cells(23).Value.ToString) & "' and code_t2='" & Val(DataGridView1.Rows(R).Cells(24).Value.ToString) & "'and salmali=" & Val(set_data.id_salmali) & "and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                            End If

                        End If
                    End If

                End If
            Next
        End If
        ' Reached only after every row has passed both sides without a caught exception, including
        ' when no row was selected.
        chekes_ok_ = True

        Return chekes_ok_
    End Function

End Class
