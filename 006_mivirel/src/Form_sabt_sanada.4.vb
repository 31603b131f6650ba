' Appends the lines of an invoice held on Form_factor_b_forosh_a to the accounting document
' selected in DataGridView2, then links the invoice to that document. The single method sabt4
' first loads several things into one DataSet: the document's highest sanad2 row number, its
' sanad1 date, the fiscal-year default account suffixes from pish_farz for codes 602, 803, 603 and
' 101, and the sabt_asnad setting. It writes only when the document date equals the invoice date
' text and the defaults that the entered amounts need exist. CheckBox1 and the sabt_asnad flag
' decide which sanad2 rows are inserted. Each row number is the loaded maximum plus a fixed
' offset. All commands share Form_voroda.con, which must already be open for the ExecuteNonQuery
' calls.
Imports System.Data.SqlClient
Imports Fensaro

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the selected document's state and defaults, checks the date and the default accounts,
    ''' and inserts the invoice's sanad2 lines. It then stores the document number on the invoice
    ''' row in factor_b_forosh1 and shows it in TextBox9. Nothing is written when the dates differ
    ''' or a needed default is missing.
    ''' </summary>
    Private Sub sabt4()
        ' With no grid rows there is no current document to post to, so the method does nothing.
        ' CurrentRow is read throughout and is assumed to be set whenever rows exist.
        If DataGridView2.Rows.Count > 0 Then
            ' One adapter and one DataSet serve every lookup. Each Fill below swaps in a new
            ' CommandText but keeps the @salmali parameter, which is added once and shared by all
            ' the queries.
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet
            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' The lookups and the final invoice update filter on codesalmali, while each insert
            ' below takes its salmali from Form_main.TextBox5.Text.
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' The document number is the grid's first cell run through Val, so "12" becomes 12 and
            ' a non-numeric cell becomes 0. MAX over a document with no lines returns one row
            ' holding NULL. Its ToString is empty, Val gives 0, and the first inserted line gets r
            ' = 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")
            ' sanad1 must return a row for this document, because the date check below reads
            ' Rows(0) directly.
            da.SelectCommand.CommandText = "SELECT date FROM  sanad1  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")
            ' Each default suffix goes into its own named table, and the names do not follow the
            ' code order: 602 lands in pish_farz1, 803 in pish_farz2, 603 in pish_farz4 and 101 in
            ' pish_farz3.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 602 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz1")
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 803 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz2")
            ' Every posting path reads this 603 suffix for its first line, so writing needs this
            ' query to return a row.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 603 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz4")
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz3")
            ' sabt_asnad is read unfiltered, and only the first column of its first row is used.
            ' It switches between the two layouts used when CheckBox1 is off, so that branch needs
            ' at least one row here.
            da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sabt_asnad")
            ' Both dates are compared as trimmed text, not as dates. The stored value's ToString
            ' must match TextBox2 character for character, including separators and zero padding.
            If Trim(ds.Tables("sanad1").Rows(0).Item(0).ToString) = Trim(Form_factor_b_forosh_a.TextBox2.Text) Then
                ' The 602, 803 and 101 defaults are confirmed before any line is written.
                If (Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" AndAlso ds.Tables("pish_farz1").Rows.Count = 0) OrElse (Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" AndAlso ds.Tables("pish_farz2").Rows.Count = 0) OrElse (Form_factor_b_forosh_a.CheckBox1.Checked AndAlso Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")) <> 0 AndAlso ds.Tables("pish_farz3").Rows.Count = 0) Then
                    ' On a missing default the message is shown and the sub returns before any
                    ' sanad2 row or invoice link is written. The 101 default is demanded only when
                    ' CheckBox1 is on, since only that path posts to the 101 account.
                    Pmsgbox.ShowMessage(1, "حساب پیش فرض برای این سال مالی تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                ' With CheckBox1 off, the counter account comes from TextBox6 and TextBox7. With
                ' it on, the branch further down posts TextBox11 to the 101 default instead.
                If Form_factor_b_forosh_a.CheckBox1.Checked = False Then
                    ' A bit value turns into "True" or "False" through ToString. "True" picks the
                    ' layout that posts TextBox11 as its own line. Any other value, including a
                    ' NULL field that gives empty text, takes the Else layout, which posts
                    ' TextBox4 a second time against TextBox6 and TextBox7.
                    If Trim(ds.Tables("sabt_asnad").Rows(0).Item(0).ToString) = "True" Then
                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        ' Every insert uses this same column list. Only r, the three account
                        ' fields and the amounts change, and each line fills one of mablag_bad or
                        ' mablag_bas while the other gets 0.
                        cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' Row numbers are the loaded maximum plus a fixed offset per line, not a
                        ' running count, so skipped optional lines leave gaps. With a maximum of 7
                        ' and only TextBox10 filled besides this line, rows 8 and 11 are written.
                        ' The maximum is read once before any insert, so offsets must stay
                        ' distinct within each layout.
                        cmd.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        ' code_hasab joins the account prefix and the default suffix as text, then
                        ' parses the result. A 603 suffix of "12" gives Val("60312") = 60312,
                        ' while code and code2 keep the two parts separate.
                        cmd.Parameters.AddWithValue("@code_hasab", Val(603 & ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@code", 603)
                        cmd.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                        cmd.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        ' Commas are stripped first because Val stops at the first comma:
                        ' "1,250,000" would give 1 instead of 1250000. Blank text yields 0, and
                        ' this line is written anyway.
                        cmd.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                        cmd.Parameters.AddWithValue("@mablag_bas", 0)
                        ' Every line stores the invoice code from TextBox1 as sh_atf and the same
                        ' fixed noe_atf text. The closing update also uses TextBox1 to find the
                        ' invoice row.
                        cmd.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        ' Each insert executes on its own and no transaction is set on these
                        ' commands. If a later line fails, the lines already executed stay in
                        ' sanad2 and the invoice link below is not written.
                        cmd.ExecuteNonQuery()
                        ' TextBox24 is tested as trimmed text, not as a number, so a field holding
                        ' "0" still writes this line and its 803 counterpart.
                        If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                            Dim cmd1 As New SqlCommand
                            cmd1.Connection = Form_voroda.con
                            cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' r+2 is reserved for this line, whether it is written or not.
                            cmd1.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                            cmd1.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_b_forosh_a.TextBox21.Text)))
                            ' TextBox21 holds a full account code. Its first three characters
                            ' become code and the rest become code2, so "80345" gives code 803,
                            ' code2 45 and code_hasab 80345. A code shorter than four characters
                            ' leaves code2 at Val("") = 0.
                            cmd1.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 1, 3)))
                            cmd1.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 4)))
                            cmd1.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                            cmd1.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd1.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd1.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd1.ExecuteNonQuery()
                        End If
                        ' TextBox11 is tested by its parsed value, unlike the text tests on
                        ' TextBox10 and TextBox24. "0" or a blank box skips this line, matching
                        ' the numeric test in the default check.
                        If Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")) <> 0 Then
                            Dim cmd101 As New SqlCommand
                            cmd101.Connection = Form_voroda.con
                            cmd101.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd101.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd101.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd101.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                            ' TextBox6 and TextBox7 are joined as strings before parsing, so "101"
                            ' and "5" give 1015. code and code2 are parsed from each box
                            ' separately.
                            cmd101.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_forosh_a.TextBox6.Text + Form_factor_b_forosh_a.TextBox7.Text))
                            cmd101.Parameters.AddWithValue("@code", Val(Form_factor_b_forosh_a.TextBox6.Text))
                            cmd101.Parameters.AddWithValue("@code2", Val(Form_factor_b_forosh_a.TextBox7.Text))
                            cmd101.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd101.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd101.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")))
                            cmd101.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd101.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd101.ExecuteNonQuery()
                        End If
                        ' In this layout all mablag_bas lines follow the mablag_bad lines.
                        ' TextBox10 is posted to the 602 default at r+4.
                        If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                            Dim cmd10 As New SqlCommand
                            cmd10.Connection = Form_voroda.con
                            cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd10.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd10.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' r+4 is used even when the TextBox11 line at r+3 was skipped.
                            cmd10.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 4)
                            cmd10.Parameters.AddWithValue("@code_hasab", Val(602 & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                            cmd10.Parameters.AddWithValue("@code", 602)
                            cmd10.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                            cmd10.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd10.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd10.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                            cmd10.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd10.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd10.ExecuteNonQuery()
                        End If
                        ' TextBox24 is posted twice in this layout: once on mablag_bad to the
                        ' TextBox21 account at r+2, and once on mablag_bas to the 803 default
                        ' here. Both lines are written or neither.
                        If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                            Dim cmd2 As New SqlCommand
                            cmd2.Connection = Form_voroda.con
                            cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd2.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd2.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 5)
                            cmd2.Parameters.AddWithValue("@code_hasab", Val(803 & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            cmd2.Parameters.AddWithValue("@code", 803)
                            cmd2.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            cmd2.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd2.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd2.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                            cmd2.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd2.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd2.ExecuteNonQuery()
                        End If
                    Else
                        ' This layout writes up to six lines. TextBox4 goes on mablag_bad to 603
                        ' and again on mablag_bas to the TextBox6/TextBox7 account, and TextBox10
                        ' and TextBox24 each appear once on each side. With a maximum of 0 and
                        ' every box filled, rows 1 to 6 are written.
                        Dim cmdb As New SqlCommand
                        cmdb.Connection = Form_voroda.con
                        cmdb.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmdb.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmdb.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmdb.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        cmdb.Parameters.AddWithValue("@code_hasab", Val(603 & ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                        cmdb.Parameters.AddWithValue("@code", 603)
                        cmdb.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                        cmdb.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmdb.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                        cmdb.Parameters.AddWithValue("@mablag_bas", 0)
                        cmdb.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmdb.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        cmdb.ExecuteNonQuery()
                        ' Here TextBox10 comes first, on mablag_bad to the TextBox6/TextBox7
                        ' account at r+2. Its 602 counterpart follows at r+5.
                        If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                            Dim cmd10 As New SqlCommand
                            cmd10.Connection = Form_voroda.con
                            cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd10.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd10.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd10.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                            ' Same string join as elsewhere: TextBox6 "101" with TextBox7 "5"
                            ' gives code_hasab 1015.
                            cmd10.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_forosh_a.TextBox6.Text + Form_factor_b_forosh_a.TextBox7.Text))
                            cmd10.Parameters.AddWithValue("@code", Val(Form_factor_b_forosh_a.TextBox6.Text))
                            cmd10.Parameters.AddWithValue("@code2", Val(Form_factor_b_forosh_a.TextBox7.Text))
                            cmd10.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd10.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                            cmd10.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd10.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd10.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd10.ExecuteNonQuery()
                        End If
                        ' Same TextBox21 split as the other layouts, here at r+3, because r+2
                        ' belongs to the TextBox10 line even when it is skipped.
                        If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                            Dim cmd2 As New SqlCommand
                            cmd2.Connection = Form_voroda.con
                            cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd2.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd2.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                            cmd2.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_b_forosh_a.TextBox21.Text)))
                            cmd2.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 1, 3)))
                            cmd2.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 4)))
                            cmd2.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                            cmd2.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd2.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd2.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd2.ExecuteNonQuery()
                        End If
                        ' This line is unconditional, so TextBox4 is always written on both sides
                        ' in this layout, even when its text parses to 0.
                        Dim cmd0 As New SqlCommand
                        cmd0.Connection = Form_voroda.con
                        cmd0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd0.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd0.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 4)
                        cmd0.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_forosh_a.TextBox6.Text + Form_factor_b_forosh_a.TextBox7.Text))
                        cmd0.Parameters.AddWithValue("@code", Val(Form_factor_b_forosh_a.TextBox6.Text))
                        cmd0.Parameters.AddWithValue("@code2", Val(Form_factor_b_forosh_a.TextBox7.Text))
                        cmd0.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd0.Parameters.AddWithValue("@mablag_bad", 0)
                        ' TextBox4 is the amount here, the same text as the mablag_bad line at
                        ' r+1.
                        cmd0.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                        cmd0.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd0.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        cmd0.ExecuteNonQuery()
                        ' Despite the variable name, this command posts TextBox10 to the 602
                        ' default. The names of the commands in this method do not follow the
                        ' accounts they write.
                        If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                            Dim cmd101 As New SqlCommand
                            cmd101.Connection = Form_voroda.con
                            cmd101.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd101.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd101.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            cmd101.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 5)
                            cmd101.Parameters.AddWithValue("@code_hasab", Val(602 & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                            cmd101.Parameters.AddWithValue("@code", 602)
                            cmd101.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                            cmd101.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd101.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd101.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                            cmd101.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd101.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd101.ExecuteNonQuery()
                        End If
                        If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                            Dim cmd20 As New SqlCommand
                            cmd20.Connection = Form_voroda.con
                            cmd20.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd20.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            cmd20.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' r+6 is the highest offset used anywhere, and only this layout
                            ' reaches it, when TextBox24 is filled.
                            cmd20.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 6)
                            cmd20.Parameters.AddWithValue("@code_hasab", Val(803 & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            cmd20.Parameters.AddWithValue("@code", 803)
                            cmd20.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            cmd20.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                            cmd20.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd20.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                            cmd20.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                            cmd20.Parameters.AddWithValue("@noe_atf", "بر فروش")
                            cmd20.ExecuteNonQuery()
                        End If
                    End If
                Else
                    ' CheckBox1 on: the same order and offsets as the "True" layout, except that
                    ' the TextBox11 line goes to the 101 default from pish_farz3 rather than to
                    ' the TextBox6/TextBox7 account.
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd1.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                    cmd1.Parameters.AddWithValue("@code_hasab", Val(603 & ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmd1.Parameters.AddWithValue("@code", 603)
                    cmd1.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz4").Rows(0).Item(0).ToString))
                    cmd1.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                    cmd1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox4.Text, ",", "")))
                    cmd1.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd1.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                    cmd1.Parameters.AddWithValue("@noe_atf", "بر فروش")
                    cmd1.ExecuteNonQuery()
                    ' As in the other layouts, a non-blank TextBox24 writes this mablag_bad line
                    ' and the 803 mablag_bas line at r+5.
                    If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                        Dim cmd0 As New SqlCommand
                        cmd0.Connection = Form_voroda.con
                        cmd0.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd0.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd0.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd0.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                        cmd0.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_factor_b_forosh_a.TextBox21.Text)))
                        cmd0.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 1, 3)))
                        cmd0.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_factor_b_forosh_a.TextBox21.Text), 4)))
                        cmd0.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd0.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_forosh_a.TextBox24.Text, ",", "")))
                        cmd0.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd0.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd0.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        cmd0.ExecuteNonQuery()
                    End If
                    ' Skipped when TextBox11 parses to 0. This is the same condition under which
                    ' the default check does not require the 101 default.
                    If Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")) <> 0 Then
                        Dim cmd101 As New SqlCommand
                        cmd101.Connection = Form_voroda.con
                        cmd101.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd101.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd101.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd101.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                        ' Joined like the other defaults: a 101 suffix of "3" gives code_hasab
                        ' 1013.
                        cmd101.Parameters.AddWithValue("@code_hasab", Val(101 & ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                        cmd101.Parameters.AddWithValue("@code", 101)
                        cmd101.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                        cmd101.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd101.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd101.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox11.Text, ",", "")))
                        cmd101.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd101.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        cmd101.ExecuteNonQuery()
                    End If
                    ' TextBox10 goes to the 602 default at r+4 whether or not the r+3 line was
                    ' written.
                    If Trim(Form_factor_b_forosh_a.TextBox10.Text) <> "" Then
                        Dim cmd10 As New SqlCommand
                        cmd10.Connection = Form_voroda.con
                        cmd10.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd10.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd10.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd10.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 4)
                        cmd10.Parameters.AddWithValue("@code_hasab", Val(602 & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd10.Parameters.AddWithValue("@code", 602)
                        cmd10.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        cmd10.Parameters.AddWithValue("@sharh_artical", Form_factor_b_forosh_a.TextBox17.Text)
                        cmd10.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd10.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_forosh_a.TextBox10.Text, ",", "")))
                        cmd10.Parameters.AddWithValue("@sh_atf", Form_factor_b_forosh_a.TextBox1.Text)
                        cmd10.Parameters.AddWithValue("@noe_atf", "بر فروش")
                        cmd10.ExecuteNonQuery()
                    End If
                    ' Pairs with the TextBox21 line at r+2.
                    If Trim(Form_factor_b_forosh_a.TextBox24.Text) <> "" Then
                        Dim cmd2 As New SqlCommand
                        cmd2.Connection = Form_voroda.con
                        cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        cmd2.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd2.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 5)
                        cmd2.Parameters.AddWithValue("@code_hasab", Val(803 & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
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
                ' Runs on every path that passed the checks, after the sanad2 lines. It stores the
                ' document number on the invoice header in factor_b_forosh1, matched by the
                ' TextBox1 code and codesalmali.
                Dim cmd3 As New SqlCommand
                cmd3.Connection = Form_voroda.con
                cmd3.CommandText = " update factor_b_forosh1 set sh_sanad=@sh_sanad where code_f_b_f=@code_f_b_f and salmali=@salmali"
                cmd3.CommandType = CommandType.Text
                ' sh_sanad gets the cell's raw text, while the sanad2 lines and TextBox9 get its
                ' Val form. For a cell such as "12" both are the same.
                cmd3.Parameters.AddWithValue("@sh_sanad", DataGridView2.CurrentRow.Cells(0).Value.ToString)
                cmd3.Parameters.AddWithValue("@code_f_b_f", Form_factor_b_forosh_a.TextBox1.Text)
                cmd3.Parameters.AddWithValue("@salmali", codesalmali)
                cmd3.ExecuteNonQuery()

                ' Shows the linked document number on the invoice form as the number Val parsed
                ' from the grid cell.
                Form_factor_b_forosh_a.TextBox9.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            Else
                ' Date mismatch: only this message is shown, and nothing is inserted or updated.
                Pmsgbox.ShowMessage(1, "تاریخ فاکتور با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' Drops the DataSet reference. The adapter and the commands simply go out of scope
            ' when the sub ends.
            ds = Nothing
        End If
    End Sub

End Class
