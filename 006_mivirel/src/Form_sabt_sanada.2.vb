' Posts a purchase invoice shown on Form_factor_b_kharid_A into the accounting voucher chosen in
' this form's DataGridView2. One reused adapter fills a single DataSet with several lookups: the
' voucher's highest row number, its date, three default sub-codes from pish_farz and a flag from
' sabt_asnad. If the voucher date matches the invoice date, a transaction opens on the shared
' Form_voroda.con connection. It inserts up to four sanad2 rows, whose layout depends on CheckBox1
' and that flag, and then stamps the voucher code onto the factor_b_kharid1 invoice header. Every
' amount and code comes from the invoice form's text boxes, so those fields must hold the invoice
' before this runs.
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the purchase-invoice rows into the voucher selected in DataGridView2, then links the
    ''' invoice to that voucher. The inserts and the link run in one transaction. An exception part
    ''' way rolls back the rows already inserted, and the invoice stays unlinked.
    ''' </summary>
    Private Sub sabt2()
        ' Nothing happens when the voucher grid is empty. The chosen voucher is the grid's current
        ' row, and its first cell holds the voucher's code_s.
        If DataGridView2.Rows.Count > 0 Then
            Dim da As New SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' @salmali is added once and stays on SelectCommand, so every following query that
            ' names it filters by the same value. A null codesalmali becomes an empty string.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            ' Gets the highest row number already in the voucher, which sets the numbers of the
            ' new lines. With no rows, max returns NULL, whose ToString is empty, and Val gives 0,
            ' so the new lines start at r = 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")

            ' Gets the voucher date. It is compared below as trimmed text with the invoice date in
            ' TextBox2, so both must be written in the same format to match.
            da.SelectCommand.CommandText = "SELECT date FROM  sanad1  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad1")

            ' Gets the code2 stored under code1 703, which the credit line uses as its sub-code.
            ' Only the first returned row is read later.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 703 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz1")

            ' Gets the code2 stored under code1 702, used by the line for the TextBox10 amount.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 702 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz2")

            ' Gets the code2 stored under code1 101, used only when CheckBox1 is checked.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 101 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz3")


            ' Only the first column of the first row is read below. It must print exactly as
            ' "True", as a bit column does, to select the flagged layout.
            da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sabt_asnad")


            ' Writing happens only when the dates match; otherwise the mismatch message further
            ' down is shown and nothing is written. Row 0 must exist, so the selected voucher
            ' needs a sanad1 row for this salmali.
            If Trim(ds.Tables("sanad1").Rows(0).Item(0)) = Trim(Form_factor_b_kharid_A.TextBox2.Text) Then
                ' Every insert and the invoice update below are enlisted in this transaction. The
                ' shared connection must already be open, because BeginTransaction fails on a
                ' closed connection.
                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                Try
                ' There are three layouts. Unchecked with the flag: an optional debit to the
                ' invoice account for TextBox11, an optional 702 debit for TextBox10, and the 703
                ' credit for TextBox4. Unchecked without the flag: the four-line layout in the
                ' Else part. Checked: the same as the first layout, except that the TextBox11
                ' debit goes to 101.
                If Form_factor_b_kharid_A.CheckBox1.Checked = False Then
                    If Trim(ds.Tables("sabt_asnad").Rows(0).Item(0).ToString) = "True" Then
                        ' This line is written only for a non-zero amount. Commas are stripped
                        ' before Val, so "1,250,000" becomes 1250000. When the line is skipped,
                        ' the number r+1 stays unused, because each line keeps a fixed offset.
                        If Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")) <> 0 Then
                            Dim com7_7 As New SqlCommand
                            com7_7.Connection = Form_voroda.con
                            com7_7.Transaction = tr
                            com7_7.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            com7_7.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            com7_7.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' Offsets +1 to +4 are fixed per line role, not counted. With max(r) =
                            ' 6, this row gets 7, the 702 line gets 8 and the 703 credit gets 9.
                            com7_7.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                            ' code_hasab joins the two code parts as text before Val. For example,
                            ' TextBox6 "20" and TextBox7 "15" give 2015, while code and code2 keep
                            ' the parts separately.
                            com7_7.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_kharid_A.TextBox6.Text & Form_factor_b_kharid_A.TextBox7.Text))
                            com7_7.Parameters.AddWithValue("@code", Val(Form_factor_b_kharid_A.TextBox6.Text))
                            com7_7.Parameters.AddWithValue("@code2", Val(Form_factor_b_kharid_A.TextBox7.Text))
                            com7_7.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                            com7_7.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")))
                            com7_7.Parameters.AddWithValue("@mablag_bas", 0)
                            com7_7.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                            ' Every line carries the invoice number from TextBox1 in sh_atf and
                            ' the same fixed noe_atf label, which ties it back to this invoice.
                            com7_7.Parameters.AddWithValue("@noe_atf", "بر خرید")
                            com7_7.ExecuteNonQuery()
                        End If
                        ' Any non-blank TextBox10 adds the 702 line, even when its numeric value
                        ' is 0.
                        If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then
                            Dim com7_71 As New SqlCommand
                            com7_71.Connection = Form_voroda.con
                            com7_71.Transaction = tr
                            com7_71.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            com7_71.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            com7_71.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            com7_71.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                            ' The account number is built by prefixing 702 to the pish_farz2
                            ' sub-code as text, so sub-code 3 gives 7023.
                            com7_71.Parameters.AddWithValue("@code_hasab", Val("702" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            com7_71.Parameters.AddWithValue("@code", 702)
                            com7_71.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            com7_71.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                            com7_71.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                            com7_71.Parameters.AddWithValue("@mablag_bas", 0)
                            com7_71.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                            com7_71.Parameters.AddWithValue("@noe_atf", "بر خرید")
                            com7_71.ExecuteNonQuery()
                        End If
                        ' The 703 credit line is written in every layout, always at r+3, and
                        ' always carries TextBox4 as mablag_bas.
                        Dim com6 As New SqlCommand
                        com6.Connection = Form_voroda.con
                        com6.Transaction = tr
                        com6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        com6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        com6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        com6.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                        com6.Parameters.AddWithValue("@code_hasab", Val("703" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        com6.Parameters.AddWithValue("@code", 703)
                        com6.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        com6.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        com6.Parameters.AddWithValue("@mablag_bad", 0)
                        com6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                        com6.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        com6.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        com6.ExecuteNonQuery()
                    Else
                        ' Without the flag, the invoice account is debited with the TextBox4
                        ' amount instead of TextBox11. The TextBox10 amount is debited to 702 and
                        ' then credited back to the invoice account at r+4. For example, TextBox4
                        ' 1,000,000 and TextBox10 90,000 give debits of 1,000,000 and 90,000 and
                        ' matching credits, so the lines balance.
                        Dim com1 As New SqlCommand
                        com1.Connection = Form_voroda.con
                        com1.Transaction = tr
                        com1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        com1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        com1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        com1.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        com1.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_kharid_A.TextBox6.Text & Form_factor_b_kharid_A.TextBox7.Text))
                        com1.Parameters.AddWithValue("@code", Val(Form_factor_b_kharid_A.TextBox6.Text))
                        com1.Parameters.AddWithValue("@code2", Val(Form_factor_b_kharid_A.TextBox7.Text))
                        com1.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        com1.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                        com1.Parameters.AddWithValue("@mablag_bas", 0)
                        com1.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        com1.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        com1.ExecuteNonQuery()
                        ' This uses the same non-blank test as the matching credit further down,
                        ' so the 702 debit and its counterpart are written together or not at all.
                        If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then
                            Dim com7_7 As New SqlCommand
                            com7_7.Connection = Form_voroda.con
                            com7_7.Transaction = tr
                            com7_7.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            com7_7.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            com7_7.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            com7_7.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                            com7_7.Parameters.AddWithValue("@code_hasab", Val("702" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            com7_7.Parameters.AddWithValue("@code", 702)
                            com7_7.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                            com7_7.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                            com7_7.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                            com7_7.Parameters.AddWithValue("@mablag_bas", 0)
                            com7_7.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                            com7_7.Parameters.AddWithValue("@noe_atf", "بر خرید")
                            com7_7.ExecuteNonQuery()
                        End If
                        ' This is the same 703 credit as in the flagged layout; only the lines
                        ' around it differ.
                        Dim com6 As New SqlCommand
                        com6.Connection = Form_voroda.con
                        com6.Transaction = tr
                        com6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        com6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        com6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        com6.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                        com6.Parameters.AddWithValue("@code_hasab", Val("703" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        com6.Parameters.AddWithValue("@code", 703)
                        com6.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                        com6.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        com6.Parameters.AddWithValue("@mablag_bad", 0)
                        com6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                        com6.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        com6.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        com6.ExecuteNonQuery()
                        ' This line mirrors the 702 debit as a credit to the invoice account
                        ' (TextBox6/TextBox7) for the same TextBox10 amount.
                        If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then
                            Dim com7_8 As New SqlCommand
                            com7_8.Connection = Form_voroda.con
                            com7_8.Transaction = tr
                            com7_8.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            com7_8.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                            com7_8.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' This is the only line that uses offset +4, so it exists only in the
                            ' layout without the flag.
                            com7_8.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 4)
                            com7_8.Parameters.AddWithValue("@code_hasab", Val(Form_factor_b_kharid_A.TextBox6.Text & Form_factor_b_kharid_A.TextBox7.Text))
                            com7_8.Parameters.AddWithValue("@code", Val(Form_factor_b_kharid_A.TextBox6.Text))
                            com7_8.Parameters.AddWithValue("@code2", Val(Form_factor_b_kharid_A.TextBox7.Text))
                            com7_8.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                            com7_8.Parameters.AddWithValue("@mablag_bad", 0)
                            com7_8.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                            com7_8.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                            com7_8.Parameters.AddWithValue("@noe_atf", "بر خرید")
                            com7_8.ExecuteNonQuery()
                        End If
                    End If
                Else
                    ' With CheckBox1 checked, the optional TextBox11 debit goes to code 101 with
                    ' the pish_farz3 sub-code, not to the invoice's own account.
                    If Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")) <> 0 Then
                        Dim com7_5 As New SqlCommand
                        com7_5.Connection = Form_voroda.con
                        com7_5.Transaction = tr
                        com7_5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        com7_5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        com7_5.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        com7_5.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        com7_5.Parameters.AddWithValue("@code_hasab", Val("101" & ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                        com7_5.Parameters.AddWithValue("@code", 101)
                        com7_5.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz3").Rows(0).Item(0).ToString))
                        com7_5.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        com7_5.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox11.Text, ",", "")))
                        com7_5.Parameters.AddWithValue("@mablag_bas", 0)
                        com7_5.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        com7_5.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        com7_5.ExecuteNonQuery()
                    End If
                    ' This 702 line is the same as in the unchecked layouts: it is written for any
                    ' non-blank TextBox10 and numbered r+2.
                    If Trim(Form_factor_b_kharid_A.TextBox10.Text) <> "" Then
                        Dim com7_6 As New SqlCommand
                        com7_6.Connection = Form_voroda.con
                        com7_6.Transaction = tr
                        com7_6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        com7_6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                        com7_6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        com7_6.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                        com7_6.Parameters.AddWithValue("@code_hasab", Val("702" & ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        com7_6.Parameters.AddWithValue("@code", 702)
                        com7_6.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                        com7_6.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                        com7_6.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_factor_b_kharid_A.TextBox10.Text, ",", "")))
                        com7_6.Parameters.AddWithValue("@mablag_bas", 0)
                        com7_6.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                        com7_6.Parameters.AddWithValue("@noe_atf", "بر خرید")
                        com7_6.ExecuteNonQuery()
                    End If
                    ' The credit for TextBox4 to 703 closes this layout as well, still at r+3.
                    Dim com6 As New SqlCommand
                    com6.Connection = Form_voroda.con
                    com6.Transaction = tr
                    com6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    com6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    com6.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                    com6.Parameters.AddWithValue("@code_hasab", Val("703" & ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    com6.Parameters.AddWithValue("@code", 703)
                    com6.Parameters.AddWithValue("@code2", Val(ds.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    com6.Parameters.AddWithValue("@sharh_artical", Form_factor_b_kharid_A.TextBox17.Text)
                    com6.Parameters.AddWithValue("@mablag_bad", 0)
                    com6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_factor_b_kharid_A.TextBox4.Text, ",", "")))
                    com6.Parameters.AddWithValue("@sh_atf", Form_factor_b_kharid_A.TextBox1.Text)
                    com6.Parameters.AddWithValue("@noe_atf", "بر خرید")
                    com6.ExecuteNonQuery()
                End If

                ' The invoice header is matched by the number in TextBox1 plus salmali. This
                ' update is the last command before the commit.
                Dim com5 As New SqlCommand
                com5.Connection = Form_voroda.con
                com5.Transaction = tr
                com5.CommandText = " update factor_b_kharid1 set sh_sanad=@sh_sanad where code_f_b=@code_f_b and salmali=@salmali"
                com5.CommandType = CommandType.Text

                ' sh_sanad receives the grid cell's raw text, while TextBox9 later gets its Val
                ' form.
                com5.Parameters.AddWithValue("@sh_sanad", Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)
                com5.Parameters.AddWithValue("@code_f_b", Form_factor_b_kharid_A.TextBox1.Text)
                com5.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                com5.ExecuteNonQuery()
                ' The commit is reached only after every insert and the header update have
                ' succeeded.
                tr.Commit()
                Catch ex As Exception
                    ' Rollback undoes every sanad2 row from this call. Exit Sub then skips the
                    ' TextBox9 update, so the invoice form keeps its previous voucher number.
                    tr.Rollback()
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' This runs only after a successful commit and shows the linked voucher's number
                ' on the invoice form.
                Form_factor_b_kharid_A.TextBox9.Text = Val(Me.DataGridView2.CurrentRow.Cells(0).Value.ToString)

            Else
                ' The dates do not match: no transaction was opened and no row was written.
                Pmsgbox.ShowMessage(1, "تاریخ فاکتور با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, vbApplicationModal)
            End If
            ' This drops the reference to the fetched lookup tables, which are read fresh on every
            ' call.
            ds = Nothing
        End If
    End Sub

End Class
