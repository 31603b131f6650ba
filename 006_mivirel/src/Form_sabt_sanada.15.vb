' Turns one payment shown on Form_pardakhta into an accounting document: a header row in sanad1
' and article rows in sanad2, then writes the new document number back onto the payment in
' pardakht1. ne7 reads the date, account and amount boxes of Form_pardakhta and the salmali text
' in Form_main.TextBox5, and does all its work on the shared connection Form_voroda.con. Every
' insert and the final update run inside one SqlTransaction, so a failure leaves none of them
' behind. The first row of sabt_asnad chooses between a short form of at most four articles built
' from the form's totals and a long form with separate articles for each positive mab_chek row of
' pardakht2 and pardakht3. On success the new number appears in Form_pardakhta.TextBox10.
Partial Public Class Form_sabt_sanada
    Inherits Form

    ''' <summary>
    ''' Builds and posts the document for the payment on Form_pardakhta. If the date check fails it
    ''' returns before writing anything. If any database step inside the Try fails, it rolls back,
    ''' shows the exception message and leaves TextBox10 unchanged.
    ''' </summary>
    Private Sub ne7()
        ' One adapter and its single SelectCommand serve every read below. Parameters added to
        ' that command stay in its collection, so @salmali added here is reused by each later
        ' query.
        Dim da As New SqlClient.SqlDataAdapter
        Dim dt As New DataSet
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali & "")
        da.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "sanad")
        ' The entered date and the latest sanad1 date for this salmali are compared as text. If
        ' the entered date is smaller, an error is shown and the method exits before the
        ' transaction opens, so this path never adds a document dated earlier than the latest one.
        If Form_pardakhta.TextBox2.Text < dt.Tables("sanad").Rows(0)(0).ToString Then
            Pmsgbox.ShowMessage(1, "تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        Dim x_code_s As Integer

        ' The next document number is the highest code_s for the salmali plus one; for example, a
        ' highest of 41 gives 42. This read also happens before the transaction begins.
        da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "sanad11")
        ' An aggregate query returns one row even when nothing matches. In that case Val yields 0,
        ' so numbering starts at 1.
        If dt.Tables("sanad11").Rows.Count > 0 Then
            x_code_s = Val(dt.Tables("sanad11").Rows(0)(0).ToString) + 1
        Else
            x_code_s = 1
        End If

        ' Every write from here through the pardakht1 update shares this transaction on the shared
        ' connection.
        Dim tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
        ' SqlClient will not run a command on a connection with a pending local transaction unless
        ' the command carries that transaction. Without this line, the adapter's later reads would
        ' fail.
        da.SelectCommand.Transaction = tr
        Try
        Dim tt3 As New SqlClient.SqlCommand
        tt3.Connection = Form_voroda.con
        tt3.Transaction = tr
        ' Header row for the new document: sharh is empty and the taraz, sabt and sabt_gati flags
        ' all start False.
        tt3.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
        ' Inserted rows take salmali from Form_main.TextBox5. The reads and the final update
        ' filter by codesalmali instead.
        tt3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        tt3.Parameters.AddWithValue("@code_s", x_code_s)
        tt3.Parameters.AddWithValue("@date", Form_pardakhta.TextBox2.Text)
        tt3.Parameters.AddWithValue("@sharh", "")
        tt3.Parameters.AddWithValue("@taraz", False)
        tt3.Parameters.AddWithValue("@sabt", False)
        tt3.Parameters.AddWithValue("@sabt_gati", False)
        tt3.ExecuteNonQuery()

        ' Only the first row of sabt_asnad, column index 3, is used below. If the table has no
        ' rows, Rows(0) throws and the whole transaction is rolled back.
        da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "sabt_asnad")

        ' pish_farz1 supplies the code2 paired with account 301, and pish_farz5 (r=2) supplies the
        ' code2 paired with 104. Only their first row is read, and only when a branch below needs
        ' it. A missing row at that point throws and rolls everything back.
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 301 & "  and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "pish_farz1")
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=2  and   salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "pish_farz5")

        ' The mab_chek amounts of this payment code come from pardakht2 and pardakht3. In the long
        ' form, each positive amount becomes one debit and one credit article.
        da.SelectCommand.Parameters.AddWithValue("@code_p", Form_pardakhta.TextBox1.Text)
        da.SelectCommand.CommandText = "SELECT mab_chek FROM pardakht2 where code_p=@code_p and  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "pardakht2")
        da.SelectCommand.CommandText = "SELECT mab_chek FROM pardakht3 where code_p=@code_p and  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(dt, "pardakht3")


        ' True selects the short form below; any other value selects the long form in the Else
        ' branch.
        If dt.Tables("sabt_asnad").Rows(0)(3) = True Then

            ' Short-form article r=1 is always written: a debit of TextBox4 to the account made by
            ' joining TextBox9 and TextBox7. Commas are stripped from the amount, so "1,250,000"
            ' is sent as "1250000".
            Dim tt4 As New SqlClient.SqlCommand
            tt4.Connection = Form_voroda.con
            tt4.Transaction = tr
            tt4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
            tt4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            tt4.Parameters.AddWithValue("@code_s", x_code_s)
            tt4.Parameters.AddWithValue("@r", 1)
            tt4.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
            tt4.Parameters.AddWithValue("@code", Trim(Trim(Form_pardakhta.TextBox9.Text)))
            tt4.Parameters.AddWithValue("@code2", Trim(Trim(Form_pardakhta.TextBox7.Text)))
            tt4.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
            tt4.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_pardakhta.TextBox4.Text, ",", "")))
            tt4.Parameters.AddWithValue("@mablag_bas", 0)
            tt4.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
            tt4.Parameters.AddWithValue("@noe_atf", "پرداخت")
            tt4.ExecuteNonQuery()
            ' Each short-form credit is written only when its amount box is not blank. Each keeps
            ' a fixed r of 2, 3 or 4, so a skipped credit leaves a gap in the numbering.
            If Not Trim(Form_pardakhta.TextBox12.Text) = "" Then


                Dim tt1 As New SqlClient.SqlCommand
                tt1.Connection = Form_voroda.con
                tt1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                tt1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                tt1.Parameters.AddWithValue("@code_s", x_code_s)
                tt1.Parameters.AddWithValue("@r", 2)
                tt1.Transaction = tr
                tt1.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox11.Text) & Trim(Form_pardakhta.TextBox8.Text)))
                tt1.Parameters.AddWithValue("@code", Trim(Trim(Form_pardakhta.TextBox11.Text)))
                tt1.Parameters.AddWithValue("@code2", Trim(Trim(Form_pardakhta.TextBox8.Text)))
                tt1.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                tt1.Parameters.AddWithValue("@mablag_bad", 0)
                tt1.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_pardakhta.TextBox12.Text, ",", "")))
                tt1.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                tt1.Parameters.AddWithValue("@noe_atf", "پرداخت")
                tt1.ExecuteNonQuery()
            End If
            ' Credit of TextBox17 to account 301, joined with the first code2 from pish_farz1.
            If Not Trim(Form_pardakhta.TextBox17.Text) = "" Then


                Dim tt1 As New SqlClient.SqlCommand
                tt1.Connection = Form_voroda.con
                tt1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                tt1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                tt1.Parameters.AddWithValue("@code_s", x_code_s)
                tt1.Parameters.AddWithValue("@r", 3)
                tt1.Transaction = tr
                tt1.Parameters.AddWithValue("@code_hasab", Trim("301" & Trim(dt.Tables("pish_farz1").Rows(0)(0))))
                tt1.Parameters.AddWithValue("@code", 301)
                tt1.Parameters.AddWithValue("@code2", Trim(dt.Tables("pish_farz1").Rows(0)(0)))
                tt1.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                tt1.Parameters.AddWithValue("@mablag_bad", 0)
                tt1.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_pardakhta.TextBox17.Text, ",", "")))
                tt1.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                tt1.Parameters.AddWithValue("@noe_atf", "پرداخت")
                tt1.ExecuteNonQuery()
            End If
            ' Credit of TextBox5 to account 104, joined with the first code2 from pish_farz5.
            If Not Trim(Form_pardakhta.TextBox5.Text) = "" Then


                Dim tt5 As New SqlClient.SqlCommand
                tt5.Connection = Form_voroda.con
                tt5.Transaction = tr
                tt5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                tt5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                tt5.Parameters.AddWithValue("@code_s", x_code_s)
                tt5.Parameters.AddWithValue("@r", 4)
                tt5.Parameters.AddWithValue("@code_hasab", Trim("104" & Trim(dt.Tables("pish_farz5").Rows(0)(0))))
                tt5.Parameters.AddWithValue("@code", 104)
                tt5.Parameters.AddWithValue("@code2", Trim(dt.Tables("pish_farz5").Rows(0)(0)))
                tt5.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                tt5.Parameters.AddWithValue("@mablag_bad", 0)
                tt5.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_pardakhta.TextBox5.Text, ",", "")))
                tt5.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                tt5.Parameters.AddWithValue("@noe_atf", "پرداخت")
                tt5.ExecuteNonQuery()
            End If
        Else

            ' In the long form, TextBox12 is used twice. It is first a debit at r=1 to the
            ' TextBox9/TextBox7 account, and later a credit to the TextBox11/TextBox8 account.
            If Not Trim(Form_pardakhta.TextBox12.Text) = "" Then
                Dim tt2 As New SqlClient.SqlCommand
                tt2.Connection = Form_voroda.con
                tt2.Transaction = tr
                tt2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                tt2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                tt2.Parameters.AddWithValue("@code_s", x_code_s)
                tt2.Parameters.AddWithValue("@r", 1)
                tt2.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                tt2.Parameters.AddWithValue("@code", Trim(Trim(Form_pardakhta.TextBox9.Text)))
                tt2.Parameters.AddWithValue("@code2", Trim(Trim(Form_pardakhta.TextBox7.Text)))
                tt2.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                tt2.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_pardakhta.TextBox12.Text, ",", "")))
                tt2.Parameters.AddWithValue("@mablag_bas", 0)
                tt2.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                tt2.Parameters.AddWithValue("@noe_atf", "پرداخت")
                tt2.ExecuteNonQuery()
            End If


            ' The counters are declared outside the loops because later r values add their final
            ' values. After a VB For loop ends, its counter holds the row count, which is one past
            ' the last index, or 0 when the table is empty.
            Dim i, i1, im, im1 As Integer
            i = "0"
            i1 = "0"
            im = "0"
            im1 = "0"

            ' One debit per positive pardakht2 amount, to the same account as r=1, numbered 2+i1.
            ' Rows that are zero or negative are skipped, but i1 still advances.
            For i1 = "0" To dt.Tables("pardakht2").Rows.Count - 1

                Dim ttc As New SqlClient.SqlCommand
                If Val(dt.Tables("pardakht2").Rows(i1)(0).ToString) > 0 Then
                    ttc.Connection = Form_voroda.con
                    ttc.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    ttc.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ttc.Parameters.AddWithValue("@code_s", x_code_s)
                    ttc.Parameters.AddWithValue("@r", 2 + i1)
                    ttc.Transaction = tr
                    ttc.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                    ttc.Parameters.AddWithValue("@code", Trim(Trim(Form_pardakhta.TextBox9.Text)))
                    ttc.Parameters.AddWithValue("@code2", Trim(Trim(Form_pardakhta.TextBox7.Text)))
                    ttc.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                    ttc.Parameters.AddWithValue("@mablag_bad", Trim(dt.Tables("pardakht2").Rows(i1)(0).ToString))
                    ttc.Parameters.AddWithValue("@mablag_bas", 0)
                    ttc.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                    ttc.Parameters.AddWithValue("@noe_atf", "پرداخت")
                    ttc.ExecuteNonQuery()
                End If
            Next


            ' Worked example with two pardakht2 rows and one pardakht3 row. The loop above gives
            ' r=2 and 3; this loop gives 5; the TextBox12 credit gets 7; the 301 credits get 8 and
            ' 9; the 104 credit gets 11. The numbers rise and never repeat, but leave gaps.
            For i = "0" To dt.Tables("pardakht3").Rows.Count - 1

                Dim ttc As New SqlClient.SqlCommand
                If Val(dt.Tables("pardakht3").Rows(i)(0).ToString) > 0 Then
                    ttc.Connection = Form_voroda.con
                    ttc.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    ttc.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ttc.Parameters.AddWithValue("@code_s", x_code_s)
                    ttc.Parameters.AddWithValue("@r", 3 + i1 + (i))
                    ttc.Transaction = tr
                    ttc.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                    ttc.Parameters.AddWithValue("@code", Trim(Trim(Form_pardakhta.TextBox9.Text)))
                    ttc.Parameters.AddWithValue("@code2", Trim(Trim(Form_pardakhta.TextBox7.Text)))
                    ttc.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                    ttc.Parameters.AddWithValue("@mablag_bad", Trim(dt.Tables("pardakht3").Rows(i)(0).ToString))
                    ttc.Parameters.AddWithValue("@mablag_bas", 0)
                    ttc.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                    ttc.Parameters.AddWithValue("@noe_atf", "پرداخت")
                    ttc.ExecuteNonQuery()
                End If
            Next

            ' Credit of TextBox12 to the TextBox11/TextBox8 account. It is numbered after both
            ' debit loops, using their final counters.
            If Not Trim(Form_pardakhta.TextBox12.Text) = "" Then
                Dim tt1 As New SqlClient.SqlCommand
                tt1.Connection = Form_voroda.con
                tt1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                tt1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                tt1.Parameters.AddWithValue("@code_s", x_code_s)
                tt1.Parameters.AddWithValue("@r", 4 + i + (i1))
                tt1.Transaction = tr
                tt1.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox11.Text) & Trim(Form_pardakhta.TextBox8.Text)))
                tt1.Parameters.AddWithValue("@code", Trim(Trim(Form_pardakhta.TextBox11.Text)))
                tt1.Parameters.AddWithValue("@code2", Trim(Trim(Form_pardakhta.TextBox8.Text)))
                tt1.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                tt1.Parameters.AddWithValue("@mablag_bad", 0)
                tt1.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_pardakhta.TextBox12.Text, ",", "")))
                tt1.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                tt1.Parameters.AddWithValue("@noe_atf", "پرداخت")
                tt1.ExecuteNonQuery()
            End If
            ' Credit of each positive pardakht2 amount to account 301 with the pish_farz1 code2.
            ' This mirrors the debits from the first loop.
            For im = 0 To dt.Tables("pardakht2").Rows.Count - 1

                Dim ttc As New SqlClient.SqlCommand
                If Val(dt.Tables("pardakht2").Rows(im)(0).ToString) > 0 Then
                    ttc.Connection = Form_voroda.con
                    ttc.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    ttc.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ttc.Parameters.AddWithValue("@code_s", x_code_s)
                    ttc.Parameters.AddWithValue("@r", 5 + i + (i1) + (im))
                    ttc.Transaction = tr
                    ttc.Parameters.AddWithValue("@code_hasab", Trim("301" & Trim(dt.Tables("pish_farz1").Rows(0)(0))))
                    ttc.Parameters.AddWithValue("@code", 301)
                    ttc.Parameters.AddWithValue("@code2", Trim(dt.Tables("pish_farz1").Rows(0)(0)))
                    ttc.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                    ttc.Parameters.AddWithValue("@mablag_bad", 0)
                    ttc.Parameters.AddWithValue("@mablag_bas", Trim(dt.Tables("pardakht2").Rows(im)(0).ToString))
                    ttc.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                    ttc.Parameters.AddWithValue("@noe_atf", "پرداخت")
                    ttc.ExecuteNonQuery()
                End If
            Next

            ' Credit of each positive pardakht3 amount to account 104 with the pish_farz5 code2.
            ' This mirrors the debits from the second loop and is numbered after everything else.
            For im1 = 0 To dt.Tables("pardakht3").Rows.Count - 1

                Dim ttc As New SqlClient.SqlCommand
                If Val(dt.Tables("pardakht3").Rows(im1)(0).ToString) > 0 Then
                    ttc.Connection = Form_voroda.con
                    ttc.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    ttc.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ttc.Parameters.AddWithValue("@code_s", x_code_s)
                    ttc.Parameters.AddWithValue("@r", 6 + i + (i1) + (im) + (im1))
                    ttc.Transaction = tr
                    ttc.Parameters.AddWithValue("@code_hasab", Trim("104" & Trim(dt.Tables("pish_farz5").Rows(0)(0))))
                    ttc.Parameters.AddWithValue("@code", 104)
                    ttc.Parameters.AddWithValue("@code2", Trim(dt.Tables("pish_farz5").Rows(0)(0)))
                    ttc.Parameters.AddWithValue("@sharh_artical", Form_pardakhta.TextBox13.Text)
                    ttc.Parameters.AddWithValue("@mablag_bad", 0)
                    ttc.Parameters.AddWithValue("@mablag_bas", Trim(dt.Tables("pardakht3").Rows(im1)(0).ToString))
                    ttc.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                    ttc.Parameters.AddWithValue("@noe_atf", "پرداخت")
                    ttc.ExecuteNonQuery()
                End If
            Next

        End If

        ' Links the payment to the new document by setting pardakht1.sanad to its number. Because
        ' this runs inside the transaction, a failure here also undoes the header and the
        ' articles.
        Dim ab As New SqlClient.SqlCommand
        ab.Connection = Form_voroda.con
        ab.Transaction = tr
        ab.CommandText = " update pardakht1 set sanad=@sanad where code_p=@code_p and salmali=@salmali"
        ab.CommandType = CommandType.Text

        ab.Parameters.AddWithValue("@sanad", x_code_s)
        ab.Parameters.AddWithValue("@code_p", Trim(Form_pardakhta.TextBox1.Text))
        ab.Parameters.AddWithValue("@salmali", codesalmali & "")
        ab.ExecuteNonQuery()
        ' The commit happens only after the header, all articles and the pardakht1 link have
        ' succeeded.
        tr.Commit()
        Catch ex As Exception
            ' Undoes every write made in this call, shows the error and exits, so TextBox10 keeps
            ' its earlier value.
            tr.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' The document number is shown only after a successful commit.
        Form_pardakhta.TextBox10.Text = x_code_s
        dt = Nothing
    End Sub



End Class
