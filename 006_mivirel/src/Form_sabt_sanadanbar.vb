' Posts a purchase invoice shown on Form_factor_kharid_a as article lines of the accounting
' voucher selected in DataGridView2. sabt1 first reads everything it needs in one pass: the
' voucher's highest row number and its date, the default sub-account codes kept in pish_farz for
' the main codes 701, 702 and 101, and a flag from sabt_asnad. It then checks that the voucher
' date matches the invoice date and that the defaults the chosen layout needs exist. Next it
' inserts two to four sanad2 rows, choosing the layout from CheckBox1 and the flag. Last, it
' writes the voucher number back into factor_kharid1 and shows it in TextBox9.
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits Form

    ''' <summary>
    ''' Does nothing when the grid is empty. Otherwise the first cell of the grid's current row is
    ''' the voucher number, used as code_s in every read and write. Every read and check finishes
    ''' before the first insert, so a rejected date or missing default leaves sanad2 and
    ''' factor_kharid1 unchanged.
    ''' </summary>
    Private Sub sabt1()
        If DataGridView2.Rows.Count > 0 Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            ' One SelectCommand is reused for all six reads. The @salmali parameter added next
            ' stays attached while only CommandText changes, and each Fill adds a separately named
            ' table to ds.
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' Because MAX is an aggregate, this always returns one row. For a voucher with no
            ' lines yet the value is NULL, its ToString is empty, and Val gives 0, so the first
            ' inserted line gets r = 1. The voucher number passes through Val before it is joined
            ' into the SQL, so only a number reaches the query text.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            ' The date is kept as text and compared as text against the invoice form below.
            da.SelectCommand.CommandText = "SELECT date FROM  sanad1  where code_s=" & Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            ' Each pish_farz query can return zero rows. The 702 and 101 tables are checked before
            ' writing, and only when the layout actually uses them. Row 0 of each table is the
            ' default sub-account for that main code.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 701 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz1")
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 702 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz2")
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz3")
            ' Only the first column of the first row of sabt_asnad is read later, as a switch
            ' between the two layouts used when CheckBox1 is unchecked.
            da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sabt_asnad")
            ' Both sides are trimmed and compared as plain strings, so the voucher date and
            ' TextBox2 must be written the same way character for character. A different but
            ' equivalent spelling of the same day takes the error branch.
            If Trim(ds.Tables("sanad1").Rows(0).Item(0).ToString) = Trim(Form_factor_kharid_a.TextBox2.Text) Then
                ' The 702 and 101 defaults are confirmed before any line is written.
                If (Trim(Form_factor_kharid_a.TextBox10.Text) <> "" AndAlso ds.Tables("pish_farz2").Rows.Count = 0) OrElse (Form_factor_kharid_a.CheckBox1.Checked AndAlso Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")) <> 0 AndAlso ds.Tables("pish_farz3").Rows.Count = 0) Then
                    Pmsgbox.ShowMessage(1, "حساب پیش فرض برای این سال مالی تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' There are three line layouts. With CheckBox1 unchecked and the flag "True", the
                ' invoice amount is debited to 701 and credited to the TextBox6/TextBox7 account
                ' and 702. With the flag off, that account is both credited and debited. With
                ' CheckBox1 checked, 101 takes the TextBox11 credit.
                If Form_factor_kharid_a.CheckBox1.Checked = False Then
                    ' A Boolean column's ToString gives "True" or "False". Any value other than
                    ' "True", including NULL, selects the Else layout.
                    If Trim(ds.Tables("sabt_asnad").Rows(0).Item(0).ToString) = "True" Then
                        Dim dlt1 As New SqlCommand

                        ' ExecuteNonQuery needs Form_voroda.con already open. Fill above opens and
                        ' closes a closed connection by itself, but the inserts do not.
                        dlt1.Connection = Form_voroda.con
                        dlt1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        dlt1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dlt1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' Row numbers continue after the current maximum: if the voucher already
                        ' has lines up to 4, this line becomes 5.
                        dlt1.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        ' The full account code is built by joining text before Val. For example,
                        ' default sub-account "15" gives "70115", which is stored as 70115, while
                        ' code and code2 keep the two parts separately.
                        dlt1.Parameters.AddWithValue("@code_hasab", Val("701" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        dlt1.Parameters.AddWithValue("@code", 701)
                        dlt1.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        dlt1.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                        ' Commas are stripped because Val stops at the first character it cannot
                        ' read. "1,250,000" would become 1, but after Replace it becomes 1250000.
                        dlt1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                        dlt1.Parameters.AddWithValue("@mablag_bas", 0)
                        ' sh_atf carries the invoice code from TextBox1, the same value the final
                        ' update uses as code_f to find the invoice.
                        dlt1.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                        dlt1.Parameters.AddWithValue("@noe_atf", "خرید")
                        ' Each insert runs and commits on its own, with no transaction around
                        ' them. If a later insert throws, the lines already written stay in sanad2
                        ' and the update of factor_kharid1 is not reached.
                        dlt1.ExecuteNonQuery()
                        If Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")) <> 0 Then
                            Dim dlt2 As New SqlCommand

                            dlt2.Connection = Form_voroda.con
                            dlt2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            dlt2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            dlt2.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            dlt2.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                            ' The account is the joined text of TextBox6 and TextBox7. For
                            ' example, "301" and "7" give 3017. Two empty boxes give 0.
                            dlt2.Parameters.AddWithValue("@code_hasab", Val(Form_factor_kharid_a.TextBox6.Text & Form_factor_kharid_a.TextBox7.Text))
                            dlt2.Parameters.AddWithValue("@code", Val(Form_factor_kharid_a.TextBox6.Text))
                            dlt2.Parameters.AddWithValue("@code2", Val(Form_factor_kharid_a.TextBox7.Text))
                            dlt2.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                            dlt2.Parameters.AddWithValue("@mablag_bad", 0)
                            dlt2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")))
                            dlt2.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                            dlt2.Parameters.AddWithValue("@noe_atf", "خرید")
                            dlt2.ExecuteNonQuery()
                        End If
                        If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                            Dim dlt3 As New SqlCommand

                            dlt3.Connection = Form_voroda.con
                            dlt3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            dlt3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            dlt3.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' The offset is fixed at +3 whether or not the +2 line was written.
                            dlt3.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                            ' The pish_farz row for 702 was confirmed above, before any line of
                            ' this invoice was written.
                            dlt3.Parameters.AddWithValue("@code_hasab", Val("702" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            dlt3.Parameters.AddWithValue("@code", 702)
                            dlt3.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            dlt3.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                            dlt3.Parameters.AddWithValue("@mablag_bad", 0)
                            dlt3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                            dlt3.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                            dlt3.Parameters.AddWithValue("@noe_atf", "خرید")
                            dlt3.ExecuteNonQuery()
                        End If
                    Else
                        ' This layout ignores TextBox11. It writes TextBox4 as a debit on 701
                        ' (r+1) and a credit on the TextBox6/TextBox7 account (r+3). When
                        ' TextBox10 is filled it adds a debit of that amount on the same account
                        ' (r+2) and a credit on 702 (r+4). With 1,000,000 and 90,000 the lines are
                        ' debit 1,000,000, debit 90,000, credit 1,000,000 and credit 90,000.
                        Dim dlt1 As New SqlCommand

                        dlt1.Connection = Form_voroda.con
                        dlt1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        dlt1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dlt1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        dlt1.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        dlt1.Parameters.AddWithValue("@code_hasab", Val("701" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        dlt1.Parameters.AddWithValue("@code", 701)
                        dlt1.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        dlt1.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                        dlt1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                        dlt1.Parameters.AddWithValue("@mablag_bas", 0)
                        dlt1.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                        dlt1.Parameters.AddWithValue("@noe_atf", "خرید")
                        dlt1.ExecuteNonQuery()

                        If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                            Dim dlt3 As New SqlCommand

                            dlt3.Connection = Form_voroda.con
                            dlt3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            dlt3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            dlt3.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' Here the TextBox10 amount is a debit on the TextBox6/TextBox7
                            ' account, the reverse of the 702 credit written at r+4.
                            dlt3.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                            dlt3.Parameters.AddWithValue("@code_hasab", Val(Form_factor_kharid_a.TextBox6.Text & Form_factor_kharid_a.TextBox7.Text))
                            dlt3.Parameters.AddWithValue("@code", Val(Form_factor_kharid_a.TextBox6.Text))
                            dlt3.Parameters.AddWithValue("@code2", Val(Form_factor_kharid_a.TextBox7.Text))
                            dlt3.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                            dlt3.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                            dlt3.Parameters.AddWithValue("@mablag_bas", 0)
                            dlt3.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                            dlt3.Parameters.AddWithValue("@noe_atf", "خرید")
                            dlt3.ExecuteNonQuery()
                        End If
                        Dim dlt2 As New SqlCommand

                        dlt2.Connection = Form_voroda.con
                        dlt2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        dlt2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dlt2.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' This line is written in every case of this layout. Without TextBox10 the
                        ' voucher gets r+1 and r+3, with r+2 and r+4 unused.
                        dlt2.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                        dlt2.Parameters.AddWithValue("@code_hasab", Val(Form_factor_kharid_a.TextBox6.Text & Form_factor_kharid_a.TextBox7.Text))
                        dlt2.Parameters.AddWithValue("@code", Val(Form_factor_kharid_a.TextBox6.Text))
                        dlt2.Parameters.AddWithValue("@code2", Val(Form_factor_kharid_a.TextBox7.Text))
                        dlt2.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                        dlt2.Parameters.AddWithValue("@mablag_bad", 0)
                        dlt2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                        dlt2.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                        dlt2.Parameters.AddWithValue("@noe_atf", "خرید")
                        dlt2.ExecuteNonQuery()

                        If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                            Dim dlt3 As New SqlCommand

                            dlt3.Connection = Form_voroda.con
                            dlt3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            dlt3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            dlt3.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' r+4 is the last offset any layout uses.
                            dlt3.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 4)
                            dlt3.Parameters.AddWithValue("@code_hasab", Val("702" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            dlt3.Parameters.AddWithValue("@code", 702)
                            dlt3.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            dlt3.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                            dlt3.Parameters.AddWithValue("@mablag_bad", 0)
                            dlt3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                            dlt3.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                            dlt3.Parameters.AddWithValue("@noe_atf", "خرید")
                            dlt3.ExecuteNonQuery()
                        End If
                    End If

                Else
                    ' With CheckBox1 checked, sabt_asnad is not consulted. The credit side goes to
                    ' the 101 default for TextBox11 and to 702 for TextBox10, and the
                    ' TextBox6/TextBox7 account is not used.
                    Dim dlt1 As New SqlCommand

                    dlt1.Connection = Form_voroda.con
                    dlt1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    dlt1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    dlt1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    dlt1.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                    dlt1.Parameters.AddWithValue("@code_hasab", Val("701" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    dlt1.Parameters.AddWithValue("@code", 701)
                    dlt1.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    dlt1.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                    dlt1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_kharid_a.TextBox4.Text, ",", "")))
                    dlt1.Parameters.AddWithValue("@mablag_bas", 0)
                    dlt1.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                    dlt1.Parameters.AddWithValue("@noe_atf", "خرید")
                    dlt1.ExecuteNonQuery()
                    ' The 101 line is written only for a non-zero TextBox11, the same case in
                    ' which the check before writing required a 101 default.
                    If Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")) <> 0 Then
                        Dim dlt2 As New SqlCommand

                        dlt2.Connection = Form_voroda.con
                        dlt2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        dlt2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dlt2.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        dlt2.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                        ' The code is built the same way as the 701 code: "101" joined with the
                        ' pish_farz3 sub-account, then read by Val.
                        dlt2.Parameters.AddWithValue("@code_hasab", Val("101" & ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                        dlt2.Parameters.AddWithValue("@code", 101)
                        dlt2.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                        dlt2.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                        dlt2.Parameters.AddWithValue("@mablag_bad", 0)
                        dlt2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox11.Text, ",", "")))
                        dlt2.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                        dlt2.Parameters.AddWithValue("@noe_atf", "خرید")
                        dlt2.ExecuteNonQuery()
                    End If
                    ' This depends on the 702 default, which was required before writing whenever
                    ' TextBox10 is filled.
                    If Trim(Form_factor_kharid_a.TextBox10.Text) <> "" Then
                        Dim dlt3 As New SqlCommand

                        dlt3.Connection = Form_voroda.con
                        dlt3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        dlt3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        dlt3.Parameters.AddWithValue("@code_s", Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' If the 101 line was skipped, r+2 stays unused and this line is still
                        ' r+3.
                        dlt3.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                        dlt3.Parameters.AddWithValue("@code_hasab", Val("702" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        dlt3.Parameters.AddWithValue("@code", 702)
                        dlt3.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        dlt3.Parameters.AddWithValue("@sharh_artical", Form_factor_kharid_a.TextBox3.Text)
                        dlt3.Parameters.AddWithValue("@mablag_bad", 0)
                        dlt3.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_kharid_a.TextBox10.Text, ",", "")))
                        dlt3.Parameters.AddWithValue("@sh_atf", Form_factor_kharid_a.TextBox1.Text)
                        dlt3.Parameters.AddWithValue("@noe_atf", "خرید")
                        dlt3.ExecuteNonQuery()
                    End If
                End If
                ' The update runs after whichever layout was written. It links the invoice to the
                ' voucher by storing the voucher number in sh_sanad.
                Dim update As New SqlCommand
                update.Connection = Form_voroda.con
                update.CommandText = " update factor_kharid1 set sh_sanad=@sh_sanad where code_f=@code_f and salmali=@salmali"
                update.CommandType = CommandType.Text
                ' sh_sanad receives the cell's raw text, while code_s in the inserts received its
                ' Val value. A cell such as "0012" is stored as "0012" here and as 12 in sanad2.
                update.Parameters.AddWithValue("@sh_sanad", DataGridView2.CurrentRow.Cells(0).Value.ToString)
                update.Parameters.AddWithValue("@code_f", Form_factor_kharid_a.TextBox1.Text)
                ' The reads and this update filter by codesalmali, but the inserts stored
                ' Form_main.TextBox5.Text as salmali. Both must name the same fiscal year for the
                ' new lines to follow the max(r) that was read.
                update.Parameters.AddWithValue("@salmali", codesalmali)
                update.ExecuteNonQuery()
                ' TextBox9 shows the Val form of the voucher number. "0012" appears as "12".
                Form_factor_kharid_a.TextBox9.Text = CStr(Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString))

            Else
                ' When the dates differ nothing is written. The message is shown and focus returns
                ' to the invoice date box so it can be corrected.
                Pmsgbox.ShowMessage(1, "تاریخ فاکتور با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Form_factor_kharid_a.ActiveControl = Form_factor_kharid_a.TextBox2
            End If
            ' Only ds is released. The adapter and the insert commands are left for the garbage
            ' collector, and Form_voroda.con stays as it was.
            ds = Nothing
        End If
    End Sub
End Class
