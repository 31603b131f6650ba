' Handles the end of an edit in the line-item grid. It normalises the typed value (rounding, sign,
' date layout), then keeps quantity, price and amount in columns 7 to 9 in step, followed by the
' chain of columns 10 to 13. Where a condition on NoeMali, salmali and columns 14 and 15 holds, it
' also syncs the line's row in sanad2markazhazines, or opens a selection dialog when there are
' several such rows. Each stage sits in its own Try with an empty Catch, so a failing stage is
' skipped and the later ones still run. The fields i, k and m record the row and column involved,
' and Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Imports ClassFunction.ClsFunction


Partial Public Class Form_DaramadTax
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The stages run in a fixed order, and each depends on the values left by the stages above it.
    ''' Any Exit Sub below also skips LinePlace, sabt2 and sabt1 at the end.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' k and m stay at -1 unless a later branch records the current cell's column and row. i is
        ' overwritten below with 0 or 1. j is not set again here.
        i = -5
        j = -1
        k = -1
        m = -1

        Try

            ' Val reads only the leading number, so "12.345kg" becomes 12.35 and text with no
            ' number becomes 0. Only the edited column is rounded, to two decimals.
            If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
            End If

            If DataGridView1.CurrentCell.ColumnIndex = 10 Then
                DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
            End If

            If DataGridView1.CurrentCell.ColumnIndex = 11 Then
                DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 12 Then
                DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 13 Then
                DataGridView1.CurrentCell.Value = Math.Round(Val(DataGridView1.CurrentCell.Value.ToString), 2)
            End If


        Catch ex As Exception

        End Try




        Try
            If DataGridView1.CurrentCell.ColumnIndex = 24 Then
                ' Slashes are stripped and the digits are laid out again, so an entry of 12345678
                ' or 1234/5678 is shown as "1234/56/78".
                DataGridView1.CurrentCell.Value = Format(Val(Replace(Trim(DataGridView1.CurrentCell.Value.ToString), "/", "")), "####/##/##")
            End If
            ' When chek_date rejects the result, the cell position goes into m and k, column 5 is
            ' cleared, and the cell is restored from TextBox2.
            If DataGridView1.CurrentCell.ColumnIndex = 24 And chek_date(DataGridView1.CurrentRow.Cells(24).Value.ToString) = False Then
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                DataGridView1.CurrentRow.Cells(5).Value = ""
                DataGridView1.CurrentCell.Value = TextBox2.Text
            End If
        Catch ex As Exception

        End Try

        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' i is 0 when the edit is on the grid's last row and 1 on any other row.
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.Rows.Count - 1 Then
            i = 0
        Else
            i = 1
        End If
        ' Changing column 2 resets column 3 to 0. It also deletes every sanad2markazhazines row
        ' keyed to this line, matched through TextBox1 and row number r from column 21.
        If DataGridView1.CurrentCell.ColumnIndex = 2 Then
            test_code_hasab()
            DataGridView1.CurrentRow.Cells(3).Value = 0
            objDbfunctions.FunQry(" delete  from sanad2markazhazines where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s='" & Val(TextBox1.Text) & "'and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "' ", ClassFunction.ClsFunction.DataType.DataTable)
        End If

        ' With both t4's text and its tag at zero, a price typed into column 8 on a row whose
        ' column 2 is 0 is forced to 0. The zero-price message near the end then fires.
        If Val(t4.Text) = 0 And Val(t4.Tag) = 0 Then
            Try
                If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) = 0 And DataGridView1.CurrentCell.ColumnIndex = 8 Then
                    DataGridView1.CurrentCell.Value = 0
                End If
            Catch ex As Exception

            End Try
        End If

        Dim dt As New DataTable
        Dim dt1 As New DataTable
        Dim dt2 As New DataTable

        Try
            ' A negative quantity or price is made positive, so -5 becomes 5. This happens before
            ' any product or quotient is taken from it.
            If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                DataGridView1.CurrentCell.Value = Math.Abs(DataGridView1.CurrentCell.Value)
            End If
        Catch ex As Exception

        End Try
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 7 Then
                ' When column 9 already holds an amount and there is no price, the price is
                ' derived instead. 1000 over a quantity of 3 gives 333.33; a quantity of 0 leaves it.
                If Val(DataGridView1.CurrentRow.Cells(9).Value) > 0 And Val(DataGridView1.CurrentRow.Cells(8).Value) = 0 Then
                    If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then DataGridView1.CurrentRow.Cells(8).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) / Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2)
                Else
                    ' The amount is rounded to a whole number: a quantity of 2.5 at a price of 3.3
                    ' gives 8.25, stored as 8. The allocation sync below runs only on this branch,
                    ' not when the price was derived.
                    DataGridView1.CurrentRow.Cells(9).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) * Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))


                    ' The sync runs only under this combined condition on NoeMali, salmali and the
                    ' codes in columns 14 and 15. The same test guards the column 8 and column 9
                    ' paths.
                    If (NoeMali = 1 And salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(14).Value) = 8) Or (NoeMali = 3 And salmali >= 1402 And Val(DataGridView1.CurrentRow.Cells(14).Value) = 7 And Val(DataGridView1.CurrentRow.Cells(15).Value) > 1) Then
                        Dim dt4 As New DataTable

                        ' The rows are matched by salmali, code_da, code_dy, TextBox1's number and
                        ' the line number r. Unlike the delete above, code_a, code_sh and code_b
                        ' are not part of the match.
                        dt4 = objDbfunctions.FunQry("select code_goroh,code_zirgoroh,code_m1,code_m2,code_m3  from sanad2markazhazines where  sanad2markazhazines.code_s='" & Val(TextBox1.Text) & "'     and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'  ", ClassFunction.ClsFunction.DataType.DataTable)

                        ' With exactly one allocation row for this line, mab is updated in place
                        ' to the line amount in column 9. With several rows, the choice is left to the
                        ' dialog. With none, the table is left untouched.
                        If dt4.Rows.Count = 1 Then
                            objDbfunctions.FunQry("update   sanad2markazhazines set mab='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' where code_goroh='" & Val(dt4.Rows(0).Item(0).ToString) & "'  and sanad2markazhazines.code_s='" & Val(TextBox1.Text) & "'    and code_zirgoroh='" & Val(dt4.Rows(0).Item(1).ToString) & "'   and code_m1='" & Val(dt4.Rows(0).Item(2).ToString) & "'   and code_m2='" & Val(dt4.Rows(0).Item(3).ToString) & "'   and code_m3='" & Val(dt4.Rows(0).Item(4).ToString) & "'   and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'   ", ClassFunction.ClsFunction.DataType.DataTable)
                        ElseIf dt4.Rows.Count > 1 Then

                            ' The dialog opens only when column 2 holds a value above 3.
                            ' Otherwise, with several rows, nothing is updated and the handler
                            ' carries on.
                            If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 3 Then
                                m = DataGridView1.CurrentCell.RowIndex
                                k = DataGridView1.CurrentCell.ColumnIndex
                                ' The dialog's shared default instance gets a filter built from
                                ' the codes in columns 14 to 18 before it is shown modally. The
                                ' Exit Sub leaves columns 10 to 13 and both save calls for a later
                                ' edit.
                                Dim frm As Form_entakhab_hasab_vabasteMarkazHazine3 = Form_entakhab_hasab_vabasteMarkazHazine3
                                frm.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' ) "
                                Form_entakhab_hasab_vabasteMarkazHazine3.ShowDialog()
                                Exit Sub
                            End If

                        End If
                    End If
                End If
            End If
            If DataGridView1.CurrentCell.ColumnIndex = 8 Then
                ' This is the same rounded product as the column 7 path: a quantity of 4 at 250
                ' gives 1000. The allocation sync that follows mirrors that path.
                DataGridView1.CurrentRow.Cells(9).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) * Val(DataGridView1.CurrentRow.Cells(8).Value.ToString))

                If (NoeMali = 1 And salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(14).Value) = 8) Or (NoeMali = 3 And salmali >= 1402 And Val(DataGridView1.CurrentRow.Cells(14).Value) = 7 And Val(DataGridView1.CurrentRow.Cells(15).Value) > 1) Then
                    Dim dt5 As New DataTable

                    dt5 = objDbfunctions.FunQry("select code_goroh,code_zirgoroh,code_m1,code_m2,code_m3  from sanad2markazhazines where  sanad2markazhazines.code_s='" & Val(TextBox1.Text) & "'     and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'  ", ClassFunction.ClsFunction.DataType.DataTable)

                    If dt5.Rows.Count = 1 Then
                        objDbfunctions.FunQry("update   sanad2markazhazines set mab='" & Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) & "' where code_goroh='" & Val(dt5.Rows(0).Item(0).ToString) & "'  and sanad2markazhazines.code_s='" & Val(TextBox1.Text) & "'    and code_zirgoroh='" & Val(dt5.Rows(0).Item(1).ToString) & "'   and code_m1='" & Val(dt5.Rows(0).Item(2).ToString) & "'   and code_m2='" & Val(dt5.Rows(0).Item(3).ToString) & "'   and code_m3='" & Val(dt5.Rows(0).Item(4).ToString) & "'   and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'   ", ClassFunction.ClsFunction.DataType.DataTable)
                    ElseIf dt5.Rows.Count > 1 Then
                        If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 3 Then
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex
                            Dim frm As Form_entakhab_hasab_vabasteMarkazHazine3 = Form_entakhab_hasab_vabasteMarkazHazine3
                            frm.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' ) "
                            Form_entakhab_hasab_vabasteMarkazHazine3.ShowDialog()
                            Exit Sub
                        End If

                    End If
                End If
            End If

        Catch ex As Exception

        End Try
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 9 Then
                ' Editing the amount rewrites the price, not the quantity. 1000 with a quantity of
                ' 4 gives 250. With no quantity the price is left as it is.
                If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> 0 Then DataGridView1.CurrentRow.Cells(8).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) / Val(DataGridView1.CurrentRow.Cells(7).Value.ToString), 2)

                If (NoeMali = 1 And salmali >= 1399 And Val(DataGridView1.CurrentRow.Cells(14).Value) = 8) Or (NoeMali = 3 And salmali >= 1402 And Val(DataGridView1.CurrentRow.Cells(14).Value) = 7 And Val(DataGridView1.CurrentRow.Cells(15).Value) > 1) Then
                    Dim dt1z As New DataTable

                    dt1z = objDbfunctions.FunQry("select code_goroh,code_zirgoroh,code_m1,code_m2,code_m3  from sanad2markazhazines where  sanad2markazhazines.code_s='" & Val(TextBox1.Text) & "'     and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'  ", ClassFunction.ClsFunction.DataType.DataTable)

                    If dt1z.Rows.Count = 1 Then
                        ' The edited cell here is column 9, so mab receives the new amount, as it
                        ' does on the column 7 and column 8 paths.
                        objDbfunctions.FunQry("update   sanad2markazhazines set mab='" & Val(DataGridView1.CurrentCell.Value.ToString) & "' where code_goroh='" & Val(dt1z.Rows(0).Item(0).ToString) & "'  and sanad2markazhazines.code_s='" & Val(TextBox1.Text) & "'    and code_zirgoroh='" & Val(dt1z.Rows(0).Item(1).ToString) & "'   and code_m1='" & Val(dt1z.Rows(0).Item(2).ToString) & "'   and code_m2='" & Val(dt1z.Rows(0).Item(3).ToString) & "'   and code_m3='" & Val(dt1z.Rows(0).Item(4).ToString) & "'   and salmali=" & Trim(id_salmali) & "    and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  code_s='" & Val(TextBox1.Text) & "'  and r='" & Val(DataGridView1.CurrentRow.Cells(21).Value.ToString) & "'   ", ClassFunction.ClsFunction.DataType.DataTable)
                    ElseIf dt1z.Rows.Count > 1 Then
                        If Val(DataGridView1.CurrentRow.Cells(2).Value.ToString) > 3 Then
                            m = DataGridView1.CurrentCell.RowIndex
                            k = DataGridView1.CurrentCell.ColumnIndex
                            Dim frm As Form_entakhab_hasab_vabasteMarkazHazine3 = Form_entakhab_hasab_vabasteMarkazHazine3
                            frm.shart = " and (code_g='" & Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) & "' and code_k='" & Val(DataGridView1.CurrentRow.Cells(15).Value.ToString) & "' and  code_m='" & Val(DataGridView1.CurrentRow.Cells(16).Value.ToString) & "' and  code_t='" & Val(DataGridView1.CurrentRow.Cells(17).Value.ToString) & "' and code_t2='" & Val(DataGridView1.CurrentRow.Cells(18).Value.ToString) & "' ) "
                            Form_entakhab_hasab_vabasteMarkazHazine3.ShowDialog()
                            Exit Sub
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            ' Column 11 is column 9 minus column 10, rounded to a whole number: 1000 minus 150
            ' gives 850.
            If DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.CurrentCell.ColumnIndex = 8 Or DataGridView1.CurrentCell.ColumnIndex = 9 Or DataGridView1.CurrentCell.ColumnIndex = 10 Then
                DataGridView1.CurrentRow.Cells(11).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) - Val(DataGridView1.CurrentRow.Cells(10).Value.ToString))
            End If
        Catch ex As Exception

        End Try
        Try
            ' When column 9 is edited, column 11 has just been refreshed from the old column 10,
            ' so column 10 comes back unchanged. When column 11 is edited, column 10 takes up the
            ' difference: 1000 and 900 give 100.
            If DataGridView1.CurrentCell.ColumnIndex = 9 Or DataGridView1.CurrentCell.ColumnIndex = 11 Then
                DataGridView1.CurrentRow.Cells(10).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) - Val(DataGridView1.CurrentRow.Cells(11).Value.ToString))
                ' This can only happen when column 11 is negative: 1000 with -100 gives 1100. The
                ' pair is then reset to 0 and the full amount, and the handler stops before
                ' columns 12 and 13 and the saves.
                If Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > Val(DataGridView1.CurrentRow.Cells(9).Value.ToString) Then
                    Pmsgbox.ShowMessage(1, "لطفا مبلغ را صحیح وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView1.CurrentRow.Cells(11).Value = 0
                    DataGridView1.CurrentRow.Cells(10).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
                    Exit Sub
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            ' Column 12 is recomputed after any edit except to column 12 itself, so a value typed
            ' there by hand is kept. A match is looked up by the line's codes in columns 14 to 18,
            ' with quotes doubled.
            If DataGridView1.CurrentCell.ColumnIndex <> 12 Then
                Dim dt40 As New DataTable
                dt40 = objDbfunctions.FunQry("select ArzeshAfzode as malyat , 0 as avarez  from tafsili_hasabKala  where salmali=" & Trim(id_salmali) & " and code_g='" & Replace(Trim(DataGridView1.CurrentRow.Cells(14).Value.ToString), "'", "''") & "'and code_k='" & Replace(Trim(DataGridView1.CurrentRow.Cells(15).Value.ToString), "'", "''") & "'and code_m='" & Replace(Trim(DataGridView1.CurrentRow.Cells(16).Value.ToString), "'", "''") & "'and code_t='" & Replace(Trim(DataGridView1.CurrentRow.Cells(17).Value.ToString), "'", "''") & "' and code_t2='" & Replace(Trim(DataGridView1.CurrentRow.Cells(18).Value.ToString), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClassFunction.ClsFunction.DataType.DataTable)
                If dt40.Rows.Count > 0 Then
                    ' Only the first row is used, and the second selected value is the constant 0,
                    ' so the rate is ArzeshAfzode alone. With 2000 in column 11 and a rate of 10,
                    ' this gives 200. With no match, column 12 becomes 0.
                    DataGridView1.CurrentRow.Cells(12).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) * (Val(dt40.Rows(0).Item(0)) + Val(dt40.Rows(0).Item(1))) / 100)
                Else
                    DataGridView1.CurrentRow.Cells(12).Value = 0
                End If
            End If
        Catch ex As Exception

        End Try
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 7 Or DataGridView1.CurrentCell.ColumnIndex = 8 Or DataGridView1.CurrentCell.ColumnIndex = 9 Or DataGridView1.CurrentCell.ColumnIndex = 10 Or DataGridView1.CurrentCell.ColumnIndex = 11 Or DataGridView1.CurrentCell.ColumnIndex = 12 Then
                ' Column 13 is column 11 plus column 12, so 2000 and 200 give 2200. It is
                ' refreshed after an edit to any of columns 7 to 12.
                DataGridView1.CurrentRow.Cells(13).Value = Math.Round(Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) + Val(DataGridView1.CurrentRow.Cells(12).Value.ToString))
            End If
        Catch ex As Exception

        End Try

        Try
            ' While copynamekaladasharh is set, the trimmed text from column 4 is copied into
            ' column 6 each time column 4 is edited.
            If copynamekaladasharh = True And DataGridView1.CurrentCell.ColumnIndex = 4 Then
                DataGridView1.CurrentRow.Cells(6).Value = DataGridView1.CurrentRow.Cells(4).Value.ToString.Trim
            End If
        Catch ex As Exception

        End Try

        ' The row reaches LinePlace and the two save calls only after every recalculation above,
        ' so they see the final values of columns 7 to 13.
        Form_sorataglam2.LinePlace(DataGridView1.CurrentRow, TIdBank.Text, g1, k1, m1, t1, t2)
        sabt2()

        ' m is always set to the current row here. k changes only when one of the two zero checks
        ' below fails.
        m = DataGridView1.CurrentCell.RowIndex
        If DataGridView1.CurrentCell.ColumnIndex = 7 And Val(DataGridView1.CurrentRow.Cells(7).Value) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
        ' A zero price is reported after the saves have already run, and the row and column are
        ' kept in m and k. This includes a price forced to 0 by the t4 check above.
        If DataGridView1.CurrentCell.ColumnIndex = 8 And Val(DataGridView1.CurrentRow.Cells(8).Value) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا مبلغ را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            m = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If

        ' sabt1 runs last, after any zero-value message, whether or not either check failed.
        sabt1()
    End Sub

End Class
