' Posts returned customer checks as accounting entries for the voucher selected in DataGridView2
' of this form. The work is driven by the rows of Form_chek_moshtary_a.DataGridView1 whose column
' 7 holds "true". Current maximum row numbers and a preset account suffix are read first. Then,
' inside one transaction on the shared Form_voroda.con connection, the code writes debit lines,
' matching credit lines and returned-check records, and deletes the same checks from
' chek_nazde_sandog. On success, a text box on the other form is reset to 1.
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, this handler is attached to the grid's KeyUp, so pressing Escape while the
    ''' grid has focus closes the whole form.
    ''' </summary>
    Private Sub Button2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    
    Private Sub Form_sabt_sanad_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Reads the counters it needs, then writes every posting for the flagged checks. Any failure
    ''' inside the transaction undoes all of them.
    ''' </summary>
    Private Sub sabt_chek_moshtary1()
        Try

        Catch ex As Exception

        End Try
        ' Shared index for the final delete loop.
        Dim n As Integer

        ' Nothing is posted when the voucher grid is empty, because every insert needs the current
        ' row's voucher number from column 0.
        If DataGridView2.Rows.Count > 0 Then
            Dim dps As New SqlDataAdapter
            Dim datas As New DataSet

            dps.SelectCommand = New SqlCommand
            dps.SelectCommand.Connection = Form_voroda.con
            ' The parameter stays on SelectCommand, so all three queries below reuse the same
            ' fiscal-year value.
            dps.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' Highest existing line number in the selected voucher. New article lines are numbered
            ' after it.
            dps.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            dps.SelectCommand.CommandType = CommandType.Text
            ' Each Fill adds a separately named table to the same DataSet, so later code reads
            ' each result by name.
            dps.Fill(datas, "sanad2")

            ' The highest row number in chek_bargashty is stored under the table name
            ' "chek_vosoly_moshtary1". The third loop reads it back by that name.
            dps.SelectCommand.CommandText = "SELECT max(r) FROM  chek_bargashty  where   salmali=@salmali"
            dps.SelectCommand.CommandType = CommandType.Text
            dps.Fill(datas, "chek_vosoly_moshtary1")

            ' The preset row with r = 2 supplies the account suffix used for the credit side.
            dps.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" & 2 & "  and   salmali=@salmali"
            dps.SelectCommand.CommandType = CommandType.Text
            dps.Fill(datas, "pish_farz1")

            Dim count1, count2 As Integer

            count1 = 0  
            count2 = 0
            ' The transaction is started before the try block, so the Catch can roll it back and
            ' then leave the method before any cleanup runs.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try


            ' First pass: one debit line per flagged check. The line number is the voucher maximum
            ' + row index + 1, so unflagged rows leave gaps in the numbering.
            For count1 = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1

                If Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(7).Value = "true" Then
                    Dim sb As SqlCommand
                    sb = New SqlCommand
                    sb.Connection = Form_voroda.con
                    sb.Transaction = tr
                    sb.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    sb.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    sb.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    sb.Parameters.AddWithValue("@r", Val(datas.Tables("sanad2").Rows(0)(0).ToString) + count1 + 1)
                    sb.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(8).Value.ToString))
                    ' Column 8 is split into a 3-character code and the remainder. For example,
                    ' "1040012" gives code "104" and code2 "0012".
                    sb.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(8).Value.ToString), 1, 3))
                    sb.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(8).Value.ToString), 4))
                    ' The description is fixed text followed by the check number from column 2.
                    sb.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(2).Value.ToString)
                    ' The check amount from column 1 goes on the debit side. The credit side is 0.
                    sb.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(1).Value.ToString))
                    sb.Parameters.AddWithValue("@mablag_bas", 0)
                    sb.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(2).Value.ToString))
                    sb.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                    sb.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView1.Rows(count1).Cells(12).Value.ToString))
                    sb.ExecuteNonQuery()
                End If
            Next

            ' Second pass: the matching credit lines. After the first loop ends, count1 equals the
            ' grid's row count. With a voucher maximum of 10 and 3 grid rows, these lines are
            ' numbered 14, 15 and 16 by row index, so they follow the debit range.
            For count2 = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1

                If Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(7).Value = "true" Then
                    Dim sb As SqlCommand

                    sb = New SqlCommand
                    sb.Connection = Form_voroda.con
                    sb.Transaction = tr
                    sb.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    sb.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    sb.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    sb.Parameters.AddWithValue("@r", Val(datas.Tables("sanad2").Rows(0)(0).ToString) + count1 + count2 + 1)
                    ' The credit account is always "104" plus the preset suffix read above,
                    ' whatever account the debit used.
                    sb.Parameters.AddWithValue("@code_hasab", "104" & Trim(datas.Tables("pish_farz1").Rows(0)(0).ToString))
                    sb.Parameters.AddWithValue("@code", 104)
                    sb.Parameters.AddWithValue("@code2", Trim(datas.Tables("pish_farz1").Rows(0)(0).ToString))
                    sb.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(2).Value.ToString)
                    sb.Parameters.AddWithValue("@mablag_bad", 0)
                    sb.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(1).Value.ToString))
                    sb.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(2).Value.ToString))
                    sb.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                    sb.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(12).Value.ToString))
                    sb.ExecuteNonQuery()
                End If
            Next


            ' Third pass: one record per flagged check in chek_bargashty. It copies the check
            ' details from columns 1 to 12 and stores the selected voucher number as
            ' sanad_bargasht.
            For count2 = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1

                If Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(7).Value = "true" Then

                    Dim sr2 As SqlCommand

                    sr2 = New SqlCommand
                    sr2.Connection = Form_voroda.con
                    sr2.Transaction = tr
                    sr2.CommandText = "insert into chek_bargashty (salmali,r,mablag,sh_chek,date_chek," _
                    & "date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,sanad_bargasht,code_chek)" _
                    & "values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@sanad_bargasht,@code_chek)"

                    sr2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' Row numbers continue from the table-wide maximum for the year, not from the
                    ' voucher.
                    sr2.Parameters.AddWithValue("@r", Val(Val(datas.Tables("chek_vosoly_moshtary1").Rows(0)(0).ToString) + count2 + 1))
                    sr2.Parameters.AddWithValue("@mablag", Val(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(1).Value.ToString))
                    sr2.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(2).Value.ToString))
                    sr2.Parameters.AddWithValue("@date_chek", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(3).Value.ToString))
                    sr2.Parameters.AddWithValue("@date_daryaft", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(4).Value.ToString))
                    sr2.Parameters.AddWithValue("@sh_jari", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(5).Value.ToString))
                    sr2.Parameters.AddWithValue("@name_bang", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(6).Value.ToString))
                    sr2.Parameters.AddWithValue("@code_pay", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(8).Value.ToString))
                    sr2.Parameters.AddWithValue("@name_pay", Trim(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(9).Value.ToString))
                    sr2.Parameters.AddWithValue("@daryaft", Val(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(10).Value.ToString))
                    sr2.Parameters.AddWithValue("@sanad_daryaft", Val(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(11).Value.ToString))
                    sr2.Parameters.AddWithValue("@sanad_bargasht", Val(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)))
                    sr2.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView1.Rows(count2).Cells(12).Value.ToString))


                    sr2.ExecuteNonQuery()
                End If
            Next
            ' Final pass: removes each flagged check from chek_nazde_sandog by its code from
            ' column 12, within the same transaction.
            For n = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1
                If Form_chek_moshtary_a.DataGridView1.Rows(n).Cells(7).Value = "true" Then
                    Dim sm As SqlCommand
                    sm = New SqlCommand
                    sm.Connection = Form_voroda.con
                    sm.Transaction = tr
                    sm.CommandText = " delete from chek_nazde_sandog where code_chek='" & Val(Form_chek_moshtary_a.DataGridView1.Rows(n).Cells(12).Value.ToString) & "' and salmali=@salmali"
                    sm.Parameters.AddWithValue("@salmali", codesalmali)
                    sm.CommandType = CommandType.Text
                    sm.ExecuteNonQuery()
                End If
            Next
            ' The inserts and deletes become permanent only here. Until this point, a failure in
            ' any row discards all earlier rows.
            tr.Commit()
            Catch ex As Exception
                ' The rollback undoes every statement already executed. The error text is then
                ' shown right-aligned, and the reset below is skipped.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ' Reached only after a successful commit.
            datas = Nothing
            Form_chek_moshtary_a.TextBox13.Clear()
            ' Resets the other form's text box to 1 once posting has finished.
            Form_chek_moshtary_a.TextBox13.Text = 1

        End If
    End Sub
   
End Class
