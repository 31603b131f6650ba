' Validates the current cell of three DataGridViews and deletes a row from the first grid's table
' once its code_chek is confirmed absent from four related tables. Each chek_data routine tests
' one fixed column of its grid, and only when that column is current. On failure it shows an error
' through Pmsgbox and stores the failing cell's row and column in that grid's pair of fields (j/k,
' j1/k1 or j2/k2). The delete handler runs in a fixed order: a closed-period test via noe(), the
' TextBox10 flag, the chek_nazde_sandog lookup, user confirmation, two deletes, renumbering of r,
' a grid reload and a recount of totals. The chek_nazde_sandog functions share one pattern: an
' adapter whose parameters stay fixed while its command text is swapped, with each result filled
' into its own named DataTable.
Imports System.Data.SqlClient
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Checks column 1 of DataGridView1. Val reads the leading number of the trimmed text, so an
    ''' empty cell, "0" or text starting with a letter gives 0 and fails. "12abc" gives 12 and
    ''' passes.
    ''' </summary>
    Private Sub chek_data2()

        ' And evaluates both operands, so the cell text is read on every call, whatever the
        ' current column. A cell whose Value is Nothing makes ToString throw before the column
        ' test matters.
        If Val(Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)) = 0 And DataGridView1.CurrentCell.ColumnIndex = 1 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' The failing position is kept in j and k. A valid value leaves them as they were.
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub

    ''' <summary>
    ''' Checks column 4 of DataGridView1 as a date: the trimmed text goes through ShamsiToMiladi and
    ''' the result must satisfy IsDate.
    ''' </summary>
    Private Sub chek_data3()

        If IsDate(ShamsiToMiladi(Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString))) = False And DataGridView1.CurrentCell.ColumnIndex = 4 Then

            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Only the date checks clear the cell, so a rejected date is not left in the grid. The
            ' text and number checks leave the bad value in place.
            DataGridView1.CurrentRow.Cells(4).Value = ""
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub

    ''' <summary>
    ''' Rejects an empty or whitespace-only column 2. Trim reduces "   " to "", so blanks count as
    ''' empty.
    ''' </summary>
    Private Sub chek_data4()

        If Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString) = "" And DataGridView1.CurrentCell.ColumnIndex = 2 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub

    ''' <summary>
    ''' Same empty-text rule, applied to column 5.
    ''' </summary>
    Private Sub chek_data5()

        If Trim(DataGridView1.CurrentRow.Cells(5).Value.ToString) = "" And DataGridView1.CurrentCell.ColumnIndex = 5 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub
    ''' <summary>
    ''' Same empty-text rule, applied to column 6.
    ''' </summary>
    Private Sub chek_data6()

        If Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" And DataGridView1.CurrentCell.ColumnIndex = 6 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j = DataGridView1.CurrentCell.RowIndex
            k = DataGridView1.CurrentCell.ColumnIndex
        End If
    End Sub

    ''' <summary>
    ''' Column index of the last failing DataGridView2 cell, set only by the _1 routines together
    ''' with j1 for the row.
    ''' </summary>
    Private k1 As Integer
    ''' <summary>
    ''' The DataGridView2 set keeps the DataGridView1 rules and adds a date check on column 3. Here
    ''' both columns 3 and 4 are dates, while the DataGridView1 routines above test no column 3.
    ''' </summary>
    Private Sub chek_data1_1()

        If IsDate(ShamsiToMiladi(Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString))) = False And DataGridView2.CurrentCell.ColumnIndex = 3 Then

            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' As with column 4, the rejected date is replaced by an empty string.
            DataGridView2.CurrentRow.Cells(3).Value = ""
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
        End If
    End Sub

    Private Sub chek_data2_1()

        ' Column 1 must give a non-zero Val. A negative such as "-5" gives -5 and passes, since
        ' only exactly 0 fails.
        If Val(Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)) = 0 And DataGridView2.CurrentCell.ColumnIndex = 1 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
        End If
    End Sub
    Private Sub chek_data3_1()

        If IsDate(ShamsiToMiladi(Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString))) = False And DataGridView2.CurrentCell.ColumnIndex = 4 Then

            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView2.CurrentRow.Cells(4).Value = ""
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
        End If
    End Sub

    Private Sub chek_data4_1()

        If Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString) = "" And DataGridView2.CurrentCell.ColumnIndex = 2 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
        End If
    End Sub

    Private Sub chek_data5_1()

        If Trim(DataGridView2.CurrentRow.Cells(5).Value.ToString) = "" And DataGridView2.CurrentCell.ColumnIndex = 5 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
        End If
    End Sub
    Private Sub chek_data6_1()

        If Trim(DataGridView2.CurrentRow.Cells(6).Value.ToString) = "" And DataGridView2.CurrentCell.ColumnIndex = 6 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j1 = DataGridView2.CurrentCell.RowIndex
            k1 = DataGridView2.CurrentCell.ColumnIndex
        End If
    End Sub


    ''' <summary>
    ''' Column index of the last failing DataGridView3 cell, set only by the _2 routines together
    ''' with j2.
    ''' </summary>
    Private k2 As Integer
    ''' <summary>
    ''' The DataGridView3 set matches the DataGridView2 set column for column: dates in 3 and 4, a
    ''' non-zero number in 1, and non-empty text in 2, 5 and 6.
    ''' </summary>
    Private Sub chek_data1_2()

        If IsDate(ShamsiToMiladi(Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString))) = False And DataGridView3.CurrentCell.ColumnIndex = 3 Then

            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView3.CurrentRow.Cells(3).Value = ""
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
        End If
    End Sub

    Private Sub chek_data2_2()

        If Val(Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)) = 0 And DataGridView3.CurrentCell.ColumnIndex = 1 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
        End If
    End Sub
    Private Sub chek_data3_2()

        If IsDate(ShamsiToMiladi(Trim(DataGridView3.CurrentRow.Cells(4).Value.ToString))) = False And DataGridView3.CurrentCell.ColumnIndex = 4 Then

            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            DataGridView3.CurrentRow.Cells(4).Value = ""
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
        End If
    End Sub

    Private Sub chek_data4_2()

        If Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString) = "" And DataGridView3.CurrentCell.ColumnIndex = 2 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
        End If
    End Sub

    Private Sub chek_data5_2()

        If Trim(DataGridView3.CurrentRow.Cells(5).Value.ToString) = "" And DataGridView3.CurrentCell.ColumnIndex = 5 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
        End If
    End Sub
    Private Sub chek_data6_2()

        If Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString) = "" And DataGridView3.CurrentCell.ColumnIndex = 6 Then

            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            j2 = DataGridView3.CurrentCell.RowIndex
            k2 = DataGridView3.CurrentCell.ColumnIndex
        End If
    End Sub


    ''' <summary>
    ''' A click in column 0 selects the whole current row. The Try swallows any exception, for
    ''' example when CurrentCell is Nothing.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 0 Then
                DataGridView1.CurrentRow.Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Deletes the current DataGridView1 row. Each guard either stops with a message or skips the
    ''' write, so nothing is deleted unless every guard passes and the user answers Yes.
    ''' </summary>
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem2.Click
        ' When noe() returns 1, Exit Sub leaves at once, so the totals refresh at the end of this
        ' handler does not run in that case.
        If noe() = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' TextBox10 holding "1" after Trim blocks deletion. Any other text, including empty, lets
        ' it proceed.
        If Trim(TextBox10.Text) <> "1" Then
            If DataGridView1.Rows.Count > 0 Then
                ' False means the row's code_chek (column 9) was found in one of the four related
                ' tables, so the row is kept.
                If chek_nazde_sandog() = True Then
                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.Yes Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        ' Deletes by the row number in column 0 within the current salmali. A
                        ' Nothing codesalmali is passed as an empty string.
                        cmd.CommandText = " delete from check_avaldore_moshtary_nazdesandog where r=@r and salmali=@salmali"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", "" & DataGridView1.CurrentRow.Cells(0).Value)
                        cmd.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                        cmd.ExecuteNonQuery()
                        ' The same command object is reused, so @r and @salmali stay attached.
                        ' Only @code_chek is added, and this text uses it together with the
                        ' existing @salmali.
                        cmd.CommandText = " delete from chek_nazde_sandog where code_chek=@code_chek and salmali=@salmali"
                        cmd.CommandType = CommandType.Text
                        ' The key is normalised through Val and then CStr, so a cell "0012" is
                        ' sent as "12" and an empty cell as "0".
                        cmd.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView1.CurrentRow.Cells(9).Value.ToString)))
                        cmd.ExecuteNonQuery()
                        ' Closes the gap left by the deleted row by shifting each later r down by
                        ' one. With five rows and row 3 deleted, i runs 4 then 5: r 4 becomes 3,
                        ' then r 5 becomes 4. Ascending order matters, because each target number
                        ' was freed by the step before. The upper bound is read once, from the
                        ' grid before reload, which still counts the deleted row.
                        For i As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1 To DataGridView1.Rows.Count
                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = Form_voroda.con
                            ' The new r is passed as an Integer while r_old is passed as a string.
                            ' The salmali filter leaves rows of other periods untouched.
                            cmd1.CommandText = " update check_avaldore_moshtary_nazdesandog set r=@r  where   salmali=@salmali and r=@r_old"
                            cmd1.CommandType = CommandType.Text
                            cmd1.Parameters.AddWithValue("@r", i - 1)
                            cmd1.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                            cmd1.Parameters.AddWithValue("@r_old", CStr(i))
                            cmd1.ExecuteNonQuery()
                        Next
                        ' Reloads the grid after all row changes, so CurrentRow no longer refers
                        ' to the deleted row. The totals below are read from the table, not from
                        ' the grid.
                        data_show()
                        ' TextBox12 gets the sum of mablag and TextBox11 the row count for the
                        ' current salmali, both taken after the delete and renumbering.
                        TextBox12.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
                        TextBox11.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_nazdesandog  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
                    End If
                Else
                    Pmsgbox.ShowMessage(1, "چک فوق قابل حذف نمی باشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
        Else
            Pmsgbox.ShowMessage(1, "فرم فوق ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
        ' Runs on every path that reaches here, including the already-registered and cannot-delete
        ' branches and a No answer. It refreshes TextBox7 and TextBox6 from
        ' check_avaldore_moshtary_vagozarshode, and any query error is swallowed.
        Try
            TextBox7.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_vagozarshode  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
            TextBox6.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_vagozarshode  where salmali='" & codesalmali & "'", ClsFunction.DataType.[string]).ToString)
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Returns True when the current DataGridView1 row's code_chek (Val of column 9) is absent from
    ''' chek_bargashty, chek_nazde_bank, chek_vagozarshode_moshtary and chek_vosoly_moshtary for the
    ''' current salmali. It returns False if any one of them holds it.
    ''' </summary>
    Private Function chek_nazde_sandog() As Boolean
        chek_nazde_sandog = True
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' Parameters are added once. The four queries below reuse them and differ only in
        ' CommandText.
        da.SelectCommand.Parameters.AddWithValue("@code_chek", Val(DataGridView1.CurrentRow.Cells(9).Value.ToString))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=@code_chek and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        ' Each Fill goes into its own table name, so the four results stay separate in one
        ' DataSet. Reusing a name would append rows to the same table.
        da.Fill(ds, "sanad1")
        da.SelectCommand.CommandText = "SELECT code_chek FROM chek_nazde_bank where code_chek=@code_chek and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad2")
        da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vagozarshode_moshtary where code_chek=@code_chek and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad3")
        da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosoly_moshtary where code_chek=@code_chek and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad4")
        ' Or evaluates all four counts, and one matching row in any table is enough to refuse.
        If ds.Tables("sanad1").Rows.Count > 0 Or ds.Tables("sanad2").Rows.Count > 0 Or ds.Tables("sanad3").Rows.Count > 0 Or ds.Tables("sanad4").Rows.Count > 0 Then
            chek_nazde_sandog = False
        Else
            chek_nazde_sandog = True
        End If
        ds = Nothing
    End Function
    ''' <summary>
    ''' Applies the same four-table test to every DataGridView1 row and returns False if any row's
    ''' code_chek is found. The loop does not stop at the first hit, and an empty grid returns True.
    ''' </summary>
    Private Function chek_nazde_sandog_k() As Boolean
        chek_nazde_sandog_k = True
        For i = 0 To DataGridView1.Rows.Count - 1
            Dim da As New SqlDataAdapter
            ' A fresh adapter and DataSet for each row keeps the sanad1 to sanad4 tables from
            ' collecting results of earlier rows.
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@code_chek", Val(DataGridView1.Rows(i).Cells(9).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=@code_chek and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_nazde_bank where code_chek=@code_chek and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vagozarshode_moshtary where code_chek=@code_chek and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad3")
            da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosoly_moshtary where code_chek=@code_chek and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad4")
            If ds.Tables("sanad1").Rows.Count > 0 Or ds.Tables("sanad2").Rows.Count > 0 Or ds.Tables("sanad3").Rows.Count > 0 Or ds.Tables("sanad4").Rows.Count > 0 Then
                chek_nazde_sandog_k = False
            End If
            ds = Nothing
        Next
    End Function
    ''' <summary>
    ''' Checks the current DataGridView2 row, keyed by Val of column 11, against only two tables:
    ''' chek_bargashty and chek_vosoly_moshtary. The result is True unless either holds the code for
    ''' the current salmali.
    ''' </summary>
    Private Function chek_nazde_sandog1_m() As Boolean
        chek_nazde_sandog1_m = True
        Dim da As New SqlDataAdapter
        Dim ds As New DataSet
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@code_chek", Val(DataGridView2.CurrentRow.Cells(11).Value.ToString))
        da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
        da.SelectCommand.CommandText = "SELECT code_chek FROM chek_bargashty where code_chek=@code_chek and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad1")
        da.SelectCommand.CommandText = "SELECT code_chek FROM chek_vosoly_moshtary where code_chek=@code_chek and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad2")
        ' There is no Else branch, so the True set at the start stands when both tables return no
        ' rows.
        If ds.Tables("sanad1").Rows.Count > 0 Or ds.Tables("sanad2").Rows.Count > 0 Then
            chek_nazde_sandog1_m = False
        End If
        ds = Nothing
    End Function

End Class
