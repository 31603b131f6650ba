' Posts one sales invoice into an accounting voucher chosen on this form. A single data adapter
' first loads into one DataSet the voucher's highest line number and its date, the default
' sub-accounts kept in pish_farz for account codes 602, 803, 601 and 101, and the sabt_asnad
' setting. Nothing is written unless the invoice date equals the voucher date. CheckBox1 and the
' sabt_asnad flag then pick one of three line layouts, each line numbered as a fixed offset from
' that one max(r); last, the invoice row in factor_forosh1 is stamped with the voucher number,
' which is then shown on the invoice form.
Imports System.Data.Sql
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits Form

    ''' <summary>
    ''' Writes the open sales invoice on Form_factor_forosh_a as lines of the voucher selected in
    ''' DataGridView2, whose first cell holds the voucher number code_s. Form_voroda.con must
    ''' already be open, because ExecuteNonQuery does not open it. Each insert runs as its own
    ''' command inside one transaction. If one throws, the lines written before it are rolled back
    ''' and the invoice is left without a voucher number.
    ''' </summary>
    Private Sub sabt3()

        ' An empty voucher grid makes the whole method do nothing, with no message. Every later
        ' step reads DataGridView2.CurrentRow, so a voucher row must be selected.
        If DataGridView2.Rows.Count > 0 Then

            ' One adapter and one DataSet serve all seven lookups. Only CommandText changes
            ' between Fill calls. Each Fill adds its result as a separately named table, and the
            ' @salmali parameter added once below is reused by every query that mentions it.
            Dim ds_max_r As New SqlDataAdapter
            Dim ds_man_r As New DataSet
            ds_max_r.SelectCommand = New SqlCommand
            ds_max_r.SelectCommand.Connection = Form_voroda.con
            ' The fiscal year for these lookups and for the final update comes from
            ' modPublic.codesalmali, while the inserts take it from Form_main.TextBox5.Text. Both
            ' must hold the same year, or max(r) is read for one year and the lines are written
            ' under another.
            ds_max_r.SelectCommand.Parameters.AddWithValue("@salmali", modPublic.codesalmali)
            ' Val turns the grid cell into a number before it is spliced into the SQL, e.g. "15"
            ' gives code_s=15 and text with no leading digits gives 0. MAX over no rows still
            ' returns one row holding NULL, whose text is empty; Val of that is 0, so the first
            ' line written to a new voucher gets number 1.
            ds_max_r.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "sanad2")
            ' The voucher date is used below as Rows(0). A voucher number with no sanad1 row in
            ' this year therefore throws at the date comparison, before any transaction has been
            ' begun.
            ds_max_r.SelectCommand.CommandText = "SELECT date FROM  sanad1  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "sanad1")
            ' Each pish_farz lookup loads the default sub-account (code2) for a fixed account
            ' code, and only its first row is used. The table names do not follow the codes in
            ' order: pish_farz1 holds 602, pish_farz2 holds 803, pish_farz4 holds 601 and
            ' pish_farz3 holds 101. A missing row throws only when a line that needs it is
            ' written.
            ds_max_r.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 602 & "  and   salmali=@salmali"
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "pish_farz1")
            ds_max_r.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 803 & "  and   salmali=@salmali"
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "pish_farz2")
            ds_max_r.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 601 & "  and   salmali=@salmali"
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "pish_farz4")
            ds_max_r.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "pish_farz3")
            ' sabt_asnad is read without a filter, and only the first column of its first row is
            ' used, as the flag that picks the layout further down. The @salmali parameter is
            ' ignored by this query.
            ds_max_r.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
            ds_max_r.SelectCommand.CommandType = CommandType.Text
            ds_max_r.Fill(ds_man_r, "sabt_asnad")
            ' Both dates are compared as trimmed text, so they must be stored in the same format;
            ' a missing leading zero or a different separator makes them differ and the invoice is
            ' refused.
            If Trim(CType(ds_man_r.Tables("sanad1").Rows(0)(0), String)) = Trim(Form_factor_forosh_a.TextBox2.Text) Then
                ' The transaction is started as plain T-SQL on the shared connection rather than
                ' through a SqlTransaction object. Every later command on Form_voroda.con
                ' therefore runs inside it at the server, and none of the commands below needs its
                ' Transaction property set.
                Dim cmdTr As New SqlCommand("BEGIN TRANSACTION", Form_voroda.con)
                cmdTr.ExecuteNonQuery()
                ' Everything from the first insert to the commit sits in this Try. Any failure,
                ' including a missing pish_farz row or a server error, reaches the rollback below;
                ' the lookups and the date check above are outside it.
                Try

                ' CheckBox1 picks the layout. Unchecked leads to one of two layouts chosen by the
                ' sabt_asnad flag. Checked leads to the layout that debits the TextBox11 amount to
                ' account 101 in place of the TextBox6/TextBox7 account, and there the flag is not
                ' consulted.
                If Form_factor_forosh_a.CheckBox1.Checked = False Then
                    ' A bit value turns into the text "True" or "False" here, so anything else,
                    ' including an empty value, falls to the Else layout. With the flag on, only
                    ' the TextBox11 amount is debited to the TextBox6/TextBox7 account. The Else
                    ' layout debits the whole TextBox4 amount to that account and credits the
                    ' TextBox10 amount back.
                    If Trim(ds_man_r.Tables("sabt_asnad").Rows(0)(0).ToString) = "True" Then

                        ' This line is skipped when the amount is zero or blank, since Val of ""
                        ' is 0. The optional lines below test for non-blank text instead, so a
                        ' TextBox10 of "0" still writes a line with a zero amount.
                        If Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")) <> 0 Then
                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 1)
                            ' The account code joins the two text boxes as text before Val, e.g.
                            ' "110" and "25" give 11025, while code and code2 keep the two parts.
                            ' A blank TextBox7 leaves code_hasab equal to code.
                            cmd3.Parameters.AddWithValue("@code_hasab", Val(Form_factor_forosh_a.TextBox6.Text + Form_factor_forosh_a.TextBox7.Text))
                            cmd3.Parameters.AddWithValue("@code", Val(Form_factor_forosh_a.TextBox6.Text))
                            cmd3.Parameters.AddWithValue("@code2", Val(Form_factor_forosh_a.TextBox7.Text))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            ' Commas are removed first because Val stops at the first character it
                            ' cannot read: "1,250,000" would give 1, but "1250000" gives 1250000.
                            ' Val returns a Double, so AddWithValue sends the amount as a float
                            ' parameter.
                            cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            ' Each line written from this invoice carries the same noe_atf literal
                            ' and the invoice number from TextBox1 in sh_atf.
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If
                        ' Written when TextBox10 has any non-blank text. It is a debit to account
                        ' 602 at r+2, using the pish_farz1 sub-account.
                        If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 2)
                            ' The literal "602" is joined to the looked-up sub-account as text,
                            ' e.g. a code2 of 3 gives 6023 and 15 gives 60215. If pish_farz1 has
                            ' no row, Rows(0) throws here and every line written so far is rolled
                            ' back.
                            cmd3.Parameters.AddWithValue("@code_hasab", Val("602" + ds_man_r.Tables("pish_farz1").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@code", 602)
                            cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz1").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If
                        ' TextBox24 drives two lines under the same test: this debit to account
                        ' 803 at r+3 and, after the 601 line, a credit of the same amount to the
                        ' account typed in TextBox21 at r+5. The pair is written together or not
                        ' at all.
                        If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 3)
                            cmd3.Parameters.AddWithValue("@code_hasab", Val("803" + ds_man_r.Tables("pish_farz2").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@code", 803)
                            cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz2").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If

                        ' This line is written on every path. The 601 default sub-account must
                        ' therefore exist, or Rows(0) throws here and the earlier lines are
                        ' rolled back.
                        Dim cmd0 As New SqlCommand
                        cmd0.Connection = Form_voroda.con
                        cmd0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd0.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd0.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 4)
                        cmd0.Parameters.AddWithValue("@code_hasab", Val("601" + ds_man_r.Tables("pish_farz4").Rows(0)(0).ToString))
                        cmd0.Parameters.AddWithValue("@code", 601)
                        cmd0.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz4").Rows(0)(0).ToString))
                        cmd0.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd0.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd0.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                        cmd0.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd0.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd0.ExecuteNonQuery()

                        If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 5)
                            ' TextBox21 holds a full account code. The whole trimmed text becomes
                            ' code_hasab, its first three characters become code and the rest
                            ' become code2, e.g. "80345" gives 80345, 803 and 45. The split
                            ' assumes a three-character main code.
                            cmd3.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_forosh_a.TextBox21.Text)))
                            cmd3.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 1, 3)))
                            cmd3.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 4)))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If

                    Else
                        ' In the flag-off layout the TextBox6/TextBox7 account is debited with the
                        ' full TextBox4 amount at r+1, with no zero test, so this line is written
                        ' even when the amount is 0. The layout runs to r+6.
                        Dim cmd1 As New SqlCommand
                        cmd1.Connection = Form_voroda.con
                        cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd1.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 1)
                        cmd1.Parameters.AddWithValue("@code_hasab", Val(Form_factor_forosh_a.TextBox6.Text + Form_factor_forosh_a.TextBox7.Text))
                        cmd1.Parameters.AddWithValue("@code", Val(Form_factor_forosh_a.TextBox6.Text))
                        cmd1.Parameters.AddWithValue("@code2", Val(Form_factor_forosh_a.TextBox7.Text))
                        cmd1.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                        cmd1.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd1.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd1.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd1.ExecuteNonQuery()

                        ' The 602 debit at r+2 and the 803 debit at r+3 match the flag-on layout,
                        ' with the same non-blank tests and the same sub-account lookups.
                        If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 2)
                            cmd3.Parameters.AddWithValue("@code_hasab", Val("602" + ds_man_r.Tables("pish_farz1").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@code", 602)
                            cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz1").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If

                        If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 3)
                            cmd3.Parameters.AddWithValue("@code_hasab", Val("803" + ds_man_r.Tables("pish_farz2").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@code", 803)
                            cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz2").Rows(0)(0).ToString))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If
                        ' Same r+4 credit of the TextBox4 amount to account 601 as in the flag-on
                        ' layout, so the pish_farz4 row is needed on this path too.
                        Dim cmd0 As New SqlCommand
                        cmd0.Connection = Form_voroda.con
                        cmd0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd0.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd0.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 4)
                        cmd0.Parameters.AddWithValue("@code_hasab", Val("601" + ds_man_r.Tables("pish_farz4").Rows(0)(0).ToString))
                        cmd0.Parameters.AddWithValue("@code", 601)
                        cmd0.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz4").Rows(0)(0).ToString))
                        cmd0.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd0.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd0.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                        cmd0.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd0.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd0.ExecuteNonQuery()

                        ' Credits the TextBox10 amount back to the TextBox6/TextBox7 account at
                        ' r+5, matching the 602 debit at r+2. Both are written under the same
                        ' non-blank test.
                        If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 5)
                            cmd3.Parameters.AddWithValue("@code_hasab", Val(Form_factor_forosh_a.TextBox6.Text + Form_factor_forosh_a.TextBox7.Text))
                            cmd3.Parameters.AddWithValue("@code", Val(Form_factor_forosh_a.TextBox6.Text))
                            cmd3.Parameters.AddWithValue("@code2", Val(Form_factor_forosh_a.TextBox7.Text))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If

                        If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then

                            Dim cmd3 As New SqlCommand
                            cmd3.Connection = Form_voroda.con
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 6)
                            cmd3.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_forosh_a.TextBox21.Text)))
                            cmd3.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 1, 3)))
                            cmd3.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 4)))
                            cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                            cmd3.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                            cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                            cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                            cmd3.ExecuteNonQuery()

                        End If
                    End If

                Else

                    ' Checked layout. The TextBox11 amount is debited to account 101 with the
                    ' pish_farz3 sub-account, and only when it is non-zero. The remaining lines
                    ' and their numbers match the flag-on layout, so this path also ends at r+5.
                    If Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")) <> 0 Then
                        Dim cmd3 As New SqlCommand
                        cmd3.Connection = Form_voroda.con
                        cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 1)
                        ' "101" is joined to the pish_farz3 code2, e.g. 7 gives 1017. pish_farz3
                        ' is the table filled from code1=101 above.
                        cmd3.Parameters.AddWithValue("@code_hasab", Val("101" + ds_man_r.Tables("pish_farz3").Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@code", 101)
                        cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz3").Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd3.ExecuteNonQuery()

                    End If
                    ' The 602 and 803 debits at r+2 and r+3 match the other two layouts.
                    If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then

                        Dim cmd3 As New SqlCommand
                        cmd3.Connection = Form_voroda.con
                        cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 2)
                        cmd3.Parameters.AddWithValue("@code_hasab", Val("602" + ds_man_r.Tables("pish_farz1").Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@code", 602)
                        cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz1").Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd3.ExecuteNonQuery()

                    End If
                    If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then

                        Dim cmd3 As New SqlCommand
                        cmd3.Connection = Form_voroda.con
                        cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 3)
                        cmd3.Parameters.AddWithValue("@code_hasab", Val("803" + ds_man_r.Tables("pish_farz2").Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@code", 803)
                        cmd3.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz2").Rows(0)(0).ToString))
                        cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd3.ExecuteNonQuery()

                    End If
                    ' The 601 credit is written with no condition in this layout as well, so a
                    ' missing pish_farz4 row aborts the invoice and rolls back the lines above.
                    Dim cmd0 As New SqlCommand
                    cmd0.Connection = Form_voroda.con
                    cmd0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmd0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd0.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd0.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 4)
                    cmd0.Parameters.AddWithValue("@code_hasab", Val("601" + ds_man_r.Tables("pish_farz4").Rows(0)(0).ToString))
                    cmd0.Parameters.AddWithValue("@code", 601)
                    cmd0.Parameters.AddWithValue("@code2", Val(ds_man_r.Tables("pish_farz4").Rows(0)(0).ToString))
                    cmd0.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                    cmd0.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd0.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                    cmd0.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmd0.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmd0.ExecuteNonQuery()

                    If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then

                        Dim cmd3 As New SqlCommand
                        cmd3.Connection = Form_voroda.con
                        cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd3.Parameters.AddWithValue("@r", Val(ds_man_r.Tables("sanad2").Rows(0)(0).ToString) + 5)
                        cmd3.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_forosh_a.TextBox21.Text)))
                        cmd3.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 1, 3)))
                        cmd3.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 4)))
                        cmd3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmd3.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                        cmd3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmd3.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmd3.ExecuteNonQuery()

                    End If
                End If

                ' The invoice is linked to the voucher inside the same transaction, so it is
                ' stamped only when all the lines above were inserted. The voucher number goes in
                ' as the grid cell's text, not through Val as in the lines, and the row is matched
                ' by codesalmali rather than by the year used in the inserts.
                Dim cmd4 As New SqlCommand
                cmd4.Connection = Form_voroda.con
                cmd4.CommandText = " update factor_forosh1 set sanad=@sanad where code_f_f=@code_f_f and salmali=@salmali"
                cmd4.CommandType = CommandType.Text
                cmd4.Parameters.AddWithValue("@sanad", DataGridView2.CurrentRow.Cells(0).Value.ToString)
                cmd4.Parameters.AddWithValue("@code_f_f", Form_factor_forosh_a.TextBox1.Text)
                cmd4.Parameters.AddWithValue("@salmali", codesalmali)
                cmd4.ExecuteNonQuery()
                    ' The same command object is reused for COMMIT. Reaching this point means
                    ' every insert and the update ran; only after the commit succeeds is the
                    ' voucher number shown on the invoice form.
                    cmdTr.CommandText = "COMMIT TRANSACTION"
                    cmdTr.ExecuteNonQuery()
                Catch ex As Exception
                    ' @@TRANCOUNT is checked first because some server errors end the transaction
                    ' on their own, and a ROLLBACK with no open transaction would raise a new
                    ' error inside this Catch.
                    cmdTr.CommandText = "IF @@TRANCOUNT > 0 ROLLBACK TRANSACTION"
                    cmdTr.ExecuteNonQuery()
                    ' The exception text is shown, and the method then leaves at once. TextBox9 is
                    ' not filled and the invoice keeps no voucher number. A later call rereads
                    ' max(r) from scratch.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' Runs only after a commit, since the Catch exits. The voucher number is shown as
                ' a number, e.g. a cell of "015" appears as 15.
                Form_factor_forosh_a.TextBox9.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)

            Else
                ' Reached when the dates differ. Nothing has been written and no transaction was
                ' begun, so only the message is shown.
                Pmsgbox.ShowMessage(1, "تاریخ فاکتور با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' Drops the DataSet reference on both the posting path and the date-mismatch path. The
            ' adapter is left to go out of scope.
            ds_man_r = Nothing
        End If
    End Sub

End Class
