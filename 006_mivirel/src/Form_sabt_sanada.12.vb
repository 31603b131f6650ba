' Turns the record open on Form_factor_b_forosh_a into a voucher: one header row in sanad1,
' several line rows in sanad2, and the new voucher number written back into factor_b_forosh1. The
' one routine, ne4, first loads lookups into a single DataSet through one reused adapter: the
' latest voucher date, the pish_farz sub-codes for 602, 803, 603 and 101, and the sabt_asnad
' setting. It refuses a date earlier than the latest voucher; otherwise it takes the next code_s
' and runs every insert and the update between BEGIN and COMMIT TRANSACTION on the shared
' Form_voroda.con connection. CheckBox1 and the sabt_asnad flag choose one of three line layouts,
' and whether TextBox10, TextBox11 and TextBox24 hold values decides which optional lines are
' written.
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads all its input from other forms (Form_factor_b_forosh_a, Form_main) and from
    ''' codesalmali. Those forms must be loaded and Form_voroda.con open before it is called. It
    ''' returns nothing and reports a rejected date or a failure only through message boxes.
    ''' </summary>
    Private Sub ne4()

        ' One adapter and one DataSet serve every lookup. Each Fill adds a new named table, so
        ' later code reads the results by name: sanad, pish_farz1 to pish_farz4, sabt_asnad and
        ' sanad11.
        Dim da As New SqlClient.SqlDataAdapter
        Dim ds As New DataSet
        Dim mx_sh_sanad As Integer
        da.SelectCommand = New SqlClient.SqlCommand
        da.SelectCommand.Connection = Form_voroda.con
        ' The @salmali parameter is added once and stays on the command while CommandText is
        ' swapped, so every later SELECT that names @salmali reuses codesalmali. The sabt_asnad
        ' query simply ignores it.
        da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        ' Gets the latest voucher date for this salmali, which the ordering check below compares
        ' against.
        da.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        da.SelectCommand.CommandType = CommandType.Text
        ' These lookups run before the Try, so an error in any of them leaves ne4 by exception
        ' before anything is written.
        da.Fill(ds, "sanad")


        ' The constant 602 is joined into the SQL text. The code2 it returns becomes the sub-code
        ' of every account-602 line, read from the table pish_farz1.
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 602 & "  and   salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "pish_farz1")


        ' The sub-code for 803 is stored as pish_farz2 and is used by the lines that take the
        ' TextBox24 amount into mablag_bas.
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 803 & "  and   salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "pish_farz2")


        ' The table names do not follow the query order: 603 lands in pish_farz4 and 101 in
        ' pish_farz3. The 603 sub-code feeds the first line of every layout.
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 603 & "  and   salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "pish_farz4")


        ' The 101 sub-code is read only by the layout used when CheckBox1 is checked.
        da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"

        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "pish_farz3")

        ' This query is unfiltered. Only the first column of the first row is read, as the flag
        ' that chooses between the two layouts used when CheckBox1 is unchecked.
        da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
        da.SelectCommand.CommandType = CommandType.Text
        da.Fill(ds, "sabt_asnad")

        ' The entered date and the latest stored date are compared as text, character by
        ' character, so they order correctly only when both use the same fixed-width layout. An
        ' equal date passes; only a strictly earlier one is rejected, and nothing is written.
        If Form_factor_b_forosh_a.TextBox2.Text < ds.Tables("sanad").Rows(0).Item(0).ToString Then

            PMsgBox.ShowMessage(1, ("!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد"), "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


        Else
            ' This reads the highest existing voucher number for the same salmali, to number the
            ' new voucher.
            da.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad11")

            If ds.Tables("sanad11").Rows.Count > 0 Then
                ' The next number is the highest code_s plus one, so 41 gives 42. MAX without
                ' GROUP BY always returns one row, so this branch is the one taken. When the year
                ' has no vouchers the value is NULL, and the number comes out as 1.
                mx_sh_sanad = Val(ds.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                mx_sh_sanad = 1

            End If
            ' The header is inserted first, so every line row below can carry its code_s.
            Dim cmd122 As New SqlClient.SqlCommand
            cmd122.Connection = Form_voroda.con
            cmd122.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"

            ' The header takes salmali from Form_main.TextBox5, while the lookups above and the
            ' invoice update below use codesalmali. Both must hold the same value for the
            ' numbering and the invoice link to agree.
            cmd122.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            ' Every sanad2 row below uses this same code_s, which is what ties the lines to this
            ' header.
            cmd122.Parameters.AddWithValue("@code_s", mx_sh_sanad)
            ' This is the same date text that passed the ordering check above.
            cmd122.Parameters.AddWithValue("@date", Form_factor_b_forosh_a.TextBox2.Text)
            ' The header starts with a blank sharh and with taraz, sabt and sabt_gati all false.
            ' Nothing in this method changes them afterwards.
            cmd122.Parameters.AddWithValue("@sharh", "")
            cmd122.Parameters.AddWithValue("@taraz", False)
            cmd122.Parameters.AddWithValue("@sabt", False)
            cmd122.Parameters.AddWithValue("@sabt_gati", False)
            ' The header, the lines and the invoice update below run in one transaction. An
            ' exception after this point rolls them all back, so no part of the voucher is left
            ' and the invoice stays unlinked.
            Dim cmdtr As New SqlClient.SqlCommand("BEGIN TRANSACTION", Form_voroda.con)
            ' BEGIN TRANSACTION is sent as plain SQL. Later commands join it only because they run
            ' on the same open connection session, so Form_voroda.con must stay open until the
            ' COMMIT or the ROLLBACK.
            cmdtr.ExecuteNonQuery()
            Try
            cmd122.ExecuteNonQuery()


            ' An unchecked CheckBox1 leads to the two layouts chosen by the sabt_asnad flag. A
            ' checked one leads to the last Else branch, where TextBox6 and TextBox7 are not used.
            If Form_factor_b_forosh_a.CheckBox1.Checked = False Then

                ' If the sabt_asnad table is empty, Rows(0) throws, and the Catch turns that into
                ' a rollback of the header already inserted.
                If ds.Tables("sabt_asnad").Rows(0).Item(0) = True Then

                    ' This is the layout when the flag is True. Row 1 always puts the TextBox4
                    ' amount in mablag_bad on account 603 with the pish_farz4 sub-code; rows 2 to
                    ' 5 follow only when their amounts are present.
                    Dim cmd2 As New SqlClient.SqlCommand
                    cmd2.Connection = Form_voroda.con
                    ' The insert text is identical for every line in all three layouts; only the
                    ' parameter values differ.
                    cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd2.Parameters.AddWithValue("@r", 1)
                    ' code_hasab is the group and the sub-code joined as text and then read as a
                    ' number, while code and code2 keep the two parts apart. For example, sub-code
                    ' 12 gives Val("60312") = 60312. Rows(0) throws if pish_farz has no 603 row
                    ' for this salmali, which rolls the voucher back.
                    cmd2.Parameters.AddWithValue("@code_hasab", Val("603" & ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmd2.Parameters.AddWithValue("@code", 603)
                    cmd2.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmd2.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    ' Thousands separators are stripped before Val, so "1,250,000" becomes
                    ' 1250000. Val stops at the first character that cannot belong to a number, so
                    ' other text yields only its leading digits, or 0.
                    cmd2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                    cmd2.Parameters.AddWithValue("@mablag_bas", 0)
                    ' sh_atf carries the invoice code from TextBox1. The update at the end matches
                    ' the same value against code_f_b_f, which ties each line back to its invoice.
                    cmd2.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    ' Every line in all three layouts carries the same fixed noe_atf text.
                    cmd2.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd2.ExecuteNonQuery()

                    ' A TextBox24 that is blank after trimming skips both this row and row 5. The
                    ' two lines written from TextBox24 are therefore present together or absent
                    ' together.
                    If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then


                        Dim cmd2p As New SqlClient.SqlCommand
                        cmd2p.Connection = Form_voroda.con
                        cmd2p.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd2p.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd2p.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        ' The r values are fixed per line, not counted, so a skipped line leaves a
                        ' gap. For example, with TextBox24 blank, TextBox11 zero and TextBox10
                        ' filled, the rows written are 1 and 4.
                        cmd2p.Parameters.AddWithValue("@r", 2)
                        cmd2p.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_b_forosh_a.TextBox21.Text)))
                        ' The account comes from TextBox21: its first three characters after
                        ' trimming give code and the rest give code2. For example, 10245 gives 102
                        ' and 45, and the whole number 10245 is code_hasab.
                        cmd2p.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 1, 3)))
                        cmd2p.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 4)))
                        cmd2p.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd2p.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                        cmd2p.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd2p.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd2p.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd2p.ExecuteNonQuery()

                    End If


                    ' This line depends on the numeric value, not on emptiness, so a TextBox11 of
                    ' 0 or blank writes nothing. The TextBox10 and TextBox24 lines check only for
                    ' non-blank text, so a 0 typed there still writes a zero-amount line.
                    If Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")) <> 0 Then

                        Dim cmd2b As New SqlClient.SqlCommand
                        cmd2b.Connection = Form_voroda.con
                        cmd2b.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd2b.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd2b.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd2b.Parameters.AddWithValue("@r", 3)
                        ' The account is the text of TextBox6 followed by TextBox7, read as one
                        ' number; for example, 205 and 3 give 2053. TextBox6 alone is stored as
                        ' code and TextBox7 alone as code2.
                        cmd2b.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_forosh_a.TextBox6.Text & Form_factor_b_forosh_a.TextBox7.Text))
                        cmd2b.Parameters.AddWithValue("@code", Val(Form_factor_b_forosh_a.TextBox6.Text))
                        cmd2b.Parameters.AddWithValue("@code2", Val(Form_factor_b_forosh_a.TextBox7.Text))

                        cmd2b.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd2b.Parameters.AddWithValue("@mablag_bad", 0)
                        ' The TextBox11 amount goes to mablag_bas with mablag_bad 0, the opposite
                        ' column from rows 1 and 2.
                        cmd2b.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")))
                        cmd2b.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd2b.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd2b.ExecuteNonQuery()


                    End If
                    ' Row 4 puts the TextBox10 amount in mablag_bas on account 602, using the
                    ' pish_farz1 sub-code.
                    If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then

                        Dim cmd22 As New SqlClient.SqlCommand
                        cmd22.Connection = Form_voroda.con
                        cmd22.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd22.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd22.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd22.Parameters.AddWithValue("@r", 4)
                        cmd22.Parameters.AddWithValue("@code_hasab", Val("602" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd22.Parameters.AddWithValue("@code", 602)
                        cmd22.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd22.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd22.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd22.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                        cmd22.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd22.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd22.ExecuteNonQuery()
                    End If

                    ' Row 5 repeats the TextBox24 amount from row 2, this time in mablag_bas on
                    ' account 803 with the pish_farz2 sub-code.
                    If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                        Dim cmd22j As New SqlClient.SqlCommand
                        cmd22j.Connection = Form_voroda.con
                        cmd22j.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd22j.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd22j.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd22j.Parameters.AddWithValue("@r", 5)
                        cmd22j.Parameters.AddWithValue("@code_hasab", Val("803" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmd22j.Parameters.AddWithValue("@code", 803)
                        cmd22j.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmd22j.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd22j.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd22j.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                        cmd22j.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd22j.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd22j.ExecuteNonQuery()
                    End If


                Else 'حسابداری مدیریت


                    ' In this layout each amount is written twice, once in mablag_bad and once in
                    ' mablag_bas. TextBox4 goes to rows 1 and 4, TextBox10 to rows 2 and 5, and
                    ' TextBox24 to rows 3 and 6. TextBox11 is not used here.
                    Dim cmd21p As New SqlClient.SqlCommand
                    cmd21p.Connection = Form_voroda.con
                    cmd21p.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd21p.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd21p.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd21p.Parameters.AddWithValue("@r", 1)
                    cmd21p.Parameters.AddWithValue("@code_hasab", Val("603" & ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmd21p.Parameters.AddWithValue("@code", 603)
                    cmd21p.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmd21p.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd21p.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                    cmd21p.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd21p.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd21p.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd21p.ExecuteNonQuery()


                    ' TextBox10 goes to mablag_bad on the TextBox6/TextBox7 account, and row 5
                    ' later writes the same amount to mablag_bas on account 602.
                    If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                        Dim cmd2m As New SqlClient.SqlCommand
                        cmd2m.Connection = Form_voroda.con
                        cmd2m.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd2m.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd2m.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd2m.Parameters.AddWithValue("@r", 2)
                        cmd2m.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_forosh_a.TextBox6.Text & Form_factor_b_forosh_a.TextBox7.Text))

                        cmd2m.Parameters.AddWithValue("@code", Val(Form_factor_b_forosh_a.TextBox6.Text))
                        cmd2m.Parameters.AddWithValue("@code2", Val(Form_factor_b_forosh_a.TextBox7.Text))

                        cmd2m.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)

                        cmd2m.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))

                        cmd2m.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd2m.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd2m.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd2m.ExecuteNonQuery()
                    End If

                    ' TextBox24 goes to mablag_bad on the TextBox21 account, and row 6 later pairs
                    ' it with account 803 in mablag_bas.
                    If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then

                        Dim cmd2om As New SqlClient.SqlCommand
                        cmd2om.Connection = Form_voroda.con
                        cmd2om.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd2om.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd2om.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd2om.Parameters.AddWithValue("@r", 3)
                        cmd2om.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_b_forosh_a.TextBox21.Text)))
                        cmd2om.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 1, 3)))
                        cmd2om.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 4)))

                        cmd2om.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd2om.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                        cmd2om.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd2om.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd2om.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd2om.ExecuteNonQuery()
                    End If

                    ' This row is written unconditionally. It puts the TextBox4 amount in
                    ' mablag_bas on the TextBox6/TextBox7 account, mirroring row 1.
                    Dim cmd23 As New SqlClient.SqlCommand
                    cmd23.Connection = Form_voroda.con
                    cmd23.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd23.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd23.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd23.Parameters.AddWithValue("@r", 4)
                    cmd23.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_forosh_a.TextBox6.Text & Form_factor_b_forosh_a.TextBox7.Text))

                    cmd23.Parameters.AddWithValue("@code", Val(Form_factor_b_forosh_a.TextBox6.Text))
                    cmd23.Parameters.AddWithValue("@code2", Val(Form_factor_b_forosh_a.TextBox7.Text))

                    cmd23.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd23.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd23.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                    cmd23.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd23.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd23.ExecuteNonQuery()

                    ' Row 5 is the counterpart of row 2: the TextBox10 amount in mablag_bas on
                    ' account 602 with the pish_farz1 sub-code.
                    If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                        Dim cmd24 As New SqlClient.SqlCommand
                        cmd24.Connection = Form_voroda.con
                        cmd24.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd24.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd24.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd24.Parameters.AddWithValue("@r", 5)
                        cmd24.Parameters.AddWithValue("@code_hasab", Val("602" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd24.Parameters.AddWithValue("@code", 602)
                        cmd24.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd24.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd24.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd24.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                        cmd24.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd24.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        cmd24.ExecuteNonQuery()
                    End If

                    ' Row 6 is the counterpart of row 3: the TextBox24 amount in mablag_bas on
                    ' account 803 with the pish_farz2 sub-code.
                    If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                        Dim cmd255 As New SqlClient.SqlCommand
                        cmd255.Connection = Form_voroda.con
                        cmd255.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                        cmd255.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd255.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                        cmd255.Parameters.AddWithValue("@r", 6)
                        cmd255.Parameters.AddWithValue("@code_hasab", Val("803" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmd255.Parameters.AddWithValue("@code", 803)
                        cmd255.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmd255.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd255.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd255.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                        cmd255.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd255.Parameters.AddWithValue("@noe_atf", "بر فروش")

                        cmd255.ExecuteNonQuery()
                    End If

                End If
            Else 'اقلام برگشتی

                ' This is the layout when CheckBox1 is checked. It starts with the same 603 line;
                ' the TextBox11 amount then goes to account 101 with the pish_farz3 sub-code
                ' instead of the TextBox6/TextBox7 account.
                Dim cmd21p As New SqlClient.SqlCommand
                cmd21p.Connection = Form_voroda.con
                cmd21p.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                cmd21p.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd21p.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                cmd21p.Parameters.AddWithValue("@r", 1)
                cmd21p.Parameters.AddWithValue("@code_hasab", Val("603" & ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                cmd21p.Parameters.AddWithValue("@code", 603)
                cmd21p.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                cmd21p.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                cmd21p.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                cmd21p.Parameters.AddWithValue("@mablag_bas", 0)
                cmd21p.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                cmd21p.Parameters.AddWithValue("@noe_atf", "بر فروش")
                cmd21p.ExecuteNonQuery()

                ' The TextBox24 amount goes to mablag_bad on the TextBox21 account, and the 803
                ' line further down writes it to mablag_bas.
                If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then

                    Dim cmd2om As New SqlClient.SqlCommand
                    cmd2om.Connection = Form_voroda.con
                    cmd2om.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd2om.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2om.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd2om.Parameters.AddWithValue("@r", 1)
                    cmd2om.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_b_forosh_a.TextBox21.Text)))
                    cmd2om.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 1, 3)))
                    cmd2om.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 4)))

                    cmd2om.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd2om.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                    cmd2om.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd2om.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd2om.Parameters.AddWithValue("@noe_atf", "بر فروش")

                    cmd2om.ExecuteNonQuery()

                End If
                ' This is the only place that reads pish_farz3. A salmali without a 101 row in
                ' pish_farz makes Rows(0) throw, but only when TextBox11 is non-zero.
                If Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")) <> 0 Then
                    Dim cmd23 As New SqlClient.SqlCommand
                    cmd23.Connection = Form_voroda.con
                    cmd23.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd23.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd23.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd23.Parameters.AddWithValue("@r", 3)
                    cmd23.Parameters.AddWithValue("@code_hasab", Val("101" & ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                    cmd23.Parameters.AddWithValue("@code", 101)
                    cmd23.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                    cmd23.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd23.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd23.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")))
                    cmd23.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd23.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd23.ExecuteNonQuery()
                End If


                ' The TextBox10 amount goes to mablag_bas on account 602, as in the first layout.
                If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                    Dim cmd22 As New SqlClient.SqlCommand
                    cmd22.Connection = Form_voroda.con
                    cmd22.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd22.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd22.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd22.Parameters.AddWithValue("@r", 4)
                    cmd22.Parameters.AddWithValue("@code_hasab", Val("602" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cmd22.Parameters.AddWithValue("@code", 602)
                    cmd22.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cmd22.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd22.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd22.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                    cmd22.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd22.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd22.ExecuteNonQuery()
                End If

                ' The TextBox24 amount goes to mablag_bas on account 803, matching the mablag_bad
                ' line written from TextBox24 above.
                If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                    Dim cmd2 As New SqlClient.SqlCommand
                    cmd2.Connection = Form_voroda.con
                    cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"

                    cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2.Parameters.AddWithValue("@code_s", mx_sh_sanad)
                    cmd2.Parameters.AddWithValue("@r", 5)
                    cmd2.Parameters.AddWithValue("@code_hasab", Val("803" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                    cmd2.Parameters.AddWithValue("@code", 803)
                    cmd2.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                    cmd2.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd2.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                    cmd2.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd2.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd2.ExecuteNonQuery()
                End If
            End If


            ' This stores the voucher number on the invoice row matched by TextBox1 and
            ' codesalmali. If no row matches, the update changes nothing and the voucher is still
            ' committed.
            Dim cmdup As New SqlClient.SqlCommand
            cmdup.Connection = Form_voroda.con
            cmdup.CommandText = " update factor_b_forosh1 set sh_sanad=@sh_sanad where code_f_b_f=@code_f_b_f and salmali=@salmali"
            cmdup.CommandType = CommandType.Text
            cmdup.Parameters.AddWithValue("@sh_sanad", mx_sh_sanad)
            cmdup.Parameters.AddWithValue("@code_f_b_f", Form_factor_b_forosh_a.TextBox1.Text)
            cmdup.Parameters.AddWithValue("@salmali", codesalmali)
            cmdup.ExecuteNonQuery()
            ' COMMIT reuses the cmdtr command by changing its text, and it is reached only when
            ' every statement above succeeded.
            cmdtr.CommandText = "COMMIT TRANSACTION"
            cmdtr.ExecuteNonQuery()
            Catch ex As Exception
                ' The @@TRANCOUNT guard stops the rollback from raising a second error when the
                ' server has already ended the transaction. An exception from this statement
                ' itself would escape the Catch to the caller.
                cmdtr.CommandText = "IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION"
                cmdtr.ExecuteNonQuery()
                ' The user sees the exception's own message text.
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Leaving here skips showing the number in TextBox9 and the final clearing of ds.
                Exit Sub
            End Try
            ' The new number reaches the invoice form only after COMMIT, so on this path TextBox9
            ' shows only a committed voucher number.
            Form_factor_b_forosh_a.TextBox9.Text = mx_sh_sanad

        End If
        ' This line is reached both after a rejected date and after a committed voucher, and it
        ' only drops the DataSet reference.
        ds = Nothing
    End Sub
End Class
