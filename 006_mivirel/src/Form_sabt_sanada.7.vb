' Posts a payment into an existing accounting document. sabt7 reads the document selected in
' DataGridView2, the payment shown in Form_pardakhta and some setup rows. It then appends sanad2
' rows and stores the document code on the payment's pardakht1 row. The work runs in three stages:
' a batch of SELECTs into one DataSet, a date check against the sanad1 header, and one transaction
' that holds every insert plus the pardakht1 update. The flag in the first sabt_asnad row chooses
' the layout. One layout takes its amounts from Form_pardakhta text boxes; the other writes one
' row per positive mab_chek value in pardakht2 and pardakht3. All commands share Form_voroda.con,
' which must already be open for BeginTransaction to succeed.
Imports DevComponents.DotNetBar
Imports System.Drawing.Image
Imports System
Imports Janus.Windows.GridEX


Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Every sanad2 row written here shares the same salmali (Form_main.TextBox5), code_s (the
    ''' grid's current row), sharh_artical (TextBox13), sh_atf (TextBox1) and a fixed Persian label
    ''' in noe_atf. Only r, the account codes and the amounts differ from row to row.
    ''' </summary>
    Private Sub sabt7()

        ' With an empty grid nothing is read or written. Otherwise DataGridView2.CurrentRow must
        ' be set, because its first cell supplies the document code.
        If DataGridView2.Rows.Count > 0 Then
            ' One adapter and one command are reused for all the reads below, and only CommandText
            ' changes. The three parameters added next therefore stay attached to every query,
            ' including queries that don't reference them.
            Dim da As New SqlClient.SqlDataAdapter
            Dim ds2 As New DataSet
            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            ' The reads match code_s as trimmed text, while the inserts below pass Val of the same
            ' cell as a number.
            da.SelectCommand.Parameters.AddWithValue("@code_s", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            da.SelectCommand.Parameters.AddWithValue("@code_p", Form_pardakhta.TextBox1.Text)
            ' max(r) comes back NULL when the document has no rows yet. Val("") then gives 0, so
            ' the first inserted row gets r = 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "sanad2")
            ' At least one sanad1 row must come back, because Rows(0) is read at the date check,
            ' which sits outside the Try.
            da.SelectCommand.CommandText = "SELECT date FROM  sanad1  where code_s=@code_s and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "sanad1")
            ' All columns are loaded, but only column 3 of row 0 is used later, as the layout
            ' flag.
            da.SelectCommand.CommandText = "SELECT * FROM sabt_asnad "
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "sabt_asnad")
            ' The number 301 is spliced into the SQL as a literal. The returned code2 is paired
            ' with account code 301 in the inserts.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 301 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "pish_farz1")
            ' The pish_farz row with r = 2 supplies the code2 that is paired with account code
            ' 104.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=2  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "pish_farz5")
            ' Each positive mab_chek value here produces two rows in the second layout: one
            ' mablag_bad row and one mablag_bas row against account 301.
            da.SelectCommand.CommandText = "SELECT mab_chek FROM pardakht2 where code_p=@code_p and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "pardakht2")
            ' Each positive mab_chek value here produces two rows in the second layout: one
            ' mablag_bad row and one mablag_bas row against account 104.
            da.SelectCommand.CommandText = "SELECT mab_chek FROM pardakht3 where code_p=@code_p and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds2, "pardakht3")
            ' The dates are compared as trimmed strings, so both values must be formatted
            ' identically to match. On a mismatch nothing is written.
            If Trim(ds2.Tables("sanad1").Rows(0).Item(0).ToString) = Trim(Form_pardakhta.TextBox2.Text) Then
                ' Each command below sets its Transaction to tr, so an exception anywhere in the
                ' Try undoes every earlier insert.
                Dim tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
                Try
                ' The flag is compared with the text "True", which is what ToString yields for a
                ' true boolean column value. Any other value, including an empty one, selects the
                ' second layout.
                If Trim(ds2.Tables("sabt_asnad").Rows(0).Item(3).ToString) = "True" Then
                    Dim cmd2 As New SqlClient.SqlCommand
                    cmd2.Connection = Form_voroda.con
                    cmd2.Transaction = tr
                    ' The opening row puts the TextBox4 amount in mablag_bad at r = max+1. Its
                    ' code_hasab is the trimmed TextBox9 and TextBox7 values joined together.
                    cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                    cmd2.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                    cmd2.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd2.Parameters.AddWithValue("@r", Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                    cmd2.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                    cmd2.Parameters.AddWithValue("@code", Trim(Form_pardakhta.TextBox9.Text))
                    cmd2.Parameters.AddWithValue("@code2", Trim(Form_pardakhta.TextBox7.Text))
                    cmd2.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                    ' Thousands separators are stripped before Val, so "1,250,000" becomes 1250000
                    ' and an empty box becomes 0.
                    cmd2.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_pardakhta.TextBox4.Text, ",", "")))
                    cmd2.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd2.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                    cmd2.Parameters.AddWithValue("@noe_atf", "پرداخت")

                    cmd2.ExecuteNonQuery()

                    ' Each optional row below is written only when its box is non-blank, and it
                    ' puts that box's amount in mablag_bas.
                    If Trim(Form_pardakhta.TextBox12.Text) <> "" Then
                        Dim cmd6 As New SqlClient.SqlCommand
                        cmd6.Connection = Form_voroda.con
                        cmd6.Transaction = tr
                        cmd6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd6.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                        cmd6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' The r offsets in this layout are fixed at +1 to +4, so a skipped
                        ' optional row leaves its number unused. Example with max 7, TextBox12
                        ' blank and TextBox17 filled: rows 8 and 10 are written.
                        cmd6.Parameters.AddWithValue("@r", Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 2)
                        cmd6.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox11.Text) & Trim(Form_pardakhta.TextBox8.Text)))
                        cmd6.Parameters.AddWithValue("@code", Trim(Form_pardakhta.TextBox11.Text))
                        cmd6.Parameters.AddWithValue("@code2", Trim(Form_pardakhta.TextBox8.Text))
                        cmd6.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                        cmd6.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_pardakhta.TextBox12.Text, ",", "")))
                        cmd6.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                        cmd6.Parameters.AddWithValue("@noe_atf", "پرداخت")

                        cmd6.ExecuteNonQuery()
                    End If

                    ' A TextBox17 amount goes to account 301, using the code2 read from pish_farz
                    ' for 301.
                    If Trim(Form_pardakhta.TextBox17.Text) <> "" Then
                        Dim cmd4 As New SqlClient.SqlCommand
                        cmd4.Connection = Form_voroda.con
                        cmd4.Transaction = tr
                        cmd4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd4.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                        cmd4.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd4.Parameters.AddWithValue("@r", Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 3)
                        ' If pish_farz1 returned no row, Rows(0) throws here and the Catch rolls
                        ' the whole transaction back.
                        cmd4.Parameters.AddWithValue("@code_hasab", Trim("301" & Trim(ds2.Tables("pish_farz1").Rows(0).Item(0))))
                        cmd4.Parameters.AddWithValue("@code", 301)
                        cmd4.Parameters.AddWithValue("@code2", Trim(ds2.Tables("pish_farz1").Rows(0).Item(0)))
                        cmd4.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                        cmd4.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd4.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_pardakhta.TextBox17.Text, ",", "")))
                        cmd4.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                        cmd4.Parameters.AddWithValue("@noe_atf", "پرداخت")
                        cmd4.ExecuteNonQuery()
                    End If

                    ' A TextBox5 amount goes to account 104, using the code2 from the pish_farz
                    ' row with r = 2.
                    If Trim(Form_pardakhta.TextBox5.Text) <> "" Then
                        Dim cmd4 As New SqlClient.SqlCommand
                        cmd4.Connection = Form_voroda.con
                        cmd4.Transaction = tr
                        cmd4.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd4.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                        cmd4.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd4.Parameters.AddWithValue("@r", Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 4)
                        cmd4.Parameters.AddWithValue("@code_hasab", Trim("104" & Trim(ds2.Tables("pish_farz5").Rows(0).Item(0))))
                        cmd4.Parameters.AddWithValue("@code", 104)
                        cmd4.Parameters.AddWithValue("@code2", Trim(ds2.Tables("pish_farz5").Rows(0).Item(0)))
                        cmd4.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                        cmd4.Parameters.AddWithValue("@mablag_bad", 0)
                        cmd4.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_pardakhta.TextBox5.Text, ",", "")))
                        cmd4.Parameters.AddWithValue("@sh_atf", Form_pardakhta.TextBox1.Text)
                        cmd4.Parameters.AddWithValue("@noe_atf", "پرداخت")
                        cmd4.ExecuteNonQuery()
                    End If
                Else
                    '''''''''''''''''''if model false''''''''''''
                    If Trim(Form_pardakhta.TextBox12.Text) <> "" Then
                        ' In this layout TextBox12 is posted twice. First it goes to mablag_bad of
                        ' the TextBox9/TextBox7 account at r = max+1, and later to mablag_bas of
                        ' the TextBox11/TextBox8 account.
                        Dim cmd6 As New SqlClient.SqlCommand
                        cmd6.Connection = Form_voroda.con
                        cmd6.Transaction = tr
                        cmd6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd6.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                        cmd6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        cmd6.Parameters.AddWithValue("@r", Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 1)
                        cmd6.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                        cmd6.Parameters.AddWithValue("@code", Trim(Form_pardakhta.TextBox9.Text))
                        cmd6.Parameters.AddWithValue("@code2", Trim(Form_pardakhta.TextBox7.Text))
                        cmd6.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                        cmd6.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_pardakhta.TextBox12.Text, ",", "")))
                        cmd6.Parameters.AddWithValue("@mablag_bas", 0)
                        cmd6.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                        cmd6.Parameters.AddWithValue("@noe_atf", "پرداخت")

                        cmd6.ExecuteNonQuery()
                    End If
                    ' The counters are declared outside the loops because later r formulas read
                    ' them after their loops end. After a completed For loop in VB, the variable
                    ' equals the table's row count, and it stays 0 for an empty table.
                    Dim i As Integer = "0", ij As Integer = "0", ik As Integer = "0", i2 As Integer = "0"
                    For ij = 0 To ds2.Tables("pardakht2").Rows.Count - 1
                        Dim cmd3 As New SqlClient.SqlCommand
                        ' Rows whose mab_chek is not positive are skipped, but ij still advances,
                        ' so their r numbers stay unused.
                        If Val(ds2.Tables("pardakht2").Rows(ij).Item(0).ToString) > 0 Then
                            cmd3.Connection = Form_voroda.con
                            cmd3.Transaction = tr
                            cmd3.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd3.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                            cmd3.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' Example with max 10, one pardakht2 row and one pardakht3 row: the
                            ' first debit row gets r = 11 and this row gets 10+2+0 = 12.
                            cmd3.Parameters.AddWithValue("@r", Val(Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 2 + ij))
                            cmd3.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                            cmd3.Parameters.AddWithValue("@code", Trim(Form_pardakhta.TextBox9.Text))
                            cmd3.Parameters.AddWithValue("@code2", Trim(Form_pardakhta.TextBox7.Text))
                            cmd3.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                            ' The amount is passed as trimmed text rather than as a Val number, so
                            ' SQL Server converts it to the column type.
                            cmd3.Parameters.AddWithValue("@mablag_bad", Trim(ds2.Tables("pardakht2").Rows(ij).Item(0).ToString))
                            cmd3.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd3.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                            cmd3.Parameters.AddWithValue("@noe_atf", "پرداخت")

                            cmd3.ExecuteNonQuery()
                        End If
                    Next
                    For i = 0 To ds2.Tables("pardakht3").Rows.Count - 1
                        Dim cmd7 As New SqlClient.SqlCommand
                        If Val(ds2.Tables("pardakht3").Rows(i).Item(0).ToString) > 0 Then
                            cmd7.Connection = Form_voroda.con
                            cmd7.Transaction = tr
                            cmd7.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd7.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                            cmd7.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' By now ij holds the pardakht2 row count. Continuing the example, ij
                            ' = 1 and i = 0 give r = 10+3+1+0 = 14.
                            cmd7.Parameters.AddWithValue("@r", Val(Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 3 + ij + i))
                            cmd7.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox9.Text) & Trim(Form_pardakhta.TextBox7.Text)))
                            cmd7.Parameters.AddWithValue("@code", Trim(Form_pardakhta.TextBox9.Text))
                            cmd7.Parameters.AddWithValue("@code2", Trim(Form_pardakhta.TextBox7.Text))
                            cmd7.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                            cmd7.Parameters.AddWithValue("@mablag_bad", Trim(ds2.Tables("pardakht3").Rows(i).Item(0).ToString))
                            cmd7.Parameters.AddWithValue("@mablag_bas", 0)
                            cmd7.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                            cmd7.Parameters.AddWithValue("@noe_atf", "پرداخت")

                            cmd7.ExecuteNonQuery()
                        End If
                    Next

                    If Trim(Form_pardakhta.TextBox12.Text) <> "" Then
                        Dim cmd6 As New SqlClient.SqlCommand
                        cmd6.Connection = Form_voroda.con
                        cmd6.Transaction = tr
                        cmd6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                        cmd6.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                        cmd6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                        ' After both loops, i and ij hold the two row counts. In the example this
                        ' gives r = 10+4+1+1 = 16.
                        cmd6.Parameters.AddWithValue("@r", Val(Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 4 + i + ij))
                        cmd6.Parameters.AddWithValue("@code_hasab", Trim(Trim(Form_pardakhta.TextBox11.Text) & Trim(Form_pardakhta.TextBox8.Text)))
                        cmd6.Parameters.AddWithValue("@code", Trim(Form_pardakhta.TextBox11.Text))
                        cmd6.Parameters.AddWithValue("@code2", Trim(Form_pardakhta.TextBox8.Text))
                        cmd6.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                        cmd6.Parameters.AddWithValue("@mablag_bad", 0)
                        ' This mablag_bas value goes through Trim instead of Val, so it is sent as
                        ' text with the commas already removed.
                        cmd6.Parameters.AddWithValue("@mablag_bas", Trim(Replace(Form_pardakhta.TextBox12.Text, ",", "")))
                        cmd6.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                        cmd6.Parameters.AddWithValue("@noe_atf", "پرداخت")

                        cmd6.ExecuteNonQuery()
                    End If

                    ' The pardakht2 amounts are written a second time, now as mablag_bas against
                    ' account 301.
                    For ik = 0 To ds2.Tables("pardakht2").Rows.Count - 1
                        Dim cmd5 As New SqlClient.SqlCommand
                        If Val(ds2.Tables("pardakht2").Rows(ik).Item(0).ToString) > 0 Then
                            cmd5.Connection = Form_voroda.con
                            cmd5.Transaction = tr
                            cmd5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cmd5.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                            cmd5.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' Continuing the example, the first row of this loop gets r =
                            ' 10+5+1+1+0 = 17.
                            cmd5.Parameters.AddWithValue("@r", Val(Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 5 + i + ij + ik))
                            cmd5.Parameters.AddWithValue("@code_hasab", Trim("301" & Trim(ds2.Tables("pish_farz1").Rows(0).Item(0))))
                            cmd5.Parameters.AddWithValue("@code", 301)
                            cmd5.Parameters.AddWithValue("@code2", Trim(ds2.Tables("pish_farz1").Rows(0).Item(0)))
                            cmd5.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                            cmd5.Parameters.AddWithValue("@mablag_bad", 0)
                            cmd5.Parameters.AddWithValue("@mablag_bas", Val(ds2.Tables("pardakht2").Rows(ik).Item(0).ToString))
                            cmd5.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                            cmd5.Parameters.AddWithValue("@noe_atf", "پرداخت")

                            cmd5.ExecuteNonQuery()
                        End If
                    Next

                    ' The pardakht3 amounts are written a second time, now as mablag_bas against
                    ' account 104.
                    For i2 = 0 To ds2.Tables("pardakht3").Rows.Count - 1
                        Dim cm7 As New SqlClient.SqlCommand
                        If Val(ds2.Tables("pardakht3").Rows(i2).Item(0).ToString) > 0 Then
                            cm7.Connection = Form_voroda.con
                            cm7.Transaction = tr
                            cm7.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                            cm7.Parameters.AddWithValue("@salmali", (Form_main.TextBox5.Text))
                            cm7.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                            ' Trim turns the sum into text. In the example, ik has reached 1, so r
                            ' = 10+6+1+1+1+0 = 19.
                            cm7.Parameters.AddWithValue("@r", Trim(Val(ds2.Tables("sanad2").Rows(0).Item(0).ToString) + 6 + i + ij + ik + i2))
                            cm7.Parameters.AddWithValue("@code_hasab", Trim("104" & Trim(ds2.Tables("pish_farz5").Rows(0).Item(0))))
                            cm7.Parameters.AddWithValue("@code", 104)
                            cm7.Parameters.AddWithValue("@code2", Trim(ds2.Tables("pish_farz5").Rows(0).Item(0)))
                            cm7.Parameters.AddWithValue("@sharh_artical", (Form_pardakhta.TextBox13.Text))
                            cm7.Parameters.AddWithValue("@mablag_bad", 0)
                            cm7.Parameters.AddWithValue("@mablag_bas", Val(ds2.Tables("pardakht3").Rows(i2).Item(0).ToString))
                            cm7.Parameters.AddWithValue("@sh_atf", (Form_pardakhta.TextBox1.Text))
                            cm7.Parameters.AddWithValue("@noe_atf", "پرداخت")

                            cm7.ExecuteNonQuery()
                        End If
                    Next
                End If
                ' This update runs after either layout, inside the same transaction. It stores the
                ' document code in pardakht1.sanad for the payment.
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.Transaction = tr
                cmd.CommandText = " update pardakht1 set sanad=@sanad where code_p=@code_p and salmali=@salmali"
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@sanad", (DataGridView2.CurrentRow.Cells(0).Value.ToString))
                cmd.Parameters.AddWithValue("@code_p", Trim(Form_pardakhta.TextBox1.Text))
                ' The year here comes from codesalmali, as in the reads, while the inserts take
                ' theirs from Form_main.TextBox5.
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                cmd.ExecuteNonQuery()
                ' Commit is reached only when every insert and the update have succeeded.
                tr.Commit()
                Catch ex As Exception
                    ' Any exception rolls everything back and shows its message. Exit Sub also
                    ' skips the TextBox10 update below.
                    tr.Rollback()
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' After a successful commit, the posted document code is copied back into
                ' Form_pardakhta.TextBox10.
                Form_pardakhta.TextBox10.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)


            Else
                ' This branch shows the date-mismatch error. No transaction has been opened at
                ' this point.
                Pmsgbox.ShowMessage(1, "تاریخ  فرم با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            ' The DataSet reference is dropped on both the success path and the date-mismatch
            ' path.
            ds2 = Nothing
        End If
    End Sub
End Class
