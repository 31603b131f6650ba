' Checks a cheque entry before saving, then links each ticked grid row's two accounts to their
' groups and sub-groups in ertabat_zirgroh_vabaste. sabt_ereor works through DataGridView1 one row
' at a time. For each account it looks for an existing link: it inserts one when none exists and
' the group code is positive, and otherwise sets ertabat='1' on the existing link. It then sets
' noe_vabaste='1' on the account's ledger row in moein_hasab, tafsili_hasab or tafsili_hasab2,
' chosen by which level codes are non-zero. QueryWithBranchCodes runs every lookup and update and
' binds the five branch codes each WHERE clause names, while the fiscal year id_salmali is written
' into the SQL text, so all six form-level values must be set before sabt_ereor runs.
Option Compare Text
Imports System
Imports System.Data
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Imports CrystalDecisions
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared
Imports calriro.ClsFunction
Partial Public Class Form_Kh_Odat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks the entry before saving and links each ticked row's two accounts to their sub-groups
    ''' for the current fiscal year and branch. It returns False when the date check fails, when
    ''' no cheque is chosen or when a link insert fails (its error is shown). Errors from the
    ''' lookups and updates outside the Try blocks propagate to the caller.
    ''' </summary>
    Private Function sabt_ereor() As Boolean
        ' An early Exit Function returns the default Boolean, False. etelaat_sahih is set to True only after
        ' every row has been processed.
        Dim etelaat_sahih As Boolean = False
        ' ### check date control ###
        If Not (date1()) Then Exit Function

        '--------------------------------------
        '-------بررسی چکهای ورودی
        If Trim(t5.Text) = "" Then
            Pmsgbox.ShowMessage(1, "چک مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Exit Function leaves the default False, so a blank or whitespace-only t5 stops the
            ' save before any database work is done.
            Exit Function
        End If
        '-------بررسی چکهای ورودی

        If DataGridView1.Rows.Count > 0 Then
            '----------------------checkink---

            For n As Integer = 0 To DataGridView1.Rows.Count - 1
                '=========== mostanadat_kh_odat_detail cells(7)
                If Not IsDBNull(DataGridView1.Rows(n).Cells(7).Value) = True Then
                    ' A DBNull tick cell is skipped by the guard above, so only rows whose cell 7
                    ' holds True are processed; unticked rows leave the database untouched.
                    If DataGridView1.Rows(n).Cells(7).Value = True Then


                        ' Looks for an existing link for the row's first account, whose codes sit
                        ' in cells 24 to 30 (24 code_g, 25 code_k, 26 code_m, 27 code_t, 28
                        ' code_t2, 29 code_groh, 30 code_zirgroh). Val turns each cell into a
                        ' number, so a blank cell becomes 0, and "12abc" becomes 12. A cell whose
                        ' Value is Nothing throws here, outside any Try, and the exception reaches
                        ' the caller.
                        dt = QueryWithBranchCodes(" select code_groh from ertabat_zirgroh_vabaste  where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                      Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                      Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "' and code_t='" &
                                                      Val(DataGridView1.Rows(n).Cells(27).Value.ToString) & "' and code_t2='" &
                                                      Val(DataGridView1.Rows(n).Cells(28).Value.ToString) & "' and code_groh='" &
                                                      Val(DataGridView1.Rows(n).Cells(29).Value.ToString) & "' and code_zirgroh='" &
                                                      Val(DataGridView1.Rows(n).Cells(30).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                        ' An insert happens only when no link exists and the group code is
                        ' positive. With a zero group code and no existing link, the else branch
                        ' also does nothing, so that account gets neither a link nor a ledger
                        ' flag. VB's And evaluates both sides, but both sides have no side effects
                        ' here.
                        If dt.Rows.Count < 1 And Val(DataGridView1.Rows(n).Cells(29).Value.ToString) > 0 Then

                            ' The insert binds its own copies of the branch parameters because it
                            ' runs its own command instead of going through QueryWithBranchCodes.
                            Dim objcommand As New SqlClient.SqlCommand


                            objcommand.Connection = setcon()
                            ' The new link row is written with ertabat = 1 at once, which matches
                            ' the state the else branch gives an existing link through its update.
                            objcommand.CommandText = " insert into ertabat_zirgroh_vabaste (salmali,code_groh, code_v, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_zirgroh)values(@salmali,@code_groh,@code_v,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_zirgroh)"
                            objcommand.Parameters.AddWithValue("@salmali", Val(id_salmali))
                            objcommand.Parameters.AddWithValue("@code_groh", Val(DataGridView1.Rows(n).Cells(29).Value.ToString))
                            ' code_v joins the group and sub-group cells as text before Val
                            ' converts the result. For example, group 3 and sub-group 12 give
                            ' "312", which becomes 312; group 31 and sub-group 2 also give 312.
                            objcommand.Parameters.AddWithValue("@code_v", Val(DataGridView1.Rows(n).Cells(29).Value.ToString & DataGridView1.Rows(n).Cells(30).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_g", Val(DataGridView1.Rows(n).Cells(24).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_k", Val(DataGridView1.Rows(n).Cells(25).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_m", Val(DataGridView1.Rows(n).Cells(26).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_t", Val(DataGridView1.Rows(n).Cells(27).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_t2", Val(DataGridView1.Rows(n).Cells(28).Value.ToString))
                            objcommand.Parameters.AddWithValue("@ertabat", 1)
                            ' code_hasab receives the five level codes in the order g, k, m, t, t2
                            ' (cells 24 to 28). This differs from the k-first order used in the
                            ' WHERE clauses, so keep this order if the cells are ever remapped.
                            objcommand.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(DataGridView1.Rows(n).Cells(24).Value.ToString), Val(DataGridView1.Rows(n).Cells(25).Value.ToString), Val(DataGridView1.Rows(n).Cells(26).Value.ToString), Val(DataGridView1.Rows(n).Cells(27).Value.ToString), Val(DataGridView1.Rows(n).Cells(28).Value.ToString))))
                            objcommand.Parameters.AddWithValue("@code_a", code_a)
                            objcommand.Parameters.AddWithValue("@code_sh", code_sh)
                            objcommand.Parameters.AddWithValue("@code_b", code_b)
                            objcommand.Parameters.AddWithValue("@code_da", code_da)
                            objcommand.Parameters.AddWithValue("@code_dy", code_dy)
                            objcommand.Parameters.AddWithValue("@code_zirgroh", Val(DataGridView1.Rows(n).Cells(30).Value.ToString))
                            ' A failed insert is shown, skips the ledger flag updates below and the
                            ' function returns False.
                            Try


                                ' ExecuteNonQuery sits inside the Try, so a failed insert, such as
                                ' a constraint violation, is reported through the Catch and does
                                ' not propagate to the caller.
                                objcommand.ExecuteNonQuery()

                                ' The three ledger conditions exclude one another: code_m>0 with
                                ' code_t=0 and code_t2=0 selects moein_hasab, code_m>0 with
                                ' code_t>0 and code_t2=0 selects tafsili_hasab, and all three >0
                                ' selects tafsili_hasab2. For example, m=5, t=0, t2=0 updates only
                                ' moein_hasab, while m=0 or (t=0 with t2>0) updates none.
                                If Val(DataGridView1.Rows(n).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(27).Value.ToString) = 0 And Val(DataGridView1.Rows(n).Cells(28).Value.ToString) = 0 Then

                                    ' The update runs inside the Try, so an error here is also
                                    ' reported by the Catch below and ends the function with
                                    ' False, even though the insert has already been committed.
                                    QueryWithBranchCodes(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                                Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                                Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If


                                ' This matches the tafsili_hasab row on code_k, code_g, code_m and
                                ' code_t, one level deeper than the moein_hasab match.
                                If Val(DataGridView1.Rows(n).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(28).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(27).Value.ToString) & "' and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If

                                ' This matches the tafsili_hasab2 row on all five level codes,
                                ' including code_t2.
                                If Val(DataGridView1.Rows(n).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(28).Value.ToString) > 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(27).Value.ToString) & "' and code_t2='" &
                                                            Val(DataGridView1.Rows(n).Cells(28).Value.ToString) & "'and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If


                            Catch ex As Exception
                                ' Returning here stops the loop partway. Rows handled before this
                                ' one, and this row's own successful insert, stay in the database,
                                ' because nothing in this method groups the statements into one
                                ' unit.
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Return False
                            End Try

                        Else

                            ' An existing link is updated only when the group code is positive.
                            ' This mirrors the insert condition, so a row with group 0 is left
                            ' alone either way.
                            If Val(DataGridView1.Rows(n).Cells(29).Value.ToString) > 0 Then

                                ' Sets ertabat='1' on the existing link matched by the same seven
                                ' codes, fiscal year and branch codes as the lookup above. These
                                ' updates run outside any Try, so their errors propagate to the
                                ' caller instead of being shown.
                                QueryWithBranchCodes(" update  ertabat_zirgroh_vabaste set  ertabat='1'  where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                          Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                          Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "' and code_t='" &
                                                          Val(DataGridView1.Rows(n).Cells(27).Value.ToString) & "' and code_t2='" &
                                                          Val(DataGridView1.Rows(n).Cells(28).Value.ToString) & "' and code_groh='" &
                                                          Val(DataGridView1.Rows(n).Cells(29).Value.ToString) & "' and code_zirgroh='" &
                                                          Val(DataGridView1.Rows(n).Cells(30).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")



                                ' The same three-way ledger choice as the insert branch, so an
                                ' account is flagged the same way whether its link was new or
                                ' already existed.
                                If Val(DataGridView1.Rows(n).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(27).Value.ToString) = 0 And Val(DataGridView1.Rows(n).Cells(28).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                                Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                                Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If

                                If Val(DataGridView1.Rows(n).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(28).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(27).Value.ToString) & "' and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If

                                If Val(DataGridView1.Rows(n).Cells(26).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(27).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(28).Value.ToString) > 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(25).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(24).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(26).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(27).Value.ToString) & "' and code_t2='" &
                                                            Val(DataGridView1.Rows(n).Cells(28).Value.ToString) & "'and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If


                            End If
                        End If


                        '=============
                        dt = QueryWithBranchCodes(" select code_groh from ertabat_zirgroh_vabaste  where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                       Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                       Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "' and code_t='" &
                                                       Val(DataGridView1.Rows(n).Cells(34).Value.ToString) & "' and code_t2='" &
                                                       Val(DataGridView1.Rows(n).Cells(35).Value.ToString) & "' and code_groh='" &
                                                       Val(DataGridView1.Rows(n).Cells(36).Value.ToString) & "' and code_zirgroh='" &
                                                       Val(DataGridView1.Rows(n).Cells(37).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")

                        ' The second account uses cells 31 to 37 in the same layout as cells 24 to
                        ' 30 (31 code_g, 32 code_k, 33 code_m, 34 code_t, 35 code_t2, 36
                        ' code_groh, 37 code_zirgroh). It is processed after the first account
                        ' whatever the first account's branch did, since only a thrown error
                        ' leaves the loop.
                        If dt.Rows.Count < 1 And Val(DataGridView1.Rows(n).Cells(36).Value.ToString) > 0 Then

                            Dim objcommand As New SqlClient.SqlCommand

                            ' A separate command is built for the second account, which also gets
                            ' a fresh connection from setcon.
                            objcommand.Connection = setcon()
                            objcommand.CommandText = " insert into ertabat_zirgroh_vabaste (salmali,code_groh, code_v, code_g, code_k, code_m, code_t, code_t2, ertabat, code_h, code_a, code_sh, code_b, code_da, code_dy,code_zirgroh)values(@salmali,@code_groh,@code_v,@code_g,@code_k,@code_m,@code_t,@code_t2,@ertabat,@code_h,@code_a,@code_sh,@code_b,@code_da,@code_dy,@code_zirgroh)"
                            objcommand.Parameters.AddWithValue("@salmali", Val(id_salmali))
                            objcommand.Parameters.AddWithValue("@code_groh", Val(DataGridView1.Rows(n).Cells(36).Value.ToString))
                            ' code_v joins cells 36 and 37 as text, so group 4 with sub-group 5
                            ' gives "45", which becomes 45.
                            objcommand.Parameters.AddWithValue("@code_v", Val(DataGridView1.Rows(n).Cells(36).Value.ToString & DataGridView1.Rows(n).Cells(37).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_g", Val(DataGridView1.Rows(n).Cells(31).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_k", Val(DataGridView1.Rows(n).Cells(32).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_m", Val(DataGridView1.Rows(n).Cells(33).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_t", Val(DataGridView1.Rows(n).Cells(34).Value.ToString))
                            objcommand.Parameters.AddWithValue("@code_t2", Val(DataGridView1.Rows(n).Cells(35).Value.ToString))
                            objcommand.Parameters.AddWithValue("@ertabat", 1)
                            ' The level codes go to code_hasab in g, k, m, t, t2 order from cells
                            ' 31 to 35, matching the first account's call.
                            objcommand.Parameters.AddWithValue("@code_h", Trim(Form_tarif_hasab.code_hasab(Val(DataGridView1.Rows(n).Cells(31).Value.ToString), Val(DataGridView1.Rows(n).Cells(32).Value.ToString), Val(DataGridView1.Rows(n).Cells(33).Value.ToString), Val(DataGridView1.Rows(n).Cells(34).Value.ToString), Val(DataGridView1.Rows(n).Cells(35).Value.ToString))))
                            objcommand.Parameters.AddWithValue("@code_a", code_a)
                            objcommand.Parameters.AddWithValue("@code_sh", code_sh)
                            objcommand.Parameters.AddWithValue("@code_b", code_b)
                            objcommand.Parameters.AddWithValue("@code_da", code_da)
                            objcommand.Parameters.AddWithValue("@code_dy", code_dy)
                            objcommand.Parameters.AddWithValue("@code_zirgroh", Val(DataGridView1.Rows(n).Cells(37).Value.ToString))
                            ' As with the first account, a failed insert makes the function return
                            ' False and its ledger flags are not set.
                            Try
                                ' This insert and the ledger updates that follow share one Try, so
                                ' a failure in any of them shows the message and returns False.
                                objcommand.ExecuteNonQuery()

                                ' The ledger table is chosen from cells 33 to 35 by the same rule
                                ' as for the first account: m only selects moein_hasab, m and t
                                ' select tafsili_hasab, and m, t and t2 select tafsili_hasab2.
                                If Val(DataGridView1.Rows(n).Cells(33).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(34).Value.ToString) = 0 And Val(DataGridView1.Rows(n).Cells(35).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                                Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                                Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If

                                If Val(DataGridView1.Rows(n).Cells(33).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(34).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(35).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(34).Value.ToString) & "' and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")


                                End If

                                If Val(DataGridView1.Rows(n).Cells(33).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(34).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(35).Value.ToString) > 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(34).Value.ToString) & "' and code_t2='" &
                                                            Val(DataGridView1.Rows(n).Cells(35).Value.ToString) & "'and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If


                            Catch ex As Exception
                                ' As with the first account, the first account's work for this row
                                ' and all earlier rows stays written when the function returns
                                ' False here.
                                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                Return False
                            End Try

                        Else

                            ' No link is touched for the second account when its group code in
                            ' cell 36 is zero.
                            If Val(DataGridView1.Rows(n).Cells(36).Value.ToString) > 0 Then

                                ' This update and the ledger updates below run outside any Try, so
                                ' a database error here goes straight to the caller.
                                QueryWithBranchCodes(" update ertabat_zirgroh_vabaste set ertabat='1'  where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                          Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                          Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "' and code_t='" &
                                                          Val(DataGridView1.Rows(n).Cells(34).Value.ToString) & "' and code_t2='" &
                                                          Val(DataGridView1.Rows(n).Cells(35).Value.ToString) & "' and code_groh='" &
                                                          Val(DataGridView1.Rows(n).Cells(36).Value.ToString) & "' and code_zirgroh='" &
                                                          Val(DataGridView1.Rows(n).Cells(37).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy ")


                                ' These ledger updates repeat the insert branch's three-way choice
                                ' from cells 33 to 35, keyed on the second account's codes.
                                If Val(DataGridView1.Rows(n).Cells(33).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(34).Value.ToString) = 0 And Val(DataGridView1.Rows(n).Cells(35).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update moein_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                                Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                                Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "'  and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If

                                If Val(DataGridView1.Rows(n).Cells(33).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(34).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(35).Value.ToString) = 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(34).Value.ToString) & "' and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If

                                If Val(DataGridView1.Rows(n).Cells(33).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(34).Value.ToString) > 0 And Val(DataGridView1.Rows(n).Cells(35).Value.ToString) > 0 Then

                                    QueryWithBranchCodes(" update tafsili_hasab2 set noe_vabaste='1' where code_k='" & Val(DataGridView1.Rows(n).Cells(32).Value.ToString) & "'and code_g='" &
                                                            Val(DataGridView1.Rows(n).Cells(31).Value.ToString) & "'and code_m='" &
                                                            Val(DataGridView1.Rows(n).Cells(33).Value.ToString) & "' and code_t='" &
                                                            Val(DataGridView1.Rows(n).Cells(34).Value.ToString) & "' and code_t2='" &
                                                            Val(DataGridView1.Rows(n).Cells(35).Value.ToString) & "'and salmali=" & Val(id_salmali) & "and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy")

                                End If


                            End If
                        End If
                    End If
                End If
            Next

            '-------------------------checking
        End If

        ' All ticked rows have been processed and every link insert succeeded.
        etelaat_sahih = True
        ' True is also returned when the grid has no rows or no ticked rows, in which case nothing
        ' was written.
        Return etelaat_sahih

    End Function

    Private Function QueryWithBranchCodes(ByVal sql As String) As DataTable
        ' A new table is built on each call, so callers such as the dt assignments in sabt_ereor
        ' never see rows left over from an earlier query.
        Dim table As New DataTable
        Using objcommand As New SqlClient.SqlCommand(sql, setcon())
            ' All five parameters are added on every call, so any SQL passed in must name each of
            ' them. The fiscal year is not among them and has to be written into the text by the
            ' caller.
            objcommand.Parameters.AddWithValue("@code_a", code_a)
            objcommand.Parameters.AddWithValue("@code_sh", code_sh)
            objcommand.Parameters.AddWithValue("@code_b", code_b)
            objcommand.Parameters.AddWithValue("@code_da", code_da)
            objcommand.Parameters.AddWithValue("@code_dy", code_dy)
            ' The Using blocks dispose the adapter and command when the method exits, including
            ' when Fill throws, and the exception still passes to the caller.
            Using adapter As New SqlClient.SqlDataAdapter(objcommand)
                ' Fill opens the command's connection if it is closed and closes it again
                ' afterwards, but leaves an already open connection open. For a statement that
                ' returns no result set, the table stays empty.
                adapter.Fill(table)
            End Using
        End Using
        ' For a lookup, the table holds only the code_groh column. Callers in this file check only
        ' its row count, with 0 meaning no matching link.
        Return table
    End Function

End Class
