' Records bounced customer cheques as one accounting voucher. It first checks that the working
' date from Form_main is not earlier than the newest voucher date of the fiscal year, and takes
' the next voucher number. Then, inside one transaction, it writes the voucher header, a debit
' line and a credit line for each ticked row of Form_chek_moshtary_a's grid, and a chek_bargashty
' record for each ticked row, and deletes the matching chek_nazde_sandog rows. One SqlDataAdapter
' and one DataSet serve every lookup, and each Fill lands in its own named table. Any failure
' rolls back all writes, and a successful run resets the grid form's TextBox13 to 1.
Imports Fensaro
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A grid row counts only if cell 7 equals "true". The cells read are 1 amount, 2 cheque
    ''' number, 3 to 6 cheque details, 8 account code, 9 name, 10 and 11 receipt data, and 12 cheque
    ''' code. Form_voroda.con must already be open with no other transaction pending.
    ''' </summary>
    Private Sub ne_sabt_chek_moshtary1()
        Dim da As SqlDataAdapter, ds As DataSet
        ' Voucher number shared by the header, every article line and the sanad_bargasht column of
        ' each new chek_bargashty row.
        Dim id As Integer

        Dim pishdata As String
        Try

        Catch ex As Exception

        End Try
        da = New SqlDataAdapter
        ds = New DataSet()
        da.SelectCommand = New SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' This @salmali parameter stays on the SelectCommand and is reused by every later query
        ' text run through this adapter.
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad")
        pishdata = RTrim(Form_main.data1)
        ' This compares strings, not dates, so the order is right only when both dates share one
        ' fixed-width layout. A working date earlier than the year's newest voucher stops the
        ' method before anything is written.
        If pishdata < ds.Tables("sanad").Rows(0).Item(0).ToString Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sanad11")
        ' The next voucher number is the year's highest code_s plus one, so a maximum of 57 gives
        ' 58.
        If ds.Tables("sanad11").Rows.Count > 0 Then
            id = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
        Else
            id = 1
        End If
        ' Every write from here to Commit shares one transaction, so a failure leaves no
        ' half-written voucher.
        Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
        Try
        ' The adapter must join the transaction too, because SqlClient rejects a command that
        ' lacks it while its connection has a pending local transaction.
        da.SelectCommand.Transaction = tr
        Dim sql5 As SqlCommand
        sql5 = New SqlCommand
        sql5.Connection = Form_voroda.con
        sql5.Transaction = tr

        ' The header row gets an empty description, the taraz, sabt and sabt_gati flags all False,
        ' and the working date checked above.
        sql5.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"

        sql5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        sql5.Parameters.AddWithValue("@code_s", id)
        sql5.Parameters.AddWithValue("@date", pishdata)
        sql5.Parameters.AddWithValue("@sharh", "")
        sql5.Parameters.AddWithValue("@taraz", False)
        sql5.Parameters.AddWithValue("@sabt", False)
        sql5.Parameters.AddWithValue("@sabt_gati", False)
        sql5.ExecuteNonQuery()

        ' The year's highest chek_bargashty row number is read once here and used as the base for
        ' the new r values in the third pass.
        da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_bargashty  where   salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "chek_vosoly_moshtary1")
        ' The code2 read here is appended to 104 to form the credit account for every credit line.
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" & 2 & "  and   salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "pish_farz1")
        Dim i As Integer = 0
        Dim j As Integer = 0
        For i = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1 Step 1

            ' This "true" test picks the selected rows, and the same test is repeated in all four
            ' passes, so they stay in step.
            If Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(7).Value = "true" Then

                Dim sql4 As SqlCommand
                sql4 = New SqlCommand
                sql4.Connection = Form_voroda.con
                sql4.Transaction = tr

                sql4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"

                sql4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                sql4.Parameters.AddWithValue("@code_s", id)
                ' r follows grid position, not the count of ticked rows, so unticked rows leave
                ' gaps: ticking rows 0 and 2 gives r 1 and 3.
                sql4.Parameters.AddWithValue("@r", i + 1)
                sql4.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(8).Value.ToString))
                ' The account code is split so that its first three characters become code and the
                ' rest become code2; for example "1031205" gives "103" and "1205".
                sql4.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(8).Value.ToString), 1, 3))
                sql4.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(8).Value.ToString), 4))

                sql4.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" + Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(2).Value.ToString)
                ' The cheque amount goes on the debit side here, and the matching credit is
                ' written in the next pass.
                sql4.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(1).Value.ToString))
                sql4.Parameters.AddWithValue("@mablag_bas", 0)
                sql4.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(2).Value.ToString))
                sql4.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                sql4.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView1.Rows(i).Cells(12).Value.ToString))
                sql4.ExecuteNonQuery()

            End If


        Next i
        ' The second pass writes a balancing credit line for each ticked cheque, so the voucher
        ' balances cheque by cheque.
        For j = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1 Step 1

            If Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(7).Value = "true" Then

                Dim sql12 As SqlCommand
                sql12 = New SqlCommand
                sql12.Connection = Form_voroda.con
                sql12.Transaction = tr

                sql12.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"

                sql12.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                sql12.Parameters.AddWithValue("@code_s", id)
                ' i is left at Rows.Count when the first loop ends, so credit r values start after
                ' every possible debit r. With 3 grid rows and rows 0 and 2 ticked, the debit r
                ' values are 1 and 3 and the credit r values are 4 and 6.
                sql12.Parameters.AddWithValue("@r", i + j + 1)
                ' This needs a pish_farz row with r = 2 for the year. Without one, Rows(0) throws
                ' and the voucher header and the debit lines already written are rolled back.
                sql12.Parameters.AddWithValue("@code_hasab", "104" & Trim(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                sql12.Parameters.AddWithValue("@code", 104)
                sql12.Parameters.AddWithValue("@code2", Trim(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))

                sql12.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" + Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(2).Value.ToString)
                sql12.Parameters.AddWithValue("@mablag_bad", 0)
                sql12.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(1).Value.ToString))
                sql12.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(2).Value.ToString))
                sql12.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                sql12.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(12).Value.ToString))
                sql12.ExecuteNonQuery()

            End If


        Next j
        ' The third pass copies each ticked cheque into chek_bargashty and links it to the new
        ' voucher through sanad_bargasht.
        For j = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1 Step 1

            If Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(7).Value = "true" Then

                Dim sql53 As SqlCommand
                sql53 = New SqlCommand
                sql53.Connection = Form_voroda.con
                sql53.Transaction = tr

                sql53.CommandText = "insert into chek_bargashty (salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,daryaft,sanad_daryaft,sanad_bargasht,code_chek)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@daryaft,@sanad_daryaft,@sanad_bargasht,@code_chek)"

                sql53.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                ' The new r is the stored maximum plus the grid index plus one, so a maximum of 40
                ' with rows 0 and 2 ticked gives 41 and 43.
                sql53.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_vosoly_moshtary1").Rows(0).Item(0).ToString) + j + 1))
                sql53.Parameters.AddWithValue("@mablag", Val(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(1).Value.ToString))
                sql53.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(2).Value.ToString))
                sql53.Parameters.AddWithValue("@date_chek", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(3).Value.ToString))
                sql53.Parameters.AddWithValue("@date_daryaft", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(4).Value.ToString))
                sql53.Parameters.AddWithValue("@sh_jari", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(5).Value.ToString))
                sql53.Parameters.AddWithValue("@name_bang", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(6).Value.ToString))
                sql53.Parameters.AddWithValue("@code_pay", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(8).Value.ToString))
                sql53.Parameters.AddWithValue("@name_pay", Trim(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(9).Value.ToString))
                sql53.Parameters.AddWithValue("@daryaft", Val(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(10).Value.ToString))
                sql53.Parameters.AddWithValue("@sanad_daryaft", Val(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(11).Value.ToString))
                sql53.Parameters.AddWithValue("@sanad_bargasht", id)
                sql53.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView1.Rows(j).Cells(12).Value.ToString))

                sql53.ExecuteNonQuery()

            End If


        Next j

        ' The fourth pass removes each ticked cheque from chek_nazde_sandog, matched by cheque
        ' code and codesalmali.
        For k = 0 To Form_chek_moshtary_a.DataGridView1.Rows.Count - 1 Step 1

            If Form_chek_moshtary_a.DataGridView1.Rows(k).Cells(7).Value = "true" Then

                Dim sql123 As SqlCommand
                sql123 = New SqlCommand
                sql123.Connection = Form_voroda.con
                sql123.Transaction = tr

                sql123.CommandText = " delete from chek_nazde_sandog where code_chek=@code_chek and salmali=@salmali"
                ' The cheque code passes through Val and then CStr, so "0012" is matched as "12".
                sql123.Parameters.AddWithValue("@code_chek", CStr(Val(Form_chek_moshtary_a.DataGridView1.Rows(k).Cells(12).Value.ToString)))
                sql123.Parameters.AddWithValue("@salmali", codesalmali)

                sql123.CommandType = CommandType.Text
                sql123.ExecuteNonQuery()

            End If


        Next k
        ' Commit runs only after all four passes have succeeded.
        tr.Commit()
        Catch ex As Exception
            ' Rollback undoes the header, the articles, the chek_bargashty inserts and the deletes
            ' together. The exit below then skips the TextBox13 reset, so the form keeps its
            ' state.
            tr.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ds = Nothing


        ' TextBox13 on the grid form is reset only after a successful commit.
        Form_chek_moshtary_a.TextBox13.Clear()
        Form_chek_moshtary_a.TextBox13.Text = 1

    End Sub
End Class
