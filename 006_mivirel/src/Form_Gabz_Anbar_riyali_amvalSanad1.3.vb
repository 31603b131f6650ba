' Validates each edit in a grid of line items, normalises the numbers entered, computes the line
' total, and refreshes two summary boxes from the g_anbar table. Quantity goes in column 9, unit
' price in column 10, line total in column 11, and an asset number in column 6. TextBox4 carries
' state from one edit to the next: the overflow check reads the total from the previous refresh
' before this handler recomputes it at the end. A separate handler catches values the grid cannot
' parse.
Imports fensaro
Partial Public Class Form_Gabz_Anbar_riyali_amvalSanad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 0 when the edit was in the grid's last row, and to 1 otherwise.
    ''' </summary>
    Public i As Integer
    ''' <summary>
    ''' Row index of the last edit made outside column 5.
    ''' </summary>
    Dim rr As Integer

    ''' <summary>
    ''' Runs the checks in a fixed order: clamp sign, check for empty fields, check digit limits,
    ''' check for a duplicate asset number, then set the line total and refresh the sums. Several
    ''' failed checks store the current row and column in j and k.
    ''' </summary>
    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        Try
            ' Sits in its own Try, so a missing current cell here only skips updating rr.
            If (DataGridView1.CurrentCell.ColumnIndex <> 5) Then
                rr = DataGridView1.CurrentCell.RowIndex
            End If
        Catch ex As Exception
        End Try
        ' Makes columns 8 and 9 non-negative. Val ignores trailing text, so "-3.5kg" becomes 3.5,
        ' and "abc" becomes 0.
        If DataGridView1.CurrentCell.ColumnIndex = 8 Or DataGridView1.CurrentCell.ColumnIndex = 9 Then
            Try
                DataGridView1.CurrentCell.Value = Math.Abs(Val(DataGridView1.CurrentCell.Value.ToString))
            Catch ex As Exception
            End Try
        End If
        DataGridView1.RowsDefaultCellStyle.SelectionBackColor = Color.White
        If DataGridView1.CurrentCell.RowIndex = DataGridView1.RowCount - 1 Then
            i = 0
        Else
            i = 1
        End If
        ' Only an edit to column 3 calls test_code_kala.
        If DataGridView1.CurrentCell.ColumnIndex = 3 Then
            test_code_kala()
        End If
        ' Empty, zero or non-numeric values all read as 0 through Val, so each of these prompts
        ' fires for any of them. They ask for the quantity, the unit price and the request number.
        If DataGridView1.CurrentCell.ColumnIndex = 9 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value)) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا تعداد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 10 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا مبلغ واحد را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        If DataGridView1.CurrentCell.ColumnIndex = 5 AndAlso Val(Convert.ToString(DataGridView1.CurrentRow.Cells(5).Value)) = 0 Then
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
            Pmsgbox.ShowMessage(1, "لطفا شماره درخواست را وارد نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        check_tadad()
        Dim da As New SqlClient.SqlDataAdapter()
        Dim ds As New DataSet()
        da.SelectCommand = New SqlClient.SqlCommand()
        da.SelectCommand.Connection = My.Forms.Form_voroda.con
        If DataGridView1.CurrentCell.ColumnIndex = 8 Then

            da.SelectCommand.CommandText = "SELECT forosh_ba_mojode_manfi FROM sabt_asnad "

            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "anbar")
            check_tadad()
            ds = Nothing
        End If
        Try
            ' This uses And rather than AndAlso, so the value is read for every column. A Nothing
            ' value throws, and the Catch swallows it. For example, 123456789012 exceeds the
            ' 11-digit limit and is reset to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 10 And Val(DataGridView1.CurrentCell.Value.ToString) > 99999999999.99 Then
                Pmsgbox.ShowMessage(1, " مبلغ وارده بیشتر از یازده رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(10).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception
        End Try
        ' TextBox4 holds the total from the previous refresh, which happens at the end of this
        ' handler, so this check starts from the total before this edit and swaps this row's
        ' previous line total (11) for its new one.
        If Math.Abs(Val(Replace(TextBox4.Text, ",", "")) - Val(Convert.ToString(DataGridView1.CurrentRow.Cells(11).Value)) + Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value)), 4) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)), 4))) > 999999999999 Then
            ' Example: TextBox4 "1,000,000", old line total 200, new quantity 3 and price 150 give
            ' 1,000,000 − 200 + 450 = 1,000,250. This is under the limit, so the edit stands.
            Pmsgbox.ShowMessage(1, "مبلغ جمع کل از 12 رقم بیشتر می باشد ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CurrentCell.Value = 0
            DataGridView1.CurrentRow.Cells(10).Value = 0
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
        Try
            ' A quantity above 9,999,999.99 (seven integer digits) is reset to 0.
            If DataGridView1.CurrentCell.ColumnIndex = 9 And Val(DataGridView1.CurrentCell.Value.ToString) > 9999999.99 Then
                Pmsgbox.ShowMessage(1, " تعداد وارده بیشتر از هفت رقم می باشد  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                DataGridView1.CurrentRow.Cells(9).Value = 0
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        Catch ex As Exception
        End Try
        ' Checks whether the asset number is already used. If any sabt_asnad row has
        ' VabasteShAmval='1', the lookup is limited to the code in column 12. Otherwise it checks
        ' the number across both tables.
        If DataGridView1.CurrentCell.ColumnIndex = 6 AndAlso Val(Convert.ToString(DataGridView1.CurrentCell.Value)) > 0 Then
            Dim dt1, dt2, dt3 As New DataTable
            dt3 = modPublic.objDbfunctions.FunQry("SELECT VabasteShAmval FROM   sabt_asnad  where VabasteShAmval='1' ", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                dt1 = modPublic.objDbfunctions.FunQry(" select * from sh_amval where sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString) & " and  code_g_k='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
                dt2 = modPublic.objDbfunctions.FunQry(" select * from mojode_aval_dore_amval_vahedha where  sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString) & "   and  code_k_g='" & Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) & "'  ", ClsFunction.DataType.DataTable)
            Else
                dt1 = modPublic.objDbfunctions.FunQry(" select * from sh_amval where sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString) & "   ", ClsFunction.DataType.DataTable)
                dt2 = modPublic.objDbfunctions.FunQry(" select * from mojode_aval_dore_amval_vahedha where sh_amval=" & Val(DataGridView1.CurrentCell.Value.ToString) & "   ", ClsFunction.DataType.DataTable)
            End If
            ' A match in either table cancels the edit and puts mab back into the cell.
            If dt1.Rows.Count > 0 Or dt2.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "شماره اموال تکراری می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Me.DataGridView1.CancelEdit()
                DataGridView1.CurrentCell.Value = mab
                j = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
            End If
        End If
        ' Math.Round with no digit count rounds to a whole number using banker's rounding. For
        ' example, 2.5 × 3 = 7.5 becomes 8, while 2.5 × 1 = 2.5 becomes 2.
        DataGridView1.CurrentRow.Cells(11).Value = Math.Round(Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(9).Value)), 4) * Math.Round(Val(Convert.ToString(DataGridView1.CurrentRow.Cells(10).Value)), 4))
        ' The line total is set before sabt2 runs, and the sums below are read after it.
        Call sabt2()
        Try
            ' shartsalmalideh is placed directly before "code_a=", so it must be empty or end in a
            ' connector for the SQL to parse. The quantity sum is rounded to 2 places. Any failure
            ' leaves the box empty.
            TextBox5.Text = Math.Round(modPublic.objDbfunctions.FunQry("SELECT sum(tadad) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and noe='b' ", ClsFunction.DataType.Desimal), 2)
        Catch ex As Exception
            TextBox5.Text = ""
        End Try
        Try
            ' The amount sum is rounded to a whole number. The next edit's 12-digit check reads
            ' this value, with commas removed.
            TextBox4.Text = Math.Round(modPublic.objDbfunctions.FunQry("SELECT sum(mab_k) FROM  g_anbar where  " & shartsalmalideh & "  code_a=" & Val(TextBox7.Text) & " and code_g='" & Val(TextBox1.Text) & "'  and noe='b' ", ClsFunction.DataType.Desimal))
        Catch ex As Exception
            TextBox4.Text = ""
        End Try
    End Sub


    ''' <summary>
    ''' Raised when the grid cannot convert typed text to a cell's type. It asks for numeric input
    ''' and cancels the edit, so the cell keeps its old value.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

End Class
