' Builds an accounting document in sanad1 and sanad2 from the values on Form_factor_forosh_a, then
' links it to the matching factor_forosh1 row. ne3 first loads every lookup it may need into one
' DataSet. It rejects a date earlier than the latest document stored for the salmali value in
' codesalmali, and takes the next code_s. It then opens a transaction on the shared connection
' Form_voroda.con and writes one header row, then numbered lines whose layout depends on CheckBox1
' and the first value in sabt_asnad, then stamps code_s into factor_forosh1. TextBox9 receives the
' new number only after Commit; any exception rolls everything back and shows its message instead.
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' All reads happen before the transaction, so inside it only the needed Rows(0) lookups and
    ''' the writes remain. Fill opens and closes a closed connection by itself, but BeginTransaction
    ''' does not, so Form_voroda.con must already be open when this method runs.
    ''' </summary>
    Private Sub ne3()
        Dim cmdselect_fond As New SqlDataAdapter
        ' dt is a DataSet, not a single table; each Fill below adds its own table under the name
        ' given, and later code reads them back as dt.Tables("name").
        Dim dt As New DataSet
        cmdselect_fond.SelectCommand = New SqlCommand
        ' Form_voroda.con is the one connection used by the lookups, the transaction and every
        ' write in this method.
        cmdselect_fond.SelectCommand.Connection = Form_voroda.con
        ' The parameter is added once and stays on the SelectCommand while only CommandText
        ' changes between fills. Every later query that mentions @salmali therefore gets
        ' codesalmali, and the sabt_asnad query simply leaves it unused.
        cmdselect_fond.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        ' MAX over no matching rows still returns one row holding NULL, so Rows(0) of "sanad"
        ' always exists. With no documents yet, the value is DBNull and its ToString is an empty
        ' string.
        cmdselect_fond.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        cmdselect_fond.SelectCommand.CommandType = CommandType.Text
        ' Each Fill on the same DataSet adds a new table rather than replacing the earlier ones,
        ' so all six lookups are available together afterwards.
        cmdselect_fond.Fill(dt, "sanad")
        ' The code1 values are fixed numbers joined into the command text. Each pish_farz table
        ' holds the code2 rows for one code1, and only Rows(0) is ever read from it. An empty
        ' table makes that Rows(0) throw at the moment its line is written, inside the
        ' transaction.
        cmdselect_fond.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 602 & "  and   salmali=@salmali"
        cmdselect_fond.SelectCommand.CommandType = CommandType.Text
        cmdselect_fond.Fill(dt, "pish_farz1")
        cmdselect_fond.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 803 & "  and   salmali=@salmali"
        cmdselect_fond.SelectCommand.CommandType = CommandType.Text
        cmdselect_fond.Fill(dt, "pish_farz2")
        ' Table names do not follow code1 order: pish_farz4 holds code1 601 and pish_farz3 holds
        ' code1 101, matching how the inserts further down read them.
        cmdselect_fond.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 601 & "  and   salmali=@salmali"
        cmdselect_fond.SelectCommand.CommandType = CommandType.Text
        cmdselect_fond.Fill(dt, "pish_farz4")
        cmdselect_fond.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
        cmdselect_fond.SelectCommand.CommandType = CommandType.Text
        cmdselect_fond.Fill(dt, "pish_farz3")
        ' There is no WHERE clause, so every row comes back. Only the first column of the first
        ' row is ever read, as the switch between the first two line layouts.
        cmdselect_fond.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
        cmdselect_fond.SelectCommand.CommandType = CommandType.Text
        cmdselect_fond.Fill(dt, "sabt_asnad")

        ' Both sides are strings, so they are compared character by character. The order is only
        ' chronological when both dates use the same fixed-width layout with zero-padded parts.
        ' When no document exists, the right side is empty and any non-empty date passes. A
        ' rejected date writes nothing and never reaches numbering.
        If Form_factor_forosh_a.TextBox2.Text < dt.Tables("sanad").Rows(0).Item(0).ToString Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

        Else

            ' The new number is one above the largest code_s already stored for this salmali, read
            ' before the transaction starts.
            cmdselect_fond.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
            cmdselect_fond.SelectCommand.CommandType = CommandType.Text
            cmdselect_fond.Fill(dt, "sanad11")
            ' Val returns a Double, which is converted implicitly when it is assigned to this
            ' Integer; a whole-number maximum keeps its exact value.
            Dim code_s As Integer
            If dt.Tables("sanad11").Rows.Count > 0 Then


                ' Aggregate results always give one row, so this branch does the work. If the
                ' largest code_s is 41, the new document gets 42. With no documents, DBNull
                ' becomes "", Val("") is 0, and code_s becomes 1.
                code_s = Val(dt.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                code_s = 1

            End If

            ' Every command from the header insert to the factor_forosh1 update is given tr
            ' explicitly. SqlClient refuses to run a command on a connection with a pending local
            ' transaction unless that command's Transaction is set.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            Dim cmdinsert11 As New SqlCommand
            cmdinsert11.Connection = Form_voroda.con
            cmdinsert11.Transaction = tr
            cmdinsert11.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
            ' Written rows take salmali from Form_main.TextBox5, while the date check, the
            ' numbering and the final update use codesalmali. Both must hold the same value for
            ' the new header to agree with those checks.
            cmdinsert11.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cmdinsert11.Parameters.AddWithValue("@code_s", code_s)
            ' The header stores the same TextBox2 text that passed the comparison above, exactly
            ' as entered.
            cmdinsert11.Parameters.AddWithValue("@date", Form_factor_forosh_a.TextBox2.Text)
            cmdinsert11.Parameters.AddWithValue("@sharh", "")
            ' taraz, sabt and sabt_gati start as False on every new header, and nothing in this
            ' method changes them afterwards.
            cmdinsert11.Parameters.AddWithValue("@taraz", False)
            cmdinsert11.Parameters.AddWithValue("@sabt", False)
            cmdinsert11.Parameters.AddWithValue("@sabt_gati", False)
            ' The header goes in before any line, and one transaction spans the inserts and the
            ' invoice update. An exception partway through rolls back the rows already written.
            cmdinsert11.ExecuteNonQuery()

            ' Three line layouts follow. An unchecked CheckBox1 leads to one of two layouts chosen
            ' by sabt_asnad, and a checked one leads to the third. In every layout r is a fixed
            ' slot per kind of line, so a skipped optional line leaves a gap. For example, in the
            ' first layout, TextBox11 at 0, TextBox10 blank and TextBox24 filled write r 3, 4 and
            ' 5.
            If Form_factor_forosh_a.CheckBox1.Checked = False Then

                ' Reads the first column of the first sabt_asnad row, compared with True through
                ' late binding. An empty sabt_asnad makes Rows(0) throw; the Catch then rolls back
                ' the header already inserted.
                If dt.Tables("sabt_asnad").Rows(0).Item(0) = True Then
                    ' IF takhfif<>0 
                    If Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")) <> 0 Then

                        '-------------insert rcord
                        Dim cmdinsert0 As New SqlCommand
                        ' Reached only when TextBox11, with commas removed, is not 0. Val reads
                        ' leading digits and stops at the first character it cannot use. After
                        ' Replace, "1,250,000" becomes 1250000, whereas Val on the raw text would
                        ' return 1. Blank text also gives 0 and skips the line.
                        cmdinsert0.Connection = Form_voroda.con
                        cmdinsert0.Transaction = tr
                        cmdinsert0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert0.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert0.Parameters.AddWithValue("@r", 1)

                        ' code_hasab joins the two text boxes before converting them. TextBox6
                        ' "123" and TextBox7 "45" give 12345, while code and code2 keep 123 and 45
                        ' separately.
                        cmdinsert0.Parameters.AddWithValue("@code_hasab", Val(Form_factor_forosh_a.TextBox6.Text & Form_factor_forosh_a.TextBox7.Text))
                        cmdinsert0.Parameters.AddWithValue("@code", Val(Form_factor_forosh_a.TextBox6.Text))
                        cmdinsert0.Parameters.AddWithValue("@code2", Val(Form_factor_forosh_a.TextBox7.Text))
                        cmdinsert0.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        ' Each line in this method puts its amount in one of mablag_bad or
                        ' mablag_bas and 0 in the other; this one uses mablag_bad for the
                        ' TextBox11 amount.
                        cmdinsert0.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")))
                        cmdinsert0.Parameters.AddWithValue("@mablag_bas", 0)
                        ' sh_atf carries the TextBox1 text on every line, the same value that
                        ' selects the factor_forosh1 row updated at the end.
                        cmdinsert0.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert0.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert0.ExecuteNonQuery()
                        '----------
                    End If
                    ' Optional lines from here on are keyed on blank text rather than on a zero
                    ' value. TextBox10 holding "0" still writes a line with amount 0, whereas
                    ' TextBox11 above is tested by its numeric value.
                    If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then
                        '-------------insert rcord
                        Dim cmdinsert_1 As New SqlCommand
                        cmdinsert_1.Connection = Form_voroda.con
                        cmdinsert_1.Transaction = tr
                        cmdinsert_1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_1.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_1.Parameters.AddWithValue("@r", 2)


                        ' The account is 602 followed by the first code2 found for code1 602, so a
                        ' code2 of "7" gives Val("6027") = 6027. The digit count of code2 shapes
                        ' the result: "07" gives 60207.
                        cmdinsert_1.Parameters.AddWithValue("@code_hasab", Val("602" & dt.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmdinsert_1.Parameters.AddWithValue("@code", 602)
                        cmdinsert_1.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmdinsert_1.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        ' The amount goes through the same comma removal as TextBox11; text like
                        ' "12,000" stores 12000 in mablag_bad.
                        cmdinsert_1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                        cmdinsert_1.Parameters.AddWithValue("@mablag_bas", 0)
                        cmdinsert_1.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_1.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_1.ExecuteNonQuery()
                        '----------
                    End If
                    ' The TextBox24 amount appears twice in this layout: here in mablag_bad at r
                    ' 3, and again in mablag_bas at r 5 further down.
                    If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then
                        '-------------insert rcord
                        Dim cmdinsert_2 As New SqlCommand
                        cmdinsert_2.Connection = Form_voroda.con
                        cmdinsert_2.Transaction = tr
                        cmdinsert_2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_2.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_2.Parameters.AddWithValue("@r", 3)


                        ' Same construction with 803 and pish_farz2: a code2 of "15" gives 80315,
                        ' and a missing pish_farz2 row throws here and rolls back the document.
                        cmdinsert_2.Parameters.AddWithValue("@code_hasab", Val("803" & dt.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmdinsert_2.Parameters.AddWithValue("@code", 803)
                        cmdinsert_2.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmdinsert_2.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmdinsert_2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                        cmdinsert_2.Parameters.AddWithValue("@mablag_bas", 0)
                        cmdinsert_2.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_2.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_2.ExecuteNonQuery()
                        '----------
                    End If
                    '-------------insert rcord

                    Dim cmdinsert3 As New SqlCommand
                    ' This r 4 line is written whatever the optional lines did, and it appears in
                    ' all three layouts. It puts the TextBox4 amount in mablag_bas on 601 followed
                    ' by the first pish_farz4 code2.
                    cmdinsert3.Connection = Form_voroda.con
                    cmdinsert3.Transaction = tr
                    cmdinsert3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert3.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert3.Parameters.AddWithValue("@r", 4)


                    cmdinsert3.Parameters.AddWithValue("@code_hasab", Val("601" & dt.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmdinsert3.Parameters.AddWithValue("@code", 601)
                    cmdinsert3.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmdinsert3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)

                    cmdinsert3.Parameters.AddWithValue("@mablag_bad", 0)
                    ' TextBox4 is read with commas removed, and blank text gives 0, so the line is
                    ' still written with a zero amount.
                    cmdinsert3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                    cmdinsert3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert3.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert3.ExecuteNonQuery()
                    '----------
                    If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then
                        '-------------insert rcord
                        Dim cmdinsert_ksvjash_1 As New SqlCommand
                        cmdinsert_ksvjash_1.Connection = Form_voroda.con
                        cmdinsert_ksvjash_1.Transaction = tr
                        ' This insert lists code2 and, like the matching TextBox21 lines in the
                        ' other layouts, fills it from the fourth character onward.
                        cmdinsert_ksvjash_1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@r", 5)

                        ' TextBox21 is trimmed and split after its third character. "12345" gives
                        ' code_hasab 12345, code 123 and code2 45. A three-character value leaves
                        ' Mid with nothing to return, so code2 becomes Val("") = 0.
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_forosh_a.TextBox21.Text)))
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 1, 3)))
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 4)))
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@mablag_bad", 0)
                        ' This line takes the same TextBox24 amount that r 3 put in mablag_bad and
                        ' places it in mablag_bas on the TextBox21 account.
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_ksvjash_1.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_ksvjash_1.ExecuteNonQuery()
                        '----------
                    End If
                Else
                    '-------------insert rcord
                    Dim cmdinsert0 As New SqlCommand
                    ' Second layout, used when CheckBox1 is unchecked and the sabt_asnad value is
                    ' not True. Here r 1 is unconditional and carries the TextBox4 amount on the
                    ' TextBox6/TextBox7 account; TextBox11 is not read in this layout at all.
                    cmdinsert0.Connection = Form_voroda.con
                    cmdinsert0.Transaction = tr
                    cmdinsert0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert0.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert0.Parameters.AddWithValue("@r", 1)

                    cmdinsert0.Parameters.AddWithValue("@code_hasab", Val(Form_factor_forosh_a.TextBox6.Text & Form_factor_forosh_a.TextBox7.Text))
                    cmdinsert0.Parameters.AddWithValue("@code", Val(Form_factor_forosh_a.TextBox6.Text))
                    cmdinsert0.Parameters.AddWithValue("@code2", Val(Form_factor_forosh_a.TextBox7.Text))
                    cmdinsert0.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)

                    ' Because r 1 and r 4 both use TextBox4, this layout always writes that amount
                    ' once in mablag_bad and once in mablag_bas.
                    cmdinsert0.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                    cmdinsert0.Parameters.AddWithValue("@mablag_bas", 0)
                    cmdinsert0.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert0.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert0.ExecuteNonQuery()
                    '----------
                    If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then

                        '-------------insert rcord
                        Dim cmdinsert_2 As New SqlCommand
                        cmdinsert_2.Connection = Form_voroda.con
                        cmdinsert_2.Transaction = tr
                        cmdinsert_2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_2.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_2.Parameters.AddWithValue("@r", 2)

                        ' Built the same way as in the first layout: 602 followed by the first
                        ' pish_farz1 code2, converted with Val.
                        cmdinsert_2.Parameters.AddWithValue("@code_hasab", Val("602" & dt.Tables("pish_farz1").Rows(0).Item(0).ToString))

                        cmdinsert_2.Parameters.AddWithValue("@code", 602)
                        cmdinsert_2.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmdinsert_2.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmdinsert_2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                        cmdinsert_2.Parameters.AddWithValue("@mablag_bas", 0)
                        cmdinsert_2.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_2.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_2.ExecuteNonQuery()
                        '----------
                    End If
                    If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then
                        '-------------insert rcord
                        Dim cmdinsert_2 As New SqlCommand
                        ' cmdinsert_2 is declared again here. Each If block is its own scope in
                        ' Visual Basic, so this declaration does not clash with the one in the
                        ' TextBox10 block above.
                        cmdinsert_2.Connection = Form_voroda.con
                        cmdinsert_2.Transaction = tr
                        cmdinsert_2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_2.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_2.Parameters.AddWithValue("@r", 3)

                        ' 803 followed by the first pish_farz2 code2; this r 3 line holds the
                        ' TextBox24 amount in mablag_bad.
                        cmdinsert_2.Parameters.AddWithValue("@code_hasab", Val("803" & dt.Tables("pish_farz2").Rows(0).Item(0).ToString))

                        cmdinsert_2.Parameters.AddWithValue("@code", 803)
                        cmdinsert_2.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cmdinsert_2.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmdinsert_2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                        cmdinsert_2.Parameters.AddWithValue("@mablag_bas", 0)
                        cmdinsert_2.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_2.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_2.ExecuteNonQuery()
                        '----------
                    End If
                    '-------------insert rcord

                    Dim cmdinsert3 As New SqlCommand
                    ' Same always-written r 4 as in the other layouts, crediting TextBox4 to 601
                    ' plus the pish_farz4 code2 in mablag_bas.
                    cmdinsert3.Connection = Form_voroda.con
                    cmdinsert3.Transaction = tr
                    cmdinsert3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert3.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert3.Parameters.AddWithValue("@r", 4)


                    cmdinsert3.Parameters.AddWithValue("@code_hasab", Val("601" & dt.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmdinsert3.Parameters.AddWithValue("@code", 601)
                    cmdinsert3.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmdinsert3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                    cmdinsert3.Parameters.AddWithValue("@mablag_bad", 0)
                    cmdinsert3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                    cmdinsert3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert3.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert3.ExecuteNonQuery()
                    '----------
                    If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then
                        '-------------insert rcord
                        Dim cmdinsert_ksvjash_2 As New SqlCommand
                        ' This r 5 mirrors r 2: the TextBox10 amount that went into mablag_bad on
                        ' 602 comes back in mablag_bas on the TextBox6/TextBox7 account. With both
                        ' present, that account gets TextBox4 at r 1 and TextBox10 at r 5.
                        cmdinsert_ksvjash_2.Connection = Form_voroda.con
                        cmdinsert_ksvjash_2.Transaction = tr
                        cmdinsert_ksvjash_2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@r", 5)


                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code_hasab", Val(Form_factor_forosh_a.TextBox6.Text & Form_factor_forosh_a.TextBox7.Text))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code", Val(Form_factor_forosh_a.TextBox6.Text))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code2", Val(Form_factor_forosh_a.TextBox7.Text))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@mablag_bad", 0)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_ksvjash_2.ExecuteNonQuery()
                        '----------
                    End If
                    If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then
                        '-------------insert rcord
                        Dim cmdinsert_ksvjash_2 As New SqlCommand
                        ' The name cmdinsert_ksvjash_2 is reused in a separate block, as above.
                        ' This line takes slot 6 because r 5 already belongs to the TextBox10
                        ' entry in this layout.
                        cmdinsert_ksvjash_2.Connection = Form_voroda.con
                        cmdinsert_ksvjash_2.Transaction = tr
                        cmdinsert_ksvjash_2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code_s", code_s)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@r", 6)

                        ' Same split of TextBox21 as in the first layout. "  98765 " trims to
                        ' "98765", giving code_hasab 98765, code 987 and code2 65.
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_forosh_a.TextBox21.Text)))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 1, 3)))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 4)))

                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@mablag_bad", 0)
                        ' The TextBox24 amount written in mablag_bad at r 3 reappears here in
                        ' mablag_bas.
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                        cmdinsert_ksvjash_2.Parameters.AddWithValue("@noe_atf", "فروش")
                        cmdinsert_ksvjash_2.ExecuteNonQuery()
                        '----------
                    End If

                End If
            Else
                ' IF takhfif<>0 
                If Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")) <> 0 Then
                    '-------------insert rcord
                    Dim cmdinsert_takhfif As New SqlCommand
                    ' Third layout, used when CheckBox1 is checked; sabt_asnad is not consulted.
                    ' The optional r 1 still depends on TextBox11 being nonzero, but it posts to
                    ' 101 plus the pish_farz3 code2 instead of the TextBox6/TextBox7 account.
                    cmdinsert_takhfif.Connection = Form_voroda.con
                    cmdinsert_takhfif.Transaction = tr
                    cmdinsert_takhfif.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert_takhfif.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert_takhfif.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert_takhfif.Parameters.AddWithValue("@r", 1)

                    ' 101 followed by the first code2 for code1 101: a code2 of "3" gives
                    ' Val("1013") = 1013. An empty pish_farz3 throws here, but only when TextBox11
                    ' is nonzero.
                    cmdinsert_takhfif.Parameters.AddWithValue("@code_hasab", Val("101" & dt.Tables("pish_farz3").Rows(0).Item(0).ToString))
                    cmdinsert_takhfif.Parameters.AddWithValue("@code", 101)
                    cmdinsert_takhfif.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz3").Rows(0).Item(0).ToString))
                    cmdinsert_takhfif.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)

                    cmdinsert_takhfif.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox11.Text, ",", "")))
                    cmdinsert_takhfif.Parameters.AddWithValue("@mablag_bas", 0)
                    cmdinsert_takhfif.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert_takhfif.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert_takhfif.ExecuteNonQuery()
                    '----------
                End If
                If Trim(Form_factor_forosh_a.TextBox10.Text) <> "" Then
                    '-------------insert rcord
                    Dim cmdinsert_1 As New SqlCommand
                    ' r 2 is the same as in the other layouts: the TextBox10 amount in mablag_bad
                    ' on 602 plus the pish_farz1 code2, skipped when TextBox10 is blank.
                    cmdinsert_1.Connection = Form_voroda.con
                    cmdinsert_1.Transaction = tr
                    cmdinsert_1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert_1.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert_1.Parameters.AddWithValue("@r", 2)

                    cmdinsert_1.Parameters.AddWithValue("@code_hasab", Val("602" & dt.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cmdinsert_1.Parameters.AddWithValue("@code", 602)
                    cmdinsert_1.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz1").Rows(0).Item(0).ToString))

                    cmdinsert_1.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                    cmdinsert_1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox10.Text, ",", "")))
                    cmdinsert_1.Parameters.AddWithValue("@mablag_bas", 0)
                    cmdinsert_1.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert_1.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert_1.ExecuteNonQuery()
                    '----------
                End If
                If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then
                    '-------------insert rcord
                    Dim cmdinsert_2 As New SqlCommand
                    ' r 3 follows the same pattern with TextBox24 on 803 plus the pish_farz2
                    ' code2.
                    cmdinsert_2.Connection = Form_voroda.con
                    cmdinsert_2.Transaction = tr
                    cmdinsert_2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert_2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert_2.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert_2.Parameters.AddWithValue("@r", 3)

                    cmdinsert_2.Parameters.AddWithValue("@code_hasab", Val("803" & dt.Tables("pish_farz2").Rows(0).Item(0).ToString))
                    cmdinsert_2.Parameters.AddWithValue("@code", 803)
                    cmdinsert_2.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz2").Rows(0).Item(0).ToString))

                    cmdinsert_2.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                    cmdinsert_2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                    cmdinsert_2.Parameters.AddWithValue("@mablag_bas", 0)
                    cmdinsert_2.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert_2.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert_2.ExecuteNonQuery()
                    '----------
                End If
                '-------------insert rcord

                Dim cmdinsert3 As New SqlCommand
                ' The always-written r 4 line again, with TextBox4 in mablag_bas on 601 plus the
                ' pish_farz4 code2.
                cmdinsert3.Connection = Form_voroda.con
                cmdinsert3.Transaction = tr
                cmdinsert3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                cmdinsert3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmdinsert3.Parameters.AddWithValue("@code_s", code_s)
                cmdinsert3.Parameters.AddWithValue("@r", 4)


                cmdinsert3.Parameters.AddWithValue("@code_hasab", Val("601" & dt.Tables("pish_farz4").Rows(0).Item(0).ToString))
                cmdinsert3.Parameters.AddWithValue("@code", 601)
                cmdinsert3.Parameters.AddWithValue("@code2", Val(dt.Tables("pish_farz4").Rows(0).Item(0).ToString))
                cmdinsert3.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)

                cmdinsert3.Parameters.AddWithValue("@mablag_bad", 0)
                cmdinsert3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox4.Text, ",", "")))
                cmdinsert3.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                cmdinsert3.Parameters.AddWithValue("@noe_atf", "فروش")
                cmdinsert3.ExecuteNonQuery()
                '----------
                If Trim(Form_factor_forosh_a.TextBox24.Text) <> "" Then
                    '-------------insert rcord

                    Dim cmdinsert_ksvjash_1 As New SqlCommand
                    cmdinsert_ksvjash_1.Connection = Form_voroda.con
                    cmdinsert_ksvjash_1.Transaction = tr
                    ' This version lists code2 and fills it from TextBox21, as the r 5 insert in
                    ' the first layout does.
                    cmdinsert_ksvjash_1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@code_s", code_s)
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@r", 5)

                    ' No r 6 exists in this layout: the TextBox24 entry uses slot 5, and no line
                    ' moves the TextBox10 amount to mablag_bas as the second layout does.
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_forosh_a.TextBox21.Text)))
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 1, 3)))
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_forosh_a.TextBox21.Text), 4)))
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@sharh_artical", Form_factor_forosh_a.TextBox17.Text)
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@mablag_bad", 0)
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_forosh_a.TextBox24.Text, ",", "")))
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@sh_atf", Form_factor_forosh_a.TextBox1.Text)
                    cmdinsert_ksvjash_1.Parameters.AddWithValue("@noe_atf", "فروش")
                    cmdinsert_ksvjash_1.ExecuteNonQuery()
                    '----------
                End If
            End If

            ' After the lines, the factor_forosh1 row for this salmali and the TextBox1 number
            ' gets sanad = code_s. This still runs under tr, so a failure here also removes the
            ' header and lines. If no row matches, the update affects zero rows without an error
            ' and the document still commits.
            Dim cmdupdate_for_f As New SqlCommand
            cmdupdate_for_f.Connection = Form_voroda.con
            cmdupdate_for_f.Transaction = tr
            cmdupdate_for_f.CommandText = " update factor_forosh1 set sanad=@sanad where code_f_f=@code_f_f and salmali=@salmali"
            cmdupdate_for_f.CommandType = CommandType.Text
            cmdupdate_for_f.Parameters.AddWithValue("@sanad", code_s)
            cmdupdate_for_f.Parameters.AddWithValue("@code_f_f", Form_factor_forosh_a.TextBox1.Text)
            ' codesalmali, not Form_main.TextBox5, selects the invoice row, the same value the
            ' lookups used.
            cmdupdate_for_f.Parameters.AddWithValue("@salmali", codesalmali)

            cmdupdate_for_f.ExecuteNonQuery()
            ' Commit makes the header, every line and the invoice update visible together; only
            ' from here on is code_s taken.
            tr.Commit()
            Catch ex As Exception
                ' Rollback undoes every statement run under tr so far. Exit Sub then leaves before
                ' TextBox9 is set, so it keeps its previous value after a failure.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' Reached only after a successful Commit; the Integer code_s is converted to text
            ' implicitly for display.
            Form_factor_forosh_a.TextBox9.Text = code_s
        End If

        ' Runs both after a rejected date and after a commit, but not after a rollback, which
        ' exits earlier; dt is local, so this only drops the reference.
        dt = Nothing
    End Sub
End Class
