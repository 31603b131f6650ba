' Handles the end of a cell edit in DataGridView1, the line grid for the code_s typed in TextBox1.
' It syncs Sanad2Delmarkazhazine rows, rounds and clears numeric columns 4 and 5, and checks each
' edited value against the label and Sagf ceiling of the account at four code levels. It then
' handles the chek numbering in cells 6 and 12, checks the budje/boje limits, writes a g_karbaran
' log row and calls sabt1. Every rejection zeroes the value, calls sabt2 and sum_sanad and returns
' before the log. State moves through form fields (m, k, sh, sh_shek, chek, mab, m_c) and the year
' and scope values in set_data and set_narmafzar. Option Compare Text makes every string
' comparison here case-insensitive, including the label tests and the "0" tests.
Option Compare Text

Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports calriro.modPublic

Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs its stages in a fixed order: sync Sanad2Delmarkazhazine, round, reset after a column 1
    ''' edit, test_m_h, keep columns 4 and 5 exclusive, the level checks, Abs, the chek branch,
    ''' sabt2, budget control, sabt2 again, the log row and sabt1. Any Exit Sub along the way skips
    ''' every later stage. This includes the log row, so an edit that ends early leaves no
    ''' g_karbaran record.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' The outer Try wraps the whole handler. Any exception ends it with an error message, and
        ' the later saves, the log row and sabt1 do not run.
        Try
            ' The empty Catch drops any failure of the Sanad2Delmarkazhazine sync, such as a
            ' Nothing value in cell 17 or a failed query. Control then falls through to the
            ' rounding below as if the sync had not applied.
            Try


                ' The sync runs only for an edit in column 4 or 5 when NoeVorod is not 1, NoeMali
                ' is 1, the year is 1399 or later and cell 7 reads as 8. VB And and Or evaluate
                ' every operand, so cell 7 is read even when the column test already fails. For
                ' example, an edit in column 4 with NoeMali 1, NoeVorod 0, salmali 1400 and cell 7
                ' = 8 enters this block.
                If ((DataGridView1.CurrentCell.ColumnIndex = 4) Or (DataGridView1.CurrentCell.ColumnIndex = 5)) And (set_narmafzar.NoeVorod <> 1) And set_narmafzar.NoeMali = 1 And set_data.salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(7).Value) = 8 Then

                    Dim dt As New DataTable
                    ' Matches the rows of Sanad2Delmarkazhazine for this grid line by code_s from
                    ' TextBox1 and r from cell 17, within the current year and the code_da and
                    ' code_dy scope. The five selected code columns then identify the row to
                    ' update. No code_a, code_sh or code_b filter is applied here.
                    dt = objDbfunctions.FunQry("select code_goroh,code_zirgoroh,code_m1,code_m2,code_m3  from Sanad2Delmarkazhazine where  Sanad2Delmarkazhazine.code_s='" & Val(TextBox1.Text) & "'     and salmali=" & Trim(set_data.id_salmali) & "    and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)

                    ' With exactly one matching row, its mab takes the edited value directly. This
                    ' happens before the rounding further down, so mab receives Val of the raw
                    ' text, for example 12.6, while the cell itself later shows 13.
                    If dt.Rows.Count = 1 Then
                        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                            objDbfunctions.FunQry("update   Sanad2Delmarkazhazine set mab='" & Val(DataGridView1.CurrentCell.Value.ToString) & "' where code_goroh='" & Val(dt.Rows(0)(0).ToString) & "'  and Sanad2Delmarkazhazine.code_s='" & Val(TextBox1.Text) & "'    and code_zirgoroh='" & Val(dt.Rows(0)(1).ToString) & "'   and code_m1='" & Val(dt.Rows(0)(2).ToString) & "'   and code_m2='" & Val(dt.Rows(0)(3).ToString) & "'   and code_m3='" & Val(dt.Rows(0)(4).ToString) & "'   and salmali=" & Trim(set_data.id_salmali) & "    and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "'   ", ClsFunction.DataType.DataTable)
                        Else
                            ' An entry in column 5 is stored with its sign flipped. Typing 500 in
                            ' column 5 sets mab to -500, while the same 500 in column 4 sets mab
                            ' to 500.
                            objDbfunctions.FunQry("update   Sanad2Delmarkazhazine set mab='" & (-1 * Val(DataGridView1.CurrentCell.Value.ToString)) & "' where code_goroh='" & Val(dt.Rows(0)(0).ToString) & "'  and Sanad2Delmarkazhazine.code_s='" & Val(TextBox1.Text) & "'    and code_zirgoroh='" & Val(dt.Rows(0)(1).ToString) & "'   and code_m1='" & Val(dt.Rows(0)(2).ToString) & "'   and code_m2='" & Val(dt.Rows(0)(3).ToString) & "'   and code_m3='" & Val(dt.Rows(0)(4).ToString) & "'   and salmali=" & Trim(set_data.id_salmali) & "    and code_da='" & set_data.code_da & "'" & " and code_dy='" & set_data.code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "'   ", ClsFunction.DataType.DataTable)
                        End If
                    ElseIf dt.Rows.Count > 1 Then


                        ' With several matching rows, nothing is updated here. When cell 2 reads
                        ' above 2, the selection dialog is opened instead. When cell 2 is 2 or
                        ' less, the sync does nothing and the handler carries on.
                        If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 2 Then
                            ' m and k receive the edited cell's row and column before the dialog
                            ' opens. The same pair is set before every early return further down.
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex

                            ' The filter is a fragment that begins with " and (". It pins code_g,
                            ' code_k, code_m, code_t and code_t2 to cells 7, 8, 9, 10 and 15 of
                            ' the current row, each passed through Val and quoted.
                            Form_entakhab_hasab_vabasteMarkazHazine2.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & _
                                "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & _
                                "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & _
                                "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & _
                                "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' ) "
                            ' ShowDialog blocks until the dialog closes. sum_sanad then runs, and
                            ' Exit Sub leaves the whole handler from inside the inner Try.
                            ' Rounding, the level checks, both sabt2 calls, the log row and sabt1
                            ' are all skipped for this edit.
                            Form_entakhab_hasab_vabasteMarkazHazine2.ShowDialog()
                            sum_sanad()
                            Exit Sub
                        End If
                    End If
                End If

            Catch ex As Exception
            End Try

            ' Rounds columns 4 and 5 to whole numbers with Math.Round's default banker's rounding.
            ' Val("2.5") becomes 2, Val("3.5") becomes 4, and text that does not start with a
            ' number becomes 0. A Nothing value fails at ToString, and the empty Catch leaves the
            ' cell untouched.
            Try
                If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then

                    DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString))
                End If
            Catch ex As Exception
            End Try


            ' Sets the selection background for every row of the grid, not only the edited one.
            DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White

            ' i becomes 0 only when the edited row is the grid's last row, and 1 for any other
            ' row.
            If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
                i = 0
            Else
                i = 1
            End If

            ' An edit in column 1 clears everything tied to the line's previous code. This covers
            ' the chek number in cell 6, the Sanad2Delmarkazhazine rows for this line, and,
            ' depending on a setting, cells 2, 13 and 14.
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then
                sabt_chek2(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString), DataGridView1.CurrentCell.RowIndex)
                test_code_hasab()
                ' Deletes every Sanad2Delmarkazhazine row for this line, matched by year, the full
                ' five-part scope, code_s from TextBox1 and r from cell 17. Because the code
                ' changed, rows built for the previous code no longer apply.
                objDbfunctions.FunQry(" delete  from Sanad2Delmarkazhazine where salmali=" & Trim(set_data.id_salmali) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                      " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' " & _
                                      "and code_s='" & Val(TextBox1.Text) & "'and r='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                DataGridView1.CurrentRow.Cells(6).Value = 0
                ' Cells 2, 13 and 14 are zeroed only when NomayeshSotonNameHesabDarSanad is False.
                ' When it is True, those three cells keep their values after a code change.
                If NomayeshSotonNameHesabDarSanad = False Then
                    DataGridView1.CurrentRow.Cells(2).Value = 0
                    DataGridView1.CurrentRow.Cells(13).Value = 0
                    DataGridView1.CurrentRow.Cells(14).Value = 0
                End If

            End If

            ' For any column other than 1, test_m_h runs when the edit was in column 2, or when
            ' cell 2 reads as 0. edite_vabste is True only for the duration of the call. If
            ' test_m_h throws, the outer Catch ends the handler with edite_vabste still True.
            If DataGridView1.CurrentCell.ColumnIndex <> 1 Then
                If DataGridView1.CurrentCell.ColumnIndex = 2 Then
                    edite_vabste = True
                    test_m_h()
                    edite_vabste = False
                ElseIf Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = 0 Then
                    edite_vabste = True
                    test_m_h()
                    edite_vabste = False
                End If

            End If

            ' Keeps at most one of columns 4 and 5 non-zero on a line. If column 4 was just filled
            ' while column 5 held a value, column 5 is cleared and the chek number held in sh_shek
            ' is passed to sabt_chek2 before cell 6 is zeroed. For example, cell 5 = 300 and a new
            ' 200 in column 4 leaves 200, 0 and 0 in cells 4, 5 and 6. The tests compare trimmed
            ' text with "0", so an empty cell or "0.0" counts as non-zero.
            If DataGridView1.CurrentCell.ColumnIndex = 4 And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "0" Then

                sabt_chek2(sh_shek, DataGridView1.CurrentCell.RowIndex)
                DataGridView1.CurrentRow.Cells(5).Value = 0
                DataGridView1.CurrentRow.Cells(6).Value = 0
            End If
            ' The mirror case for an entry in column 5 clears column 4 only. Cell 6 and any chek
            ' number are left alone, because they belong to the column 5 side.
            If DataGridView1.CurrentCell.ColumnIndex = 5 And Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString) <> "0" And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "0" Then
                DataGridView1.CurrentRow.Cells(4).Value = 0

            End If

            ' With CheckBox2 unchecked, a value typed into column 4 or 5 is wiped whenever cell 1
            ' reads as 0. A line therefore cannot carry a value until it has a code in column 1.
            ' The Try drops a Nothing cell 1.
            If CheckBox2.Checked = False Then
                Try
                    If Val(DataGridView1.CurrentRow.Cells(1).Value.ToString) = 0 And (DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5) Then
                        DataGridView1.CurrentCell.Value = 0
                    End If
                Catch ex As Exception
                End Try
            End If


            ' The three tables are reused for many different queries below. dt_idshart keeps its
            ' initial empty state if no budget query is chosen, and the budget code relies on that
            ' by reading Rows.Count.
            Dim dt_ghalat_m As New DataTable
            Dim dt_mande_g As New DataTable
            Dim dt_idshart As New DataTable

            ' sabt2 runs before the four level checks, and each check sums Sanad2Del over the
            ' whole year. The checks are at code_g/code_k, then code_m, then code_t, and then
            ' code_t2 outside this block. The first level that fails shows its message, zeroes the
            ' value and returns, so the deeper levels run only when the shallower ones pass.
            If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then
                sabt2()

                ' Reads the label and Sagf ceiling for the account at the first level, keyed by
                ' code_g from cell 7 and code_k from cell 8. This table's label column is named
                ' mahiat_h, while the deeper tables use maheat_h.
                dt_ghalat_m = objDbfunctions.FunQry(" select mahiat_h,Sagf from kol_hasab where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                        " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


                If dt_ghalat_m.Rows.Count > 0 Then
                    ' The label is trimmed and compared under Option Compare Text. Any label other
                    ' than the two literal texts tested below passes this level unchecked.
                    If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بدهکار طی دوره" Then
                        ' The balance is sum(mab_bad) minus sum(mab_bas) over every Sanad2Del row
                        ' of the year with these codes and the full scope. The query has no code_s
                        ' filter, so lines of all other documents count. For example, sums of 400
                        ' and 600 give -200.
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bad)- sum (mab_bas) from Sanad2Del where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                              " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_mande_g.Rows.Count > 0 Then
                            ' An aggregate over no matching rows returns NULL, which reads as
                            ' empty text. CDec then throws, and the outer Catch ends the handler
                            ' with an error message, skipping the later saves and the log entry.
                            If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                                ' A negative balance under this label is rejected whichever column
                                ' was edited. The sequence is: zero the edited cell, put mab back
                                ' into the cell at column m_c, record m and k, then call sabt2 and
                                ' sum_sanad before returning. Every rejection from here down
                                ' repeats this sequence, and each one returns before the log row
                                ' and sabt1.
                                Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح کل مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            ElseIf DataGridView1.CurrentCell.ColumnIndex = 4 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                                Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            End If
                        End If

                    End If
                    ' The second label reverses the subtraction to sum(mab_bas) minus
                    ' sum(mab_bad). Sums of 700 and 300 give 400 and pass the sign test. A row can
                    ' match only one of the two labels, so at most one of the two blocks applies
                    ' at each level.
                    If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بستانکار طی دوره" Then
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bas)- sum (mab_bad) from Sanad2Del where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                             " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                        If dt_mande_g.Rows.Count > 0 Then
                            If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                                Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح کل مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            ElseIf DataGridView1.CurrentCell.ColumnIndex = 5 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                                Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            End If
                        End If

                    End If
                End If

                ' The second level narrows the key by code_m from cell 9. Otherwise it runs the
                ' same sign and ceiling tests as the first level, with the same rejection
                ' sequence.
                dt_ghalat_m = objDbfunctions.FunQry(" select maheat_h,Sagf from moein_hasab where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                        " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                ' No matching moein_hasab row means this level is skipped entirely, and control
                ' moves on to the code_t level.
                If dt_ghalat_m.Rows.Count > 0 Then
                    If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بدهکار طی دوره" Then
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bad)- sum (mab_bas) from Sanad2Del where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                              " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_mande_g.Rows.Count > 0 Then
                            If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                                Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح معین مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            ElseIf DataGridView1.CurrentCell.ColumnIndex = 4 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                                Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            End If
                        End If

                    End If

                    If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بستانکار طی دوره" Then
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bas)- sum (mab_bad) from Sanad2Del where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_mande_g.Rows.Count > 0 Then
                            If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                                Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح معین مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            ElseIf DataGridView1.CurrentCell.ColumnIndex = 5 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                                Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            End If
                        End If

                    End If

                End If
                ' The third level adds code_t from cell 10 to the key. Its balance queries use the
                ' same five-part scope, so the year's totals for that exact code_t are compared.
                dt_ghalat_m = objDbfunctions.FunQry(" select maheat_h,Sagf from tafsili_hasab where salmali=" _
                            & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) _
                            & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                        " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


                ' As at every level, a missing row in the lookup table skips both tests instead of
                ' rejecting the edit.
                If dt_ghalat_m.Rows.Count > 0 Then
                    If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بدهکار طی دوره" Then
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bad)- sum (mab_bas) from Sanad2Del where salmali=" _
                                & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                              " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                        If dt_mande_g.Rows.Count > 0 Then
                            If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                                Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح تفصیلی1 مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            ElseIf DataGridView1.CurrentCell.ColumnIndex = 4 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                                Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            End If

                        End If

                    End If
                    If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بستانکار طی دوره" Then
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bas)- sum (mab_bad) from Sanad2Del where salmali=" _
                                & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) _
                                & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                             " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        If dt_mande_g.Rows.Count > 0 Then
                            If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                                Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح تفصیلی1 مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            ElseIf DataGridView1.CurrentCell.ColumnIndex = 5 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                                Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                DataGridView1.CurrentCell.Value = 0
                                DataGridView1.CurrentRow.Cells(m_c).Value = mab
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                sabt2()
                                sum_sanad()
                                Exit Sub
                            End If
                        End If

                    End If

                End If



            End If

            ' This code_t2 check sits outside the column 4/5 block, but its nature and ceiling
            ' tests run only after an edit in column 4 or 5.
            dt_ghalat_m = objDbfunctions.FunQry(" select maheat_h,Sagf from tafsili_hasab2 where salmali=" _
                        & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                    " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

            ' dt_ghalat_m is read only after the row count and column test pass. dt_mande_g may
            ' still hold a result from a level above, but both branches below assign it again
            ' before reading it.
            If dt_ghalat_m.Rows.Count > 0 And (DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5) Then
                If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بدهکار طی دوره" Then
                    dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bad)- sum (mab_bas) from Sanad2Del where salmali=" _
                            & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                          " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                    ' The code_t2 level keys the balance on all five codes, from cells 7, 8, 9, 10
                    ' and 15. This is the narrowest sum the handler checks against Sagf.
                    If dt_mande_g.Rows.Count > 0 Then
                        If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                            Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح تفصیلی2 مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            DataGridView1.CurrentCell.Value = 0
                            DataGridView1.CurrentRow.Cells(m_c).Value = mab
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex
                            sabt2()
                            sum_sanad()
                            Exit Sub
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 4 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                            Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            DataGridView1.CurrentCell.Value = 0
                            DataGridView1.CurrentRow.Cells(m_c).Value = mab
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex
                            sabt2()
                            sum_sanad()
                            Exit Sub
                        End If
                    End If

                End If
                If Trim(dt_ghalat_m.Rows(0)(0).ToString) = "بستانکار طی دوره" Then
                    dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bas)- sum (mab_bad) from Sanad2Del where salmali=" _
                             & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "  and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                             " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                    If dt_mande_g.Rows.Count > 0 Then
                        If CDec(dt_mande_g.Rows(0)(0).ToString) < 0 Then
                            Pmsgbox.ShowMessage(1, "حساب مورد نظر در سطح تفصیلی2 مغایر با ماهیت حساب می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            DataGridView1.CurrentCell.Value = 0
                            DataGridView1.CurrentRow.Cells(m_c).Value = mab
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex
                            sabt2()
                            sum_sanad()
                            Exit Sub
                        ElseIf DataGridView1.CurrentCell.ColumnIndex = 5 And Val(dt_ghalat_m.Rows(0)(1).ToString) > 0 And Val(dt_ghalat_m.Rows(0)(1).ToString) < Val(dt_mande_g.Rows(0)(0).ToString) Then
                            Pmsgbox.ShowMessage(1, "مبلغ مورد نظر از سقف تعیین شده بیشتر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            DataGridView1.CurrentCell.Value = 0
                            DataGridView1.CurrentRow.Cells(m_c).Value = mab
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex
                            sabt2()
                            sum_sanad()
                            Exit Sub
                        End If
                    End If

                End If
            End If



            ' Abs runs after the level checks and after the sabt2 call at the top of the column
            ' 4/5 block. That first sabt2 call therefore sees a signed entry such as -250, while
            ' the later sabt2 calls see 250. A non-numeric value throws inside Math.Abs and is
            ' dropped by the empty Catch.
            Try
                If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then

                    DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
                End If
            Catch ex As Exception
            End Try


            ' chek mirrors the flag in cell 12 for the chek tests below. A value that cannot be
            ' converted to Boolean, such as DBNull or Nothing, makes chek False instead of
            ' stopping the handler.
            Try
                chek = CType(DataGridView1.CurrentRow.Cells(12).Value, System.Boolean)
            Catch ex As Exception
                chek = False
            End Try


            ' The chek branch runs only when TestShartBank returns True and cell 10 holds a code_t
            ' above 0. Otherwise cells 6 and 12 are left as they are.
            If TestShartBank() = True And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 Then
                ' A positive column 5 entry with sh True gets a new number. The old number in cell
                ' 6 is released first, then max_sh_chek supplies the next one, which is copied
                ' into sh_shek for later release.
                If DataGridView1.CurrentCell.ColumnIndex = 5 And CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 And sh = True Then

                    sabt_chek2(Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString), DataGridView1.CurrentCell.RowIndex)
                    DataGridView1.CurrentRow.Cells(6).Value = max_sh_chek()
                    sh_shek = DataGridView1.CurrentRow.Cells(6).Value
                    If Val(DataGridView1.CurrentRow.Cells(6).Value.ToString) > 0 Then
                        ' When the new number is above 0, the Sanad2Del row for this line is
                        ' flagged with chek=1. The row is located by year, r from cell 17, code_s
                        ' from TextBox1 and the full scope. Cell 12 is set to match, so the grid
                        ' and the stored row agree before the details dialog opens.
                        objDbfunctions.FunQry("update  Sanad2Del set chek=1 where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                              " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s=" & Val(TextBox1.Text) & "", ClsFunction.DataType.DataTable)
                        DataGridView1.CurrentRow.Cells(12).Value = True
                        Form_moshakhasat_chek1a.ShowDialog()
                        ' Setting CurrentCell inside CellEndEdit can fail while the grid is still
                        ' finishing the edit. BeginInvoke therefore queues the move to the next
                        ' column. The move runs only after this whole handler returns, including
                        ' the log row and sabt1. Until then, CurrentCell is still column 5 for
                        ' everything below.
                        Me.BeginInvoke(New Action(Of Integer, Integer)(AddressOf MoveToCell), DataGridView1.CurrentCell.RowIndex, DataGridView1.CurrentCell.ColumnIndex + 1)


                    End If
                End If
                ' With sh False, no number is assigned. Instead, the column 5 value is written as
                ' mablag into the moror_dasta_chek row. That row is matched by the line's four
                ' codes from cells 7 to 10, the number in cell 6 and the scope. Only mablag and
                ' sh_chek go in as parameters; the other values are concatenated into the text.
                If DataGridView1.CurrentCell.ColumnIndex = 5 And CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 And sh = False Then


                    Dim cm As New SqlCommand
                    cm.Connection = ClsFunction.setcon()


                    cm.CommandText = " update moror_dasta_chek set mablag=@mablag   where  code_gb ='" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & "'  and sh_chek=@sh_chek and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                 " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'"
                    cm.CommandType = CommandType.Text
                    cm.Parameters.AddWithValue("@mablag", Val(DataGridView1.CurrentRow.Cells(5).Value.ToString))
                    cm.Parameters.AddWithValue("@sh_chek", Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString))
                    ' The command's connection comes from ClsFunction.setcon(), while the
                    ' open-state test is made on Fensaro.set_data.con. Any failure of
                    ' ExecuteNonQuery is dropped by the empty Catch, and the handler continues
                    ' without telling the user.
                    Try
                        If Fensaro.set_data.con.State = ConnectionState.Closed Then Fensaro.set_data.con.Open()

                        cm.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                End If
                ' An edit in column 6 on a line whose cell 12 is True stops the handler if cell 6
                ' holds 0. A message asks the user to define the number set first, and sabt2, the
                ' log row and sabt1 are all skipped.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And DataGridView1.CurrentRow.Cells(12).Value = True Then
                    If DataGridView1.CurrentRow.Cells(6).Value = 0 Then
                        Pmsgbox.ShowMessage(1, "لطفا دسته چک را تعریف کنید", "خطا!", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                End If
                ' A hand-typed number in column 6 is validated only when the column 5 value is
                ' positive, sh is True and chek is True. The text of cell 5 is converted to a
                ' number for the "> 0" test.
                If DataGridView1.CurrentCell.ColumnIndex = 6 And Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) > 0 And sh = True And chek = True Then

                    ' A number rejected by test_sh_chek is put back to sh_shek. An accepted one,
                    ' with dasta_chek_darad True, releases sh_shek and marks the line as a cheque again.
                    If test_sh_chek() = False Then
                        ' m and k are set to this cell after the rejected number is restored, as
                        ' in the other rejection paths.
                        DataGridView1.CurrentRow.Cells(6).Value = sh_shek
                        m = DataGridView1.CurrentCell.RowIndex
                        k = DataGridView1.CurrentCell.ColumnIndex
                    ElseIf dasta_chek_darad = True Then
                        ' On an accepted number, sabt_chek2 receives sh_shek, the number the line
                        ' held before this edit. The row is then flagged with chek=1 again and the
                        ' details dialog opens.
                        sabt_chek2(sh_shek, DataGridView1.CurrentCell.RowIndex)
                        objDbfunctions.FunQry("update  Sanad2Del set chek=1 where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                                   " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s=" & Val(TextBox1.Text) & "", ClsFunction.DataType.DataTable)
                        DataGridView1.CurrentRow.Cells(12).Value = True
                        Form_moshakhasat_chek1a.ShowDialog()
                    End If

                End If
                ' VB And binds tighter than Or, so this reads as column 6, or column 5 with sh
                ' True. Any column 6 edit therefore enters, whatever sh is.
                If DataGridView1.CurrentCell.ColumnIndex = 6 Or DataGridView1.CurrentCell.ColumnIndex = 5 And sh = True Then
                    ' A line left with no number ("0" or empty text in cell 6) or with a zero in
                    ' column 5 has its chek flag cleared in Sanad2Del. sh_shek is then released
                    ' through sabt_chek2, so a number never stays tied to a line that no longer
                    ' uses it.
                    If Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "0" Or Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" Or CDec(DataGridView1.CurrentRow.Cells(5).Value.ToString) = 0 Then
                        objDbfunctions.FunQry("update  Sanad2Del set chek=0 where salmali=" & set_data.id_salmali & " and r=" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                         " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s=" & Val(TextBox1.Text) & "", ClsFunction.DataType.DataTable)
                        sabt_chek2(sh_shek, DataGridView1.CurrentCell.RowIndex)

                    End If

                End If
            End If

            ' A column 6 edit that control_sh_fish rejects ends the handler here, before sabt2,
            ' budget control, the log row and sabt1.
            If DataGridView1.CurrentCell.ColumnIndex = 6 Then
                If control_sh_fish() = False Then
                    Exit Sub
                End If
            End If


            ' This sabt2 call follows all grid changes made so far by the rounding, clearing, Abs
            ' and chek steps. The budget control below reads Sanad2Del sums after it.
            sabt2()


            ' The whole budget check sits in a Try with an empty Catch. A failed query, a DBNull
            ' in an arithmetic step or a conversion error ends only this check, and the edit is
            ' still saved and logged.
            Try
                ' Picks one of two budget regimes. NoeMali 3 or SystemB True selects the budje
                ' tables. Any NoeMali other than 0 and 3, with SystemB False, selects boje_kol
                ' further down. The two conditions cannot both hold.
                If set_narmafzar.NoeMali = 3 Or set_narmafzar.SystemB = True Then
                    ' Checks run only for column 4 or 5 edits on lines whose code_g equals
                    ' CodeGDaramad or CodeGHazine. code_k, code_m, code_t and code_t2 must all be
                    ' above 0, so a line with any deeper code still blank is not checked.
                    If ((DataGridView1.CurrentCell.ColumnIndex = 4) Or DataGridView1.CurrentCell.ColumnIndex = 5) And (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGDaramad Or Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) > 0 Then
                        ' The year's sum(mab_bad) for the exact five-part code across every
                        ' document is kept in dt_ghalat_m, which is reused here as a plain result
                        ' table.
                        dt_ghalat_m = objDbfunctions.FunQry(" select sum (mab_bad) from Sanad2Del where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)


                        Dim dt_boje As New DataTable
                        dt_boje = objDbfunctions.FunQry("select  sabt_mosavab,sabt_motamem from budje_date where sabt_mosavab='1' and  code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                               " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and salmali=" & Val(set_data.id_salmali) & "", ClsFunction.DataType.DataTable)

                        ' jam_vaz is the limit compared below. It stays 0 when no query is chosen,
                        ' when the chosen query returns no row, or when code_k is outside 1 to 3
                        ' for a CodeGHazine line.
                        Dim jam_vaz As Long = 0
                        ' Without a budje_date row, the limit comes from mab_boje_m for
                        ' CodeGDaramad lines and from mab_mosavab for CodeGHazine lines with
                        ' code_k 1 or 2. For CodeGHazine with code_k 3, it is the sum of
                        ' ms_etabar_pishnahadi.
                        If dt_boje.Rows.Count < 1 Then
                            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGDaramad Then
                                ' Each limit is multiplied by TagsimArgam inside the SQL, so
                                ' jam_vaz is already in the same scale as the Sanad2Del sums it is
                                ' compared with.
                                dt_idshart = objDbfunctions.FunQry(" select mab_boje_m*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                   " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If
                            If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 2) Then
                                dt_idshart = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                     " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                            End If
                            If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 3) Then
                                dt_idshart = objDbfunctions.FunQry(" select sum(ms_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                 " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                            End If

                            If dt_idshart.Rows.Count > 0 Then jam_vaz = CLng(Val(dt_idshart.Rows(0)(0).ToString))
                        Else

                            ' When the budje_date row has sabt_motamem True, the limit comes from
                            ' the matching columns mab_boje_motamem, mab_motamem and
                            ' mt_etabar_pishnahadi instead. A DBNull there makes the comparison
                            ' throw, and the enclosing Catch skips budget control.
                            If dt_boje.Rows(0)(1) = True Then
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGDaramad Then
                                    dt_idshart = objDbfunctions.FunQry(" select mab_boje_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
               " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                                If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 2) Then
                                    dt_idshart = objDbfunctions.FunQry(" select mab_motamem*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                     " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                                If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 3) Then
                                    dt_idshart = objDbfunctions.FunQry(" select sum(mt_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                 " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                                End If
                                ' A NULL limit reads as 0. CLng rounds a fractional limit to even
                                ' and throws past the Long range. That throw ends budget
                                ' control through the inner Catch, but the edit still carries on.
                                If dt_idshart.Rows.Count > 0 Then jam_vaz = CLng(Val(dt_idshart.Rows(0)(0).ToString))


                            Else
                                ' A budje_date row with sabt_motamem not True falls back to the
                                ' same three sources as having no budje_date row.
                                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGDaramad Then
                                    dt_idshart = objDbfunctions.FunQry(" select mab_boje_m*" & TagsimArgam.ToString & " from budje_pishnahadi_daramad where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                           " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                                If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 1 Or Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 2) Then
                                    dt_idshart = objDbfunctions.FunQry(" select mab_mosavab*" & TagsimArgam.ToString & " from budje_pishnahadi_hazinejari where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                     " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                                If (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = CodeGHazine) And (Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) = 3) Then
                                    dt_idshart = objDbfunctions.FunQry(" select sum(ms_etabar_pishnahadi)*" & TagsimArgam.ToString & " from budje_pishnahadi_hazineomrani_manabetamin where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                                 " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)

                                End If
                                If dt_idshart.Rows.Count > 0 Then jam_vaz = CLng(Val(dt_idshart.Rows(0)(0).ToString))


                            End If

                        End If
                        ' The year's sum(mab_bas) for the same five-part code is read after the
                        ' limit, for the net figure compared below.
                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bas) from Sanad2Del where salmali=" & set_data.id_salmali & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "'" & _
                            " and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
                        ' With both sums present, control_boje runs when sum(mab_bad) minus
                        ' sum(mab_bas) exceeds jam_vaz. For example, 9000 - 1000 = 8000 against a
                        ' jam_vaz of 7000 calls it, while a jam_vaz of 8000 does not.
                        If dt_ghalat_m.Rows.Count > 0 And dt_mande_g.Rows.Count > 0 Then

                            If dt_ghalat_m.Rows(0)(0) - dt_mande_g.Rows(0)(0) > jam_vaz Then
                                control_boje()

                            End If
                        ElseIf dt_ghalat_m.Rows.Count > 0 Then
                            ' With only the first sum present, control_boje runs when sum(mab_bad)
                            ' is below jam_vaz, for example 3000 against 5000.
                            If dt_ghalat_m.Rows(0)(0) - jam_vaz < 0 Then
                                control_boje()
                            End If
                        ElseIf dt_mande_g.Rows.Count > 0 Then
                            control_boje()

                        End If
                    End If

                End If
                ' The second regime takes its limit from sum_mande in boje_kol. It applies only to
                ' code_g 7 or 8, again requiring every deeper code above 0.
                If set_narmafzar.NoeMali <> 0 And set_narmafzar.NoeMali <> 3 And set_narmafzar.SystemB = False Then
                    If ((DataGridView1.CurrentCell.ColumnIndex = 4) Or DataGridView1.CurrentCell.ColumnIndex = 5) And (Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 7 Or Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) = 8) And Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) > 0 Then
                        ' These three queries filter only by year and the five codes. They omit
                        ' the code_a, code_sh, code_b, code_da and code_dy filters used elsewhere,
                        ' so rows from every scope are added together.
                        dt_ghalat_m = objDbfunctions.FunQry(" select sum (mab_bad) from Sanad2Del where salmali=" & set_data.id_salmali.ToString & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "" & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & " ", ClsFunction.DataType.DataTable)

                        dt_idshart = objDbfunctions.FunQry(" select sum_mande from boje_kol where salmali=" & set_data.id_salmali.ToString & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "" & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "", ClsFunction.DataType.DataTable)


                        dt_mande_g = objDbfunctions.FunQry(" select sum (mab_bas) from Sanad2Del where salmali=" & set_data.id_salmali.ToString & " and code_g=" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & " and code_k=" & Val(DataGridView1.CurrentRow.Cells(8).Value.ToString) & "" & " and code_m=" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & " and code_t=" & Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) & " and code_t2=" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "", ClsFunction.DataType.DataTable)
                        If dt_ghalat_m.Rows.Count > 0 And dt_mande_g.Rows.Count > 0 And dt_idshart.Rows.Count > 0 Then

                            ' control_boje runs when sum(mab_bad) minus sum(mab_bas) is greater
                            ' than sum_mande. For example, 12000 - 2000 = 10000 against a
                            ' sum_mande of 9500 calls it. All three values are used as read from
                            ' the tables, without conversion.
                            If dt_ghalat_m.Rows(0)(0) - dt_mande_g.Rows(0)(0) > dt_idshart.Rows(0)(0) Then
                                control_boje()
                            End If
                        ElseIf dt_ghalat_m.Rows.Count > 0 And dt_idshart.Rows.Count > 0 Then
                            If dt_ghalat_m.Rows(0)(0) - dt_idshart.Rows(0)(0) < 0 Then
                                control_boje()
                            End If
                        ElseIf dt_mande_g.Rows.Count > 0 And dt_idshart.Rows.Count > 0 Then
                            control_boje()
                        End If

                    End If

                End If
            Catch ex As Exception
            End Try


            ' sabt2 runs again after budget control, so anything control_boje changed in the grid
            ' is included before the final checks.
            sabt2()


            ' A column 5 edit that leaves both columns 4 and 5 at 0 shows a message and records m
            ' and k. There is no Exit Sub here, so the log row and sabt1 still follow.
            If DataGridView1.CurrentCell.ColumnIndex = 5 And (Val(DataGridView1.CurrentRow.Cells(5).Value) = 0 And Val(DataGridView1.CurrentRow.Cells(4).Value) = 0) Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If


            ' Appends one g_karbaran row for every edit that reaches this point, even when no
            ' value changed. The row holds the user's code and name, the code_s from TextBox1, the
            ' TextBox2 text, the day's date and the text of ToolStripTextBox2 on
            ' Form_Main_mali_a1. Doubling each single quote keeps a name such as O'Neil from
            ' breaking the statement's quoting.
            objDbfunctions.funNonQry("insert into g_karbaran (code_k,name_k,noe_m,sh_m_as,date_m_as,amal,date_amal_as,time_amal_as,sharh_amal,salmali, code_a, code_sh, code_b, code_da, code_dy)values( " & Val(set_data.code) & " , '" & Replace(Trim(set_data.name_karbar), "'", "''") & "' , '" & "سند" & "' , " & Val(TextBox1.Text) & " , '" & Replace(Trim(TextBox2.Text), "'", "''") & "' , '" & "ویرایش" & "' , '" & set_data.date_roze & "' , '" & Replace(Trim(Form_Main_mali_a1.ToolStripTextBox2.Text), "'", "''") & "','', " & set_data.id_salmali & ", '" & set_data.code_a & "', '" & set_data.code_sh & "', '" & set_data.code_b & "', '" & set_data.code_da & "', '" & set_data.code_dy & "'  ) ")

            ' sabt1 is the last step. It runs only on paths that did not return early and raised
            ' no exception.
            sabt1()
        Catch ex As Exception
            ' Any exception not swallowed by an inner Try ends the handler here, and only its
            ' message is shown. Changes already sent to the database by earlier statements stay in
            ' place.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' The target of the queued BeginInvoke call. It runs after CellEndEdit has returned, when the
    ''' grid accepts a new CurrentCell.
    ''' </summary>
    Private Sub MoveToCell(ByVal rowIndex As Integer, ByVal colIndex As Integer)
        ' The empty Catch drops failures such as an index out of range or a hidden target cell,
        ' and the focus stays where it was.
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(rowIndex).Cells(colIndex)
        Catch ex As Exception
        End Try
    End Sub


End Class
