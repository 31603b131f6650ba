' Handles keyboard input on the form's grid. F1 in some columns opens modal picker forms, which
' are set up through their shared noe, id_chek and mab_chek fields. Enter checks the current cell,
' reports a bad value through Pmsgbox, stores its row and column in m and k, and can append a row
' through insert1. enter_moshkhat separately turns code columns of the current row into display
' names through database queries and fills five list boxes. Option Compare Text makes every string
' = and <> test here case-insensitive, including the checks against the fixed text in column 1.
Option Compare Text

Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' k and m receive the column and row index of the cell that failed the last validation. In the
    ''' F1 amount case k is forced to 3, the amount column, rather than the current column.
    ''' </summary>
    Public k As Integer
    Public m As Integer
    ''' <summary>
    ''' Set on each Enter: 0 when the current cell is on the grid's last row, 1 otherwise.
    ''' </summary>
    Public i As Integer

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            ' Or does not short-circuit, so CurrentCell is read even when there are no rows. If
            ' CurrentCell is Nothing, the exception falls into Catch and the key is ignored.
            If (Me.DataGridView1.Rows.Count < 1 Or (Me.DataGridView1.CurrentCell.Selected = False)) Then
                Exit Sub
            End If
        Catch ex As Exception
            Exit Sub
        End Try
        ' The column 2 picker opens only while t4 reads as zero, saving is enabled and
        ' chek_in_sandog accepts the row. noe is set to 2 before the modal call and back to 0
        ' after, so the shared form instance does not keep this mode for later openings.
        If Me.DataGridView1.CurrentCell.ColumnIndex = 2 And e.KeyCode = Keys.F1 And Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True And chek_in_sandog(Me.DataGridView1.CurrentCell.RowIndex, 0) Then

            Form_sanad_ha1a.s3 = ""
            Form_entakhab_hasab_asli.noe = 2
            Form_entakhab_hasab_asli.ShowDialog()
            Form_entakhab_hasab_asli.noe = 0
        End If
        ' F1 in column 6 applies only to rows whose column 1, once trimmed, equals the fixed text.
        If Me.DataGridView1.CurrentCell.ColumnIndex = 6 And e.KeyCode = Keys.F1 And Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) = "عادی" Then
            ' Val returns 0 for blank or non-numeric text, so "abc" in column 3 is treated the
            ' same as a missing amount and no picker is opened.
            If Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString) = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا مبلغ چک را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = 3
                Exit Sub
            End If
            ' A row that chek_in_sandog rejects gets its amount locked instead of opening the
            ' picker.
            If chek_in_sandog(Me.DataGridView1.CurrentCell.RowIndex, 0) = False Then
                Me.DataGridView1.CurrentRow.Cells(3).ReadOnly = True
            Else
                If Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True Then
                    Me.DataGridView1.CurrentRow.Cells(3).ReadOnly = False
                End If
                Form_sanad_ha1a.s3 = ""
                ' The amount and the id from column 42 reach the picker through its shared fields
                ' before ShowDialog. Val turns "1500" into 1500 and a blank cell into 0.
                Form_entakhab_hasab_pardakht.mab_chek = Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Form_entakhab_hasab_pardakht.id_chek = Val(Me.DataGridView1.CurrentRow.Cells(42).Value.ToString)
                Form_entakhab_hasab_pardakht.noe = 3
                Form_entakhab_hasab_pardakht.ShowDialog()
                Form_entakhab_hasab_pardakht.noe = 0

            End If
        End If
        If Me.DataGridView1.CurrentCell.ColumnIndex = 7 And e.KeyCode = Keys.F1 And Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True And chek_in_sandog(Me.DataGridView1.CurrentCell.RowIndex, 0) Then
            Form_sanad_ha1a.s3 = ""

            ' id_chek is zeroed so an id left by an earlier column 6 opening does not carry into
            ' the noe 4 dialog.
            Form_entakhab_hasab_pardakht.id_chek = 0
            Form_entakhab_hasab_pardakht.noe = 4
            Form_entakhab_hasab_pardakht.ShowDialog()
            Form_entakhab_hasab_pardakht.noe = 0

        End If
        ' Each check below looks only at the current column, so one Enter press can report at most
        ' one message from the column 2 to 9 rules.
        If e.KeyCode = Keys.Enter Then
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            If Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.Rows.Count - 1 Then
                i = 0
            Else : i = 1
            End If
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 8 And Me.DataGridView1.CurrentCell.ReadOnly = False) Then
            End If
            ' A value that tabdil cannot turn into a date fails here unless the row's column 1
            ' differs from the fixed text and the date is blank. Such rows may leave the date
            ' empty. The bad value is cleared before the message.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 5 And IsDate(tabdil(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString)) = False) Then

                If (Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) <> "عادی" And Trim(Me.DataGridView1.CurrentRow.Cells(5).Value.ToString) <> "") Or (Trim(Me.DataGridView1.CurrentRow.Cells(1).Value.ToString) = "عادی") Then
                    m = Me.DataGridView1.CurrentCell.RowIndex
                    k = Me.DataGridView1.CurrentCell.ColumnIndex
                    Me.DataGridView1.CurrentRow.Cells(5).Value = ""
                    Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
            Me.DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
            If Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.RowCount - 1 Then
                i = 0
            Else : i = 1
            End If
            ' Val of zero means column 2 is empty or non-numeric. e.Handled stops the grid from
            ' acting on this Enter, and the account picker in mode 2 opens right after the
            ' message.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 2 And Val(Me.DataGridView1.CurrentRow.Cells(2).Value.ToString) = 0) Then
                e.Handled = True
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا نام بانک را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Form_sanad_ha1a.s3 = ""
                Form_entakhab_hasab_asli.noe = 2
                Form_entakhab_hasab_asli.ShowDialog()
                Form_entakhab_hasab_asli.noe = 0
            End If
            ' These branches leave e.Handled unset, so the grid still handles the Enter after the
            ' message.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 4 And Val(Me.DataGridView1.CurrentRow.Cells(4).Value.ToString) = 0) Then
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا شماره چک را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ElseIf (Me.DataGridView1.CurrentCell.ColumnIndex = 3 And Val(Me.DataGridView1.CurrentRow.Cells(3).Value.ToString) = 0) Then
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا مبلغ چک را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 7 And Trim(Me.DataGridView1.CurrentRow.Cells(7).Value.ToString) = "") Then
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا دریافت کننده را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' A blank column 9 blocks the grid's Enter handling, as column 2 does.
            If (Me.DataGridView1.CurrentCell.ColumnIndex = 9 And Trim(Me.DataGridView1.CurrentRow.Cells(9).Value.ToString) = "") Then
                e.Handled = True
                m = Me.DataGridView1.CurrentCell.RowIndex
                k = Me.DataGridView1.CurrentCell.ColumnIndex
                Pmsgbox.ShowMessage(1, "لطفا در وجه را  وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If

            Try
                ' Enter in column 39 of the last row appends through insert1. Any exception from
                ' it is swallowed, so a failed append shows nothing.
                If Me.DataGridView1.CurrentCell.ColumnIndex = 39 And Me.DataGridView1.CurrentCell.RowIndex = Me.DataGridView1.Rows.Count - 1 Then
                    insert1()
                End If

            Catch ex As Exception

            End Try
            ' Column 10 appends only under the same t4, save-button and chek_in_sandog guards that
            ' gate the F1 pickers.
            If Me.DataGridView1.CurrentCell.ColumnIndex = 10 And e.KeyCode = Keys.Enter And Val(Me.t4.Text) = 0 And Me.SaveToolStripButton.Enabled = True And chek_in_sandog(Me.DataGridView1.CurrentCell.RowIndex, 0) Then
                insert1()
            End If


        End If

    End Sub

    ''' <summary>
    ''' Five lookups fill the list boxes: columns 11-15 into ListBox5, 21-25 into ListBox1, 32-36
    ''' into ListBox3, and columns 26, 27, 29, 30 and 31 into ListBox2 and 37-41 into ListBox4.
    ''' Every query also filters on the financial year id_salmali and on the shared code_a, code_sh,
    ''' code_b, code_da and code_dy values. Only the first returned row is used, trimmed.
    ''' </summary>
    Public Sub enter_moshkhat()
        Try
            ' ShartCodeHesab is placed directly before the salmali test, so it must be either
            ' empty or a whole condition ending in a connective, or the query will not parse.
            dtab2 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & " and code_g='" + SqlText(Me.DataGridView1.CurrentRow.Cells(11).Value) + "'and code_k='" + SqlText(Me.DataGridView1.CurrentRow.Cells(12).Value) + "'and code_m='" + SqlText(Me.DataGridView1.CurrentRow.Cells(13).Value) + "'and code_t='" + SqlText(Me.DataGridView1.CurrentRow.Cells(14).Value) + "' and code_t2='" + SqlText(Me.DataGridView1.CurrentRow.Cells(15).Value) + "' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            ' No matching account leaves the box blank rather than showing a stale name.
            If dtab2.Rows.Count > 0 Then
                Me.ListBox5.Text = ""
                Me.ListBox5.Text = Trim(dtab2.Rows(0)(0).ToString)
            Else
                Me.ListBox5.Text = ""
            End If
            dtab1 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & " and code_g='" + SqlText(Me.DataGridView1.CurrentRow.Cells(21).Value) + "'and code_k='" + SqlText(Me.DataGridView1.CurrentRow.Cells(22).Value) + "'and code_m='" + SqlText(Me.DataGridView1.CurrentRow.Cells(23).Value) + "'and code_t='" + SqlText(Me.DataGridView1.CurrentRow.Cells(24).Value) + "' and code_t2='" + SqlText(Me.DataGridView1.CurrentRow.Cells(25).Value) + "' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            If dtab1.Rows.Count > 0 Then
                Me.ListBox1.Text = ""
                Me.ListBox1.Text = Trim(dtab1.Rows(0)(0).ToString)

            Else
                Me.ListBox1.Text = ""

            End If
            ' Here the codes pass through Val, not SqlText, so a cell holding "007" is queried as
            ' '7' and a blank cell as '0'. Column 28 takes no part in this match.
            dtab3 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Val(id_salmali) & "  and code_groh='" & Val(Me.DataGridView1.CurrentRow.Cells(26).Value.ToString) & "' and code_m='" & Val(Me.DataGridView1.CurrentRow.Cells(27).Value.ToString) & "'   and code_m1='" & Val(Me.DataGridView1.CurrentRow.Cells(29).Value.ToString) & "'  and code_m2='" & Val(Me.DataGridView1.CurrentRow.Cells(30).Value.ToString) & "'  and code_m3='" & Val(Me.DataGridView1.CurrentRow.Cells(31).Value.ToString) & "'  and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            If dtab3.Rows.Count > 0 Then
                Me.ListBox2.Text = ""
                Me.ListBox2.Text = Trim(dtab3.Rows(0)(0).ToString)
            Else
                Me.ListBox2.Text = ""

            End If
            dtab4 = objDbfunctions.FunQry(" select name_h from  hasab_kol where " & ShartCodeHesab & " salmali  =" & Val(id_salmali) & " and code_g='" + SqlText(Me.DataGridView1.CurrentRow.Cells(32).Value) + "'and code_k='" + SqlText(Me.DataGridView1.CurrentRow.Cells(33).Value) + "'and code_m='" + SqlText(Me.DataGridView1.CurrentRow.Cells(34).Value) + "'and code_t='" + SqlText(Me.DataGridView1.CurrentRow.Cells(35).Value) + "' and code_t2='" + SqlText(Me.DataGridView1.CurrentRow.Cells(36).Value) + "' and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            If dtab4.Rows.Count > 0 Then
                Me.ListBox3.Text = ""
                Me.ListBox3.Text = Trim(dtab4.Rows(0)(0).ToString)
            Else
                Me.ListBox3.Text = ""

            End If
            dtab5 = objDbfunctions.FunQry(" select name_m from zirgroh_vabaste where salmali=" & Val(id_salmali) & "  and code_groh='" & Val(Me.DataGridView1.CurrentRow.Cells(37).Value.ToString) & "' and code_m='" & Val(Me.DataGridView1.CurrentRow.Cells(38).Value.ToString) & "'   and code_m1='" & Val(Me.DataGridView1.CurrentRow.Cells(39).Value.ToString) & "'  and code_m2='" & Val(Me.DataGridView1.CurrentRow.Cells(40).Value.ToString) & "'  and code_m3='" & Val(Me.DataGridView1.CurrentRow.Cells(41).Value.ToString) & "'  and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'", ClsFunction.DataType.DataTable)
            If dtab5.Rows.Count > 0 Then
                Me.ListBox4.Text = ""
                Me.ListBox4.Text = Trim(dtab5.Rows(0)(0).ToString)
            Else
                Me.ListBox4.Text = ""

            End If
        Catch ex As Exception
            ' Any failure, such as a Nothing cell value whose ToString throws, blanks all five
            ' boxes, even those already filled.
            Me.ListBox1.Text = ""
            Me.ListBox2.Text = ""
            Me.ListBox3.Text = ""
            Me.ListBox4.Text = ""
            Me.ListBox5.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' Trims the value's text and doubles each single quote so it fits inside a quoted SQL literal;
    ''' for example "ab'c" becomes "ab''c".
    ''' </summary>
    Private Function SqlText(ByVal value As Object) As String
        Return Trim(value.ToString).Replace("'", "''")
    End Function

End Class
