' Turns the figures on the open Form_factor_b_kharid_A into a numbered entry: one header row in
' sanad1, one to four lines in sanad2, and that number stamped on the matching factor_b_kharid1
' row. ne2 first runs its lookups outside any transaction: the latest sanad1 date and highest
' code_s for the year, the pish_farz sub-codes for heads 703, 702 and 101, and the sabt_asnad
' setting. It refuses to post when the form's date sorts before the latest date. Otherwise it
' writes every row under one SqlTransaction on the shared Form_voroda.con connection, and copies
' the new number into TextBox9 only after the commit.
Imports System.Data.SqlClient
Imports Janus.Windows.GridEX
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Form_voroda.con must already be open when this runs, because BeginTransaction needs an open
    ''' connection. The amounts, account parts and the TextBox1 reference are all read from
    ''' Form_factor_b_kharid_A's text boxes. The check box and the sabt_asnad setting choose which
    ''' lines are written.
    ''' </summary>
    Private Sub ne2()
        Dim dataa As New SqlDataAdapter
        Dim dtset As New DataSet
        dataa.SelectCommand = New SqlClient.SqlCommand
        dataa.SelectCommand.Connection = Form_voroda.con
        ' The single @salmali parameter stays on the SelectCommand while CommandText changes, so
        ' every later lookup reuses it. The sabt_asnad query has no placeholder for it, and the
        ' unused parameter does no harm there.
        dataa.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
        ' MAX with no GROUP BY always returns exactly one row, even when the year has no entries.
        ' In that case the value is DBNull and ToString gives "". Since no text sorts below "",
        ' the date check lets the first entry of a year through.
        dataa.SelectCommand.CommandText = "SELECT max(date)  FROM  sanad1  where  salmali=@salmali"
        dataa.SelectCommand.CommandType = CommandType.Text
        dataa.Fill(dtset, "sanad")
        ' The code1 value is written into the SQL text. Each result lands in its own DataTable:
        ' pish_farz1 holds head 703, pish_farz2 holds 702 and pish_farz3 holds 101. The insert
        ' code below depends on that pairing.
        dataa.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 703 & "  and   salmali=@salmali"
        dataa.SelectCommand.CommandType = CommandType.Text
        dataa.Fill(dtset, "pish_farz1")
        dataa.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 702 & "  and   salmali=@salmali"
        dataa.SelectCommand.CommandType = CommandType.Text
        dataa.Fill(dtset, "pish_farz2")
        dataa.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
        dataa.SelectCommand.CommandType = CommandType.Text
        dataa.Fill(dtset, "pish_farz3")

        ' The whole table is read, but the only value used is the first column of its first row,
        ' checked before the lines are chosen.
        dataa.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
        dataa.SelectCommand.CommandType = CommandType.Text
        dataa.Fill(dtset, "sabt_asnad")
        ' Both sides are compared as strings, character by character. Calendar order therefore
        ' holds only when both dates use the same fixed-width, year-first, zero-padded layout,
        ' since "9" sorts after "10". When the post is refused, nothing is written and no
        ' transaction is opened.
        If Form_factor_b_kharid_A.TextBox2.Text < dtset.Tables("sanad").Rows(0).Item(0).ToString Then
            Pmsgbox.ShowMessage(1, "!تاریخ مورد نظر از اسناد قبلی کوچکتر می باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Dim sh_sanad As Integer
            ' As with the date, the aggregate returns one row. With no entries its DBNull becomes
            ' "", and Val("") is 0, so the first entry gets 1. A current maximum of 57 gives 58.
            dataa.SelectCommand.CommandText = "SELECT max(code_s) FROM  sanad1  where salmali=@salmali"
            dataa.SelectCommand.CommandType = CommandType.Text
            dataa.Fill(dtset, "sanad11")
            If dtset.Tables("sanad11").Rows.Count > 0 Then

                sh_sanad = Val(dtset.Tables("sanad11").Rows(0).Item(0).ToString) + 1
            Else
                sh_sanad = 1
            End If
            Dim cm1, cm2, cm3, cm4, cm5, cm6, cm7, cm8, cm9, cm10, cm11, cm12, cm13 As SqlCommand
            ' Every command below sets Transaction = tr. SqlClient refuses to execute a command on
            ' a connection that has a pending local transaction unless the command is enlisted in
            ' it.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            cm1 = New SqlCommand
            cm1.Connection = Form_voroda.con
            cm1.Transaction = tr
            cm1.CommandText = "insert into sanad1(salmali,code_s,date,sharh,taraz,sabt,sabt_gati)values(@salmali,@code_s,@date,@sharh,@taraz,@sabt,@sabt_gati)"
            ' The header and lines take salmali from Form_main.TextBox5, while the lookups and the
            ' final update filter on codesalmali. Both must hold the same year for the numbering
            ' and the stamped row to agree with what was inserted.
            cm1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
            cm1.Parameters.AddWithValue("@code_s", sh_sanad)
            cm1.Parameters.AddWithValue("@date", Form_factor_b_kharid_A.TextBox2.Text)
            cm1.Parameters.AddWithValue("@sharh", "")
            ' The header always starts with taraz, sabt and sabt_gati False and an empty sharh.
            ' ne2 never changes them afterwards.
            cm1.Parameters.AddWithValue("@taraz", False)
            cm1.Parameters.AddWithValue("@sabt", False)
            cm1.Parameters.AddWithValue("@sabt_gati", False)
            ' The header goes in before any line, and one transaction spans the inserts and the
            ' invoice update. An exception after this point rolls all of them back.
            cm1.ExecuteNonQuery()


            ' This chooses among three layouts: unchecked with the setting True, unchecked with it
            ' not True, and checked. Each slot carries a fixed r value, so a skipped optional line
            ' leaves a gap; only r 1 and 3, for example.
            If Form_factor_b_kharid_A.CheckBox1.Checked = False Then

                ' If sabt_asnad has no rows, Rows(0) throws. Because this is inside the Try, the
                ' already inserted header is rolled back with everything else.
                If dtset.Tables("sabt_asnad").Rows(0).Item(0) = True Then
                    ' Thousands separators are stripped before Val, so "1,250,000" becomes
                    ' 1250000. A blank or non-numeric box gives 0, and then this line is not
                    ' written.
                    If Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")) <> 0 Then
                        Dim cms2 As New SqlCommand

                        cms2.Connection = Form_voroda.con
                        cms2.Transaction = tr
                        cms2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cms2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cms2.Parameters.AddWithValue("@code_s", sh_sanad)
                        cms2.Parameters.AddWithValue("@r", 1)
                        ' The account code is the text of both boxes joined, then read by Val.
                        ' TextBox6 "12" and TextBox7 "034" give "12034" and so 12034. The code and
                        ' code2 columns keep the parts separately as 12 and 34.
                        cms2.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_kharid_A.TextBox6.Text & Form_factor_b_kharid_A.TextBox7.Text))
                        cms2.Parameters.AddWithValue("@code", Val(Form_factor_b_kharid_A.TextBox6.Text))
                        cms2.Parameters.AddWithValue("@code2", Val(Form_factor_b_kharid_A.TextBox7.Text))
                        cms2.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        cms2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")))
                        cms2.Parameters.AddWithValue("@mablag_bas", 0)
                        cms2.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        cms2.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        cms2.ExecuteNonQuery()

                    End If

                    ' TextBox10 is tested only for being non-blank. A box holding "0" therefore
                    ' still writes a line with amount 0, whereas TextBox11 is tested by its
                    ' numeric value.
                    If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then
                        Dim cms5 As New SqlCommand
                        cms5.Connection = Form_voroda.con
                        cms5.Transaction = tr
                        cms5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cms5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cms5.Parameters.AddWithValue("@code_s", sh_sanad)
                        cms5.Parameters.AddWithValue("@r", 2)
                        ' The head and the stored sub-code are joined the same way: sub-code "15"
                        ' gives 70215. With no pish_farz row for 702, Rows(0) throws and the whole
                        ' post rolls back.
                        cms5.Parameters.AddWithValue("@code_hasab", Val("702" & dtset.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cms5.Parameters.AddWithValue("@code", 702)
                        cms5.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cms5.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        cms5.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                        cms5.Parameters.AddWithValue("@mablag_bas", 0)
                        cms5.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        cms5.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        cms5.ExecuteNonQuery()


                    End If
                    ' This line is always written in this layout and puts TextBox4 in mablag_bas.
                    ' Here the mablag_bad total is TextBox11 plus TextBox10, against TextBox4 in
                    ' mablag_bas.
                    Dim cms3 As New SqlCommand
                    cms3.Connection = Form_voroda.con
                    cms3.Transaction = tr
                    cms3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cms3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cms3.Parameters.AddWithValue("@code_s", sh_sanad)
                    cms3.Parameters.AddWithValue("@r", 3)
                    cms3.Parameters.AddWithValue("@code_hasab", Val("703" & dtset.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cms3.Parameters.AddWithValue("@code", 703)
                    cms3.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cms3.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                    cms3.Parameters.AddWithValue("@mablag_bad", 0)
                    cms3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                    cms3.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                    cms3.Parameters.AddWithValue("@noe_atf", "بر خرید")
                    cms3.ExecuteNonQuery()


                Else
                    ' When the setting is not True, the first line uses TextBox4, not TextBox11,
                    ' on the TextBox6/TextBox7 account. It is written even when that amount is
                    ' zero.
                    Dim cms2 As New SqlCommand

                    cms2.Connection = Form_voroda.con
                    cms2.Transaction = tr
                    cms2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cms2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cms2.Parameters.AddWithValue("@code_s", sh_sanad)
                    cms2.Parameters.AddWithValue("@r", 1)
                    cms2.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_kharid_A.TextBox6.Text & Form_factor_b_kharid_A.TextBox7.Text))
                    cms2.Parameters.AddWithValue("@code", Val(Form_factor_b_kharid_A.TextBox6.Text))
                    cms2.Parameters.AddWithValue("@code2", Val(Form_factor_b_kharid_A.TextBox7.Text))
                    cms2.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                    cms2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                    cms2.Parameters.AddWithValue("@mablag_bas", 0)
                    cms2.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                    cms2.Parameters.AddWithValue("@noe_atf", "بر خرید")
                    cms2.ExecuteNonQuery()

                    ' This is the same optional 702 line as in the other layouts, written only
                    ' when TextBox10 is non-blank.
                    If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then

                        Dim cms5 As New SqlCommand
                        cms5.Connection = Form_voroda.con
                        cms5.Transaction = tr
                        cms5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cms5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cms5.Parameters.AddWithValue("@code_s", sh_sanad)
                        cms5.Parameters.AddWithValue("@r", 2)
                        cms5.Parameters.AddWithValue("@code_hasab", Val("702" & dtset.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cms5.Parameters.AddWithValue("@code", 702)
                        cms5.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        cms5.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        cms5.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                        cms5.Parameters.AddWithValue("@mablag_bas", 0)
                        cms5.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        cms5.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        cms5.ExecuteNonQuery()


                    End If


                    Dim cms3 As New SqlCommand
                    cms3.Connection = Form_voroda.con
                    cms3.Transaction = tr
                    cms3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cms3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cms3.Parameters.AddWithValue("@code_s", sh_sanad)
                    cms3.Parameters.AddWithValue("@r", 3)
                    cms3.Parameters.AddWithValue("@code_hasab", Val("703" & dtset.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cms3.Parameters.AddWithValue("@code", 703)
                    cms3.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cms3.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                    cms3.Parameters.AddWithValue("@mablag_bad", 0)
                    cms3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                    cms3.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                    cms3.Parameters.AddWithValue("@noe_atf", "بر خرید")
                    cms3.ExecuteNonQuery()

                    If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then


                        Dim cms6 As New SqlCommand
                        cms6.Connection = Form_voroda.con
                        cms6.Transaction = tr
                        cms6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cms6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cms6.Parameters.AddWithValue("@code_s", sh_sanad)
                        cms6.Parameters.AddWithValue("@r", 4)
                        cms6.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_kharid_A.TextBox6.Text & Form_factor_b_kharid_A.TextBox7.Text))
                        cms6.Parameters.AddWithValue("@code", Val(Form_factor_b_kharid_A.TextBox6.Text))
                        cms6.Parameters.AddWithValue("@code2", Val(Form_factor_b_kharid_A.TextBox7.Text))
                        cms6.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        cms6.Parameters.AddWithValue("@mablag_bad", 0)
                        cms6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                        cms6.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        cms6.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        cms6.ExecuteNonQuery()


                    End If
                End If

            Else


                ' With CheckBox1 checked, the first line goes to head 101 with the pish_farz3
                ' sub-code instead of the TextBox6/TextBox7 account. It carries TextBox11 and is
                ' skipped when that value is 0.
                If Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")) <> 0 Then

                    Dim cms3 As New SqlCommand
                    cms3.Connection = Form_voroda.con
                    cms3.Transaction = tr
                    cms3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cms3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cms3.Parameters.AddWithValue("@code_s", sh_sanad)
                    cms3.Parameters.AddWithValue("@r", 1)
                    cms3.Parameters.AddWithValue("@code_hasab", Val("101" & dtset.Tables("pish_farz3").Rows(0).Item(0).ToString))
                    cms3.Parameters.AddWithValue("@code", 101)
                    cms3.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz3").Rows(0).Item(0).ToString))
                    cms3.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                    cms3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")))
                    cms3.Parameters.AddWithValue("@mablag_bas", 0)
                    cms3.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                    cms3.Parameters.AddWithValue("@noe_atf", "بر خرید")
                    cms3.ExecuteNonQuery()

                End If

                ' This optional 702 line takes r 2, the same slot it has in the other layouts.
                If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then

                    Dim cms6 As New SqlCommand
                    cms6.Connection = Form_voroda.con
                    cms6.Transaction = tr
                    cms6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cms6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cms6.Parameters.AddWithValue("@code_s", sh_sanad)
                    cms6.Parameters.AddWithValue("@r", 2)
                    cms6.Parameters.AddWithValue("@code_hasab", Val("702" & dtset.Tables("pish_farz2").Rows(0).Item(0).ToString))
                    cms6.Parameters.AddWithValue("@code", 702)
                    cms6.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz2").Rows(0).Item(0).ToString))
                    cms6.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                    cms6.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                    cms6.Parameters.AddWithValue("@mablag_bas", 0)
                    cms6.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                    cms6.Parameters.AddWithValue("@noe_atf", "بر خرید")
                    cms6.ExecuteNonQuery()


                End If


                Dim cms5 As New SqlCommand
                cms5.Connection = Form_voroda.con
                cms5.Transaction = tr
                cms5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                cms5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cms5.Parameters.AddWithValue("@code_s", sh_sanad)
                cms5.Parameters.AddWithValue("@r", 3)
                cms5.Parameters.AddWithValue("@code_hasab", Val("703" & dtset.Tables("pish_farz1").Rows(0).Item(0).ToString))
                cms5.Parameters.AddWithValue("@code", 703)
                cms5.Parameters.AddWithValue("@code2", Val(dtset.Tables("pish_farz1").Rows(0).Item(0).ToString))
                cms5.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                cms5.Parameters.AddWithValue("@mablag_bad", 0)
                cms5.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                cms5.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                cms5.Parameters.AddWithValue("@noe_atf", "بر خرید")
                cms5.ExecuteNonQuery()

            End If
            ' The row to stamp is found by TextBox1, the same value stored as sh_atf on every
            ' line, together with codesalmali. If no row matches, the update affects 0 rows
            ' without an error and the entry still commits.
            Dim cm_f_b As New SqlCommand
            cm_f_b.Connection = Form_voroda.con
            cm_f_b.Transaction = tr
            cm_f_b.CommandText = " update factor_b_kharid1 set sh_sanad=@sh_sanad where code_f_b=@code_f_b and salmali=@salmali"
            cm_f_b.CommandType = CommandType.Text
            cm_f_b.Parameters.AddWithValue("@sh_sanad", sh_sanad)
            cm_f_b.Parameters.AddWithValue("@code_f_b", Form_factor_b_kharid_A.TextBox1.Text)
            cm_f_b.Parameters.AddWithValue("@salmali", codesalmali)
            cm_f_b.ExecuteNonQuery()
            ' The commit runs only after the header, every chosen line and the stamp have executed
            ' without an exception.
            tr.Commit()
            Catch ex As Exception
                ' The rollback removes the header and any lines already inserted. Exit Sub then
                ' skips the TextBox9 update, so a failed post shows no number.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
            ' This is reached only after a successful commit. Val widens the integer to Double,
            ' and assigning it to Text stores its string form, so 58 shows as "58".
            Form_factor_b_kharid_A.TextBox9.Text = Val(sh_sanad)
        End If
        ' Clearing the reference drops the lookup tables that were filled at the start.
        dtset = Nothing
    End Sub

End Class
