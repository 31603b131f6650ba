' Posts returned customer cheques as accounting lines on an existing voucher and moves each cheque
' out of the handed-over list. The marked rows of Form_chek_moshtary_a.DataGridView4 supply each
' cheque's amount, number, account codes and id. The current row of DataGridView2 supplies the
' voucher number. New row numbers come from two max(r) values read once before any insert and
' offset by loop counters, so the three loops must run in the order written. All reads and writes
' share the connection Form_voroda.con, and TextBox13 on the cheque form is reset to 1 only after
' a successful commit.
Partial Public Class Form_sabt_sanada

    ''' <summary>
    ''' For each cheque marked in Form_chek_moshtary_a.DataGridView4, this writes a debit line and a
    ''' credit line to the voucher selected in DataGridView2. It then logs the cheque in
    ''' chek_bargashty and deletes it from chek_vagozarshode_moshtary. All of them run in one
    ''' transaction, so an exception partway through rolls back the rows already written.
    ''' </summary>
    Private Sub sabt_chek_moshtary_bargasht_vagozarshode()
        Try

        Catch ex As Exception

        End Try
        ' Nothing runs when DataGridView2 is empty, which also keeps the CurrentRow reads below
        ' from reaching an empty grid.
        If DataGridView2.Rows.Count > 0 Then
            Dim command As SqlClient.SqlCommand
            Dim command3 As SqlClient.SqlCommand
            Dim command4 As SqlClient.SqlCommand
            Dim command5 As SqlClient.SqlCommand
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' Reads the highest line number already on the selected voucher. This filter takes the
            ' fiscal year from codesalmali, while the inserts below take salmali from
            ' Form_main.TextBox5.Text.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")

            ' The same SelectCommand is reused, so its @salmali parameter stays attached. The
            ' result is stored under the table name chek_vosoly_moshtary1, which the
            ' chek_bargashty insert reads its starting number from.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_bargashty  where   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "chek_vosoly_moshtary1")

            Dim i As Integer = 0
            Dim j As Integer = 0
            ' The transaction opens after both max reads, so those reads are not part of it. Every
            ' command below must set Transaction = tr because they share the connection.
            Dim tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
            Try

            ' The first pass writes one debit line per marked cheque. Its account comes from cell
            ' 8, which is the same value that is later stored as code_pay.
            For i = 0 To Form_chek_moshtary_a.DataGridView4.Rows.Count - 1
                If Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(7).Value = "true" Then
                    command = New SqlClient.SqlCommand
                    command.Connection = Form_voroda.con
                    command.Transaction = tr
                    command.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    command.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    command.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    ' The number is the voucher's max(r) plus the grid index plus one. For
                    ' example, with a max of 12, row 0 gets 13 and row 2 gets 15. Unmarked rows
                    ' still use up a number, because i counts every row.
                    command.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + i + 1)
                    command.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(8).Value.ToString))
                    ' The account code is split into its first three characters and the rest. For
                    ' example, "1010025" gives code "101" and code2 "0025".
                    command.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(8).Value.ToString), 1, 3))
                    command.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(8).Value.ToString), 4))
                    command.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(2).Value.ToString)
                    command.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(1).Value.ToString))
                    command.Parameters.AddWithValue("@mablag_bas", 0)
                    command.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(2).Value.ToString))
                    command.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                    command.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView4.Rows(i).Cells(16).Value.ToString))
                    command.ExecuteNonQuery()

                End If
            Next

            ' The second pass writes the matching credit line for each marked cheque, using the
            ' account in cell 10 and the same amount on the bas side.
            For j = 0 To Form_chek_moshtary_a.DataGridView4.Rows.Count - 1
                If Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(7).Value = "true" Then
                    command3 = New SqlClient.SqlCommand
                    command3.Connection = Form_voroda.con
                    command3.Transaction = tr
                    command3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    command3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    command3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    ' When the first loop ends, i equals Rows.Count. With a max of 12 and 3 rows,
                    ' j=0 gives 16 and j=2 gives 18, so the credit lines follow the 13–15 debit
                    ' range without overlap.
                    command3.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + i + j + 1)
                    command3.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(10).Value.ToString))
                    command3.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(10).Value.ToString), 1, 3))
                    command3.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(10).Value.ToString), 4))
                    command3.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(2).Value.ToString)
                    command3.Parameters.AddWithValue("@mablag_bad", 0)
                    command3.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(1).Value.ToString))
                    command3.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(2).Value.ToString))
                    command3.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                    command3.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(16).Value.ToString))
                    command3.ExecuteNonQuery()

                End If
            Next

            ' The third pass archives each marked cheque and then deletes it from the handed-over
            ' table, one cheque at a time inside the same transaction.
            For j = 0 To Form_chek_moshtary_a.DataGridView4.Rows.Count - 1
                If Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(7).Value = "true" Then
                    command4 = New SqlClient.SqlCommand
                    command4.Connection = Form_voroda.con
                    command4.Transaction = tr
                    command4.CommandText = "insert into chek_bargashty (salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_daryaft,name_daryaft,daryaft,sanad_daryaft,pardakht,sanad_pardakht,sanad_bargasht,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_daryaft,@name_daryaft,@daryaft,@sanad_daryaft,@pardakht,@sanad_pardakht,@sanad_bargasht,@code_chek)"
                    command4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' The numbering starts from the chek_bargashty maximum for the fiscal year,
                    ' not from the voucher maximum. For example, a max of 40 gives 41 for grid row
                    ' 0.
                    command4.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_vosoly_moshtary1").Rows(0).Item(0).ToString) + j + 1))
                    command4.Parameters.AddWithValue("@mablag", Val(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(1).Value.ToString))
                    command4.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(2).Value.ToString))
                    command4.Parameters.AddWithValue("@date_chek", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(3).Value.ToString))
                    command4.Parameters.AddWithValue("@date_daryaft", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(4).Value.ToString))
                    command4.Parameters.AddWithValue("@sh_jari", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(5).Value.ToString))
                    command4.Parameters.AddWithValue("@name_bang", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(6).Value.ToString))
                    command4.Parameters.AddWithValue("@code_pay", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(8).Value.ToString))
                    command4.Parameters.AddWithValue("@name_pay", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(9).Value.ToString))
                    command4.Parameters.AddWithValue("@code_daryaft", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(10).Value.ToString))
                    command4.Parameters.AddWithValue("@name_daryaft", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(11).Value.ToString))
                    command4.Parameters.AddWithValue("@daryaft", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(12).Value.ToString))
                    command4.Parameters.AddWithValue("@sanad_daryaft", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(13).Value.ToString))
                    command4.Parameters.AddWithValue("@pardakht", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(14).Value.ToString))
                    command4.Parameters.AddWithValue("@sanad_pardakht", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(15).Value.ToString))
                    ' The voucher number is stored as sanad_bargasht, which ties the archived
                    ' cheque to the voucher lines written above.
                    command4.Parameters.AddWithValue("@sanad_bargasht", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    command4.Parameters.AddWithValue("@code_chek", Trim(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(16).Value.ToString))
                    command4.ExecuteNonQuery()


                    command5 = New SqlClient.SqlCommand
                    command5.Connection = Form_voroda.con
                    command5.Transaction = tr
                    command5.CommandText = " delete from chek_vagozarshode_moshtary where code_chek=@code_chek and salmali=@salmali"
                    ' Passing the id through Val and CStr normalises the text, so " 0042" becomes
                    ' "42" before it is matched against code_chek.
                    command5.Parameters.AddWithValue("@code_chek", CStr(Val(Form_chek_moshtary_a.DataGridView4.Rows(j).Cells(16).Value.ToString)))
                    command5.Parameters.AddWithValue("@salmali", codesalmali)
                    command5.CommandType = CommandType.Text
                    command5.ExecuteNonQuery()

                End If
            Next
            ' The commit is reached only if every insert and delete succeeded, so the voucher
            ' lines, archive rows and deletions either all take effect or none do.
            tr.Commit()
            Catch ex As Exception
                ' The rollback undoes all lines written so far, and the error text is shown
                ' right-aligned. Exit Sub then skips the TextBox13 reset, so the cheque form keeps
                ' its current state after a failure.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ds = Nothing

            ' This runs only after a commit. TextBox13 is cleared and then set to 1 through
            ' implicit conversion of the integer.
            Form_chek_moshtary_a.TextBox13.Clear()
            Form_chek_moshtary_a.TextBox13.Text = 1

        End If
    End Sub
End Class
