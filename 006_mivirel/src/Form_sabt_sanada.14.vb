' Turns the receipt shown on Form_daryaft_a into an accounting voucher: a header row in sanad1,
' its debit and credit lines in sanad2, and the voucher number written back on the receipt row in
' daryaft1. ne6 first rejects a date earlier than the year's latest voucher and picks the next
' voucher number. It then does every write inside one transaction on the shared connection
' Form_voroda.con. A setting read from sabt_asnad decides whether lines come from totals typed on
' the form or from one line per row of daryaft2. On success the new number is shown in
' Form_daryaft_a.TextBox10; on any failure the transaction is rolled back and the error text is
' shown.
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub ne6()
        Dim da11 As New SqlDataAdapter
        Dim ds11 As New DataSet
        Dim code_s As Integer
        da11.SelectCommand = New SqlCommand
        da11.SelectCommand.Connection = Form_voroda.con
        ' Latest voucher date of the year, used to keep voucher dates from going backwards.
        da11.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        da11.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        da11.SelectCommand.CommandType = CommandType.Text
        da11.Fill(ds11, "sanad")
        ' Dates are compared as text, so the order is right only when both use the same
        ' fixed-width layout, e.g. "1402/05/09" sorts before "1402/11/01" because "05" sorts
        ' before "11". Exiting here happens before anything is written.
        If Form_daryaft_a.TextBox2.Text < ds11.Tables("sanad").Rows(0).Item(0).ToString Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' The next voucher number is MAX(code_s) + 1. An aggregate without GROUP BY returns one
        ' row, so a year with no vouchers gives NULL, which Val turns into 0, and numbering starts
        ' at 1. The number is read before the transaction begins.
        da11.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
        da11.SelectCommand.CommandType = CommandType.Text
        da11.Fill(ds11, "sanad11")
        If ds11.Tables("sanad11").Rows.Count > 0 Then
            code_s = Val(ds11.Tables("sanad11").Rows(0).Item(0).ToString) + 1
        Else
            code_s = 1
        End If
        '-------------------sanad1------------------
        Dim com As New SqlCommand
        com.Connection = Form_voroda.con
        ' Header row: the description is empty, and taraz, sabt and sabt_gati all start as false.
        com.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
        com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
        com.Parameters.AddWithValue("@code_s", code_s)
        com.Parameters.AddWithValue("@date", Form_daryaft_a.TextBox2.Text)
        com.Parameters.AddWithValue("@sharh", "")
        com.Parameters.AddWithValue("@taraz", False)
        com.Parameters.AddWithValue("@sabt", False)
        com.Parameters.AddWithValue("@sabt_gati", False)
        ' All inserts and the daryaft1 update run in one transaction. If a later statement
        ' throws, nothing written here remains.
        Dim tran As SqlTransaction = Form_voroda.con.BeginTransaction()
        com.Transaction = tran
        ' ADO.NET refuses to run a command on a connection with a pending local transaction unless
        ' that command is enlisted, so the reused select command must get tran before its next
        ' Fill.
        da11.SelectCommand.Transaction = tran
        Try
        com.ExecuteNonQuery()
        '---------------------------sanad2-------------------
        da11.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
        da11.SelectCommand.CommandType = CommandType.Text
        ' Only the first row is used. Its fourth column (Item(3)) picks the posting style below,
        ' and an empty table raises an error that rolls everything back.
        da11.Fill(ds11, "sabt_asnad")
        'daryaft hesab depdit1 
        da11.SelectCommand.CommandText = "SELECT mab_chek FROM daryaft2 where code_d=@code_d and  salmali=@salmali"
        da11.SelectCommand.Parameters.AddWithValue("@code_d", Form_daryaft_a.TextBox1.Text)
        da11.SelectCommand.CommandType = CommandType.Text
        da11.Fill(ds11, "daryaft2")

        '______hesab pish farz
        da11.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=2  and   salmali=@salmali"
        da11.SelectCommand.CommandType = CommandType.Text
        da11.Fill(ds11, "pish_farz1")

        ' True posts totals typed on the form; false posts one debit and one credit line per
        ' cheque row of daryaft2.
        If ds11.Tables("sabt_asnad").Rows(0).Item(3) = True Then
            '________hesab bad daryaft_كلی__
            If Trim(Form_daryaft_a.TextBox12.Text) <> "" Then
                Dim com31 As New SqlCommand
                com31.Connection = Form_voroda.con
                com31.Transaction = tran
                com31.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                com31.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com31.Parameters.AddWithValue("@code_s", code_s)
                com31.Parameters.AddWithValue("@r", 1)
                com31.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox11.Text) & Trim(Form_daryaft_a.TextBox8.Text)))
                com31.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox11.Text))
                com31.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox8.Text))
                com31.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                com31.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_daryaft_a.TextBox12.Text, ",", "")))
                com31.Parameters.AddWithValue("@mablag_bas", 0)
                com31.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                com31.Parameters.AddWithValue("@noe_atf", "دریافت")
                com31.ExecuteNonQuery()
            End If

            'sanad2
            Dim com32 As New SqlCommand
            ' Line r=2 debits the TextBox5 total to the 104 account only when it is positive. Line
            ' numbers are fixed, so skipping r=1 or r=2 leaves gaps in r.
            If Val(Replace(Form_daryaft_a.TextBox5.Text, ",", "")) > 0 Then
                com32.Connection = Form_voroda.con
                com32.Transaction = tran
                com32.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                com32.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com32.Parameters.AddWithValue("@code_s", code_s)
                com32.Parameters.AddWithValue("@r", 2)
                com32.Parameters.AddWithValue("@code_hasab", "104" & Trim(ds11.Tables("pish_farz1").Rows(0).Item(0).ToString))
                com32.Parameters.AddWithValue("@code", 104)
                com32.Parameters.AddWithValue("@code2", Trim(ds11.Tables("pish_farz1").Rows(0).Item(0).ToString))
                com32.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                com32.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_daryaft_a.TextBox5.Text, ",", "")))
                com32.Parameters.AddWithValue("@mablag_bas", 0)
                com32.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                com32.Parameters.AddWithValue("@noe_atf", "دریافت")
                com32.ExecuteNonQuery()
            End If
            'hesab moshtarayan adi
            Dim com4 As New SqlCommand
            com4.Connection = Form_voroda.con
            com4.Transaction = tran
            com4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
            com4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            com4.Parameters.AddWithValue("@code_s", code_s)
            com4.Parameters.AddWithValue("@r", 3)
            com4.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox9.Text) & Trim(Form_daryaft_a.TextBox7.Text)))
            com4.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox9.Text))
            com4.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox7.Text))
            com4.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
            com4.Parameters.AddWithValue("@mablag_bad", 0)
            com4.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_daryaft_a.TextBox4.Text, ",", "")))
            com4.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
            com4.Parameters.AddWithValue("@noe_atf", "دریافت")
            com4.ExecuteNonQuery()
        Else
            If Trim(Form_daryaft_a.TextBox12.Text) <> "" Then
                Dim com31 As New SqlCommand
                com31.Connection = Form_voroda.con
                com31.Transaction = tran
                com31.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                com31.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com31.Parameters.AddWithValue("@code_s", code_s)
                com31.Parameters.AddWithValue("@r", 1)
                com31.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox11.Text) & Trim(Form_daryaft_a.TextBox8.Text)))
                com31.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox11.Text))
                com31.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox8.Text))
                com31.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                com31.Parameters.AddWithValue("@mablag_bad", Trim(Replace(Form_daryaft_a.TextBox12.Text, ",", "")))
                com31.Parameters.AddWithValue("@mablag_bas", 0)
                com31.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                com31.Parameters.AddWithValue("@noe_atf", "دریافت")
                com31.ExecuteNonQuery()
            End If

            'daryaft detail bad
            Dim i3 As Integer = "0"
            Dim i4 As Integer = "0"


            ' Adds one debit line per cheque with a positive amount, numbered 2 + row index. Zero
            ' or non-numeric amounts are skipped but still use up their number. After the loop, i4
            ' equals the row count, or stays 0 when there are no rows, and the later r values
            ' depend on this.
            For i4 = "0" To ds11.Tables("daryaft2").Rows.Count - 1

                Dim com32 As New SqlCommand
                If Val(ds11.Tables("daryaft2").Rows(i4).Item(0).ToString) > 0 Then
                    com32.Connection = Form_voroda.con
                    com32.Transaction = tran
                    com32.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    com32.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com32.Parameters.AddWithValue("@code_s", code_s)
                    com32.Parameters.AddWithValue("@r", 2 + (i4))
                    com32.Parameters.AddWithValue("@code_hasab", "104" & Trim(ds11.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    com32.Parameters.AddWithValue("@code", 104)
                    com32.Parameters.AddWithValue("@code2", Trim(ds11.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    com32.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                    com32.Parameters.AddWithValue("@mablag_bad", Trim(ds11.Tables("daryaft2").Rows(i4).Item(0).ToString))
                    com32.Parameters.AddWithValue("@mablag_bas", 0)
                    com32.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                    com32.Parameters.AddWithValue("@noe_atf", "دریافت")
                    com32.ExecuteNonQuery()
                End If
            Next

            ' Credits the TextBox12 amount to the TextBox9/TextBox7 account at r = 3 + row count.
            ' With two cheque rows, the debits take r=2 and r=3 and this line takes r=5.
            If Trim(Form_daryaft_a.TextBox12.Text) <> "" Then


                Dim com4 As New SqlCommand
                com4.Connection = Form_voroda.con
                com4.Transaction = tran
                com4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                com4.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                com4.Parameters.AddWithValue("@code_s", code_s)
                com4.Parameters.AddWithValue("@r", 3 + (i4))
                com4.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox9.Text) & Trim(Form_daryaft_a.TextBox7.Text)))
                com4.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox9.Text))
                com4.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox7.Text))
                com4.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                com4.Parameters.AddWithValue("@mablag_bad", 0)
                com4.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_daryaft_a.TextBox12.Text, ",", "")))
                com4.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                com4.Parameters.AddWithValue("@noe_atf", "دریافت")
                com4.ExecuteNonQuery()
            End If

            'daryaft detail bas
            For i3 = "0" To ds11.Tables("daryaft2").Rows.Count - 1


                Dim com5 As New SqlCommand
                If Val(ds11.Tables("daryaft2").Rows(i3).Item(0).ToString) > 0 Then
                    com5.Connection = Form_voroda.con
                    com5.Transaction = tran
                    com5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    com5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com5.Parameters.AddWithValue("@code_s", code_s)
                    com5.Parameters.AddWithValue("@r", 4 + (i4) + (i3))
                    com5.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_daryaft_a.TextBox9.Text) & Trim(Form_daryaft_a.TextBox7.Text)))
                    com5.Parameters.AddWithValue("@code", Trim(Form_daryaft_a.TextBox9.Text))
                    com5.Parameters.AddWithValue("@code2", Trim(Form_daryaft_a.TextBox7.Text))
                    com5.Parameters.AddWithValue("@sharh_artical", Form_daryaft_a.TextBox13.Text)
                    com5.Parameters.AddWithValue("@mablag_bad", 0)
                    com5.Parameters.AddWithValue("@mablag_bas", Trim(ds11.Tables("daryaft2").Rows(i3).Item(0).ToString))
                    com5.Parameters.AddWithValue("@sh_atf", Form_daryaft_a.TextBox1.Text)
                    com5.Parameters.AddWithValue("@noe_atf", "دریافت")
                    com5.ExecuteNonQuery()
                End If
            Next
        End If

        ' Links the receipt to its voucher by storing code_s in daryaft1.sanad. It runs in both
        ' branches and is the last write before Commit.
        Dim com1 As New SqlCommand
        com1.Connection = Form_voroda.con
        com1.Transaction = tran
        com1.CommandText = " update daryaft1 set sanad=@sanad where code_d=@code_d and salmali=@salmali"
        com1.CommandType = CommandType.Text
        com1.Parameters.AddWithValue("@code_d", Trim(Form_daryaft_a.TextBox1.Text))
        com1.Parameters.AddWithValue("@salmali", codesalmali)
        com1.Parameters.AddWithValue("@sanad", code_s)
        com1.ExecuteNonQuery()
        ' Commit comes only after every write, so a partly written voucher is never kept.
        tran.Commit()
        Catch ex As Exception
            ' Rollback also removes the sanad1 header inserted first. Exit Sub stops TextBox10
            ' from showing a number that was not saved.
            tran.Rollback()
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Reached only after Commit; shows the new voucher number on the receipt form.
        Form_daryaft_a.TextBox10.Text = code_s

        ds11 = Nothing
    End Sub

End Class
