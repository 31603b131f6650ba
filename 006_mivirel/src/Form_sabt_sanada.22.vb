' Records returned company cheques as accounting entries. For the voucher selected in
' DataGridView2, each row ticked in column 7 of Form_chek_sherkat_a.DataGridView1 produces a debit
' article, a matching credit article, a row in chek_bargashty_shercat and a delete from
' chek_vosolnashode_shercat. Starting row numbers are read first, before the transaction, from the
' current maxima of sanad2 and chek_bargashty_shercat, and the account suffix comes from pish_farz
' row 6. All writes share one transaction on Form_voroda.con, so either every ticked cheque is
' posted or none is.
Imports System.Math
Imports System.Data.SqlClient

Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports Microsoft.Office.Interop


Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts the ticked cheques against the voucher whose number is in column 0 of DataGridView2's
    ''' current row, and does nothing when that grid has no rows. A failure during the writes rolls
    ''' everything back, shows the message and leaves the cheque form as it was.
    ''' </summary>
    Private Sub sabt_chek_shercat_bargasht1()
        Try


        Catch ex As Exception

        End Try

        Dim n_daryaft, n_pardakht As Integer
        If DataGridView2.Rows.Count > 0 Then
            Dim da2 As New SqlDataAdapter
            Dim dsA2 As New DataSet
            da2.SelectCommand = New SqlCommand
            da2.SelectCommand.Connection = Form_voroda.con
            ' One @salmali parameter serves all three lookups below, because only CommandText
            ' changes between the Fill calls. It takes codesalmali, while the inserted rows take
            ' their year from Form_main.TextBox5.
            da2.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))

            ' The voucher number passes through Val before being concatenated, so only its numeric
            ' value reaches the query. Its max(r) is the voucher's last article row, and both
            ' article loops number from it.
            da2.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da2.SelectCommand.CommandType = CommandType.Text
            da2.Fill(dsA2, "sanad2")

            da2.SelectCommand.CommandText = "SELECT max(r) FROM  chek_bargashty_shercat  where   salmali=@salmali"
            da2.SelectCommand.CommandType = CommandType.Text
            ' Stored under the table name chek_vosoly_moshtary1, which is the name the third loop
            ' reads it back by.
            da2.Fill(dsA2, "chek_vosoly_moshtary1")

            ' Only the first row of this result is used, as the suffix appended to account 301 in
            ' the debit articles.
            da2.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" & 6 & "  and   salmali=@salmali"
            da2.SelectCommand.CommandType = CommandType.Text
            da2.Fill(dsA2, "pish_farz1")
            Dim i4, i5 As Integer
            n_daryaft = 0 : n_pardakht = 0
            ' BeginTransaction needs the shared connection to be open already. Each command below
            ' joins the transaction through its Transaction property.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            For i4 = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1  'qabz chek haye vosoli
                ' Only rows whose column 7 equals "true" are posted. Row numbers come from the
                ' grid index, not from a count of posted rows, so unticked rows leave gaps in r.
                If Form_chek_sherkat_a.DataGridView1.Rows(i4).Cells(7).Value = "true" Then
                    Dim cmd1 As New SqlCommand
                    cmd1.Connection = Form_voroda.con
                    cmd1.Transaction = tr
                    cmd1.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    cmd1.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd1.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd1.Parameters.AddWithValue("@r", Val(dsA2.Tables("sanad2").Rows(0).Item(0).ToString) + i4 + 1)
                    ' The debit account is 301 followed by the pish_farz code. For example, code2
                    ' "005" gives code_hasab "301005", while code and code2 hold the two parts
                    ' separately.
                    cmd1.Parameters.AddWithValue("@code_hasab", "301" & Trim(dsA2.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cmd1.Parameters.AddWithValue("@code", 301)
                    cmd1.Parameters.AddWithValue("@code2", Trim(dsA2.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cmd1.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_sherkat_a.DataGridView1.Rows(i4).Cells(2).Value.ToString)
                    ' Column 1 holds the cheque amount. This block puts it on the debit side, and
                    ' the second block puts the same amount on the credit side, so each ticked
                    ' cheque yields a balanced pair.
                    cmd1.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_sherkat_a.DataGridView1.Rows(i4).Cells(1).Value.ToString))
                    cmd1.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd1.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i4).Cells(2).Value.ToString))
                    cmd1.Parameters.AddWithValue("@noe_atf", "برگشت چک-خ")
                    cmd1.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i4).Cells(12).Value.ToString))
                    ' Each insert runs as soon as it is built, inside one transaction. If a later
                    ' statement fails, the rows already written are rolled back.
                    cmd1.ExecuteNonQuery()
                End If
            Next
            For i5 = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1  'dafatar sanad
                If Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(7).Value = "true" Then
                    Dim cmd2 As New SqlCommand
                    cmd2.Connection = Form_voroda.con
                    cmd2.Transaction = tr
                    cmd2.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    cmd2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd2.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    ' After the first loop ends, i4 holds the grid's row count, so this block is
                    ' numbered after the first one. With max(r)=10 and 3 grid rows, the first loop
                    ' uses r 11 to 13 and this loop uses 14, 15 and 16.
                    cmd2.Parameters.AddWithValue("@r", Val(dsA2.Tables("sanad2").Rows(0).Item(0).ToString) + i4 + i5 + 1)
                    cmd2.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(8).Value.ToString))
                    ' Column 8 holds the full account code and is split the same way as the debit
                    ' side. For "201007", code is "201" and code2 is "007".
                    cmd2.Parameters.AddWithValue("@code", Mid((Trim(Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(8).Value.ToString)), 1, 3))
                    cmd2.Parameters.AddWithValue("@code2", Mid((Trim(Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(8).Value.ToString)), 4))
                    cmd2.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" & Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(2).Value.ToString)
                    cmd2.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd2.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(1).Value.ToString))
                    cmd2.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(2).Value.ToString))
                    cmd2.Parameters.AddWithValue("@noe_atf", "برگشت چک-خ")
                    cmd2.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i5).Cells(12).Value.ToString))
                    cmd2.ExecuteNonQuery()
                End If
            Next
            For i8 = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1  'dafatar chek haye vosoli
                If Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(7).Value = "true" Then
                    'برای چک جاری
                    Dim cmd3 As New SqlCommand
                    cmd3.Connection = Form_voroda.con
                    cmd3.Transaction = tr
                    cmd3.CommandText = "insert into chek_bargashty_shercat (salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,sanad_bargasht,code_chek,code_k_b,code_m_b)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@sanad_bargasht,@code_chek,@code_k_b,@code_m_b)"
                    cmd3.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' Numbered from the chek_bargashty_shercat maximum plus the grid index alone,
                    ' independently of the sanad2 numbering.
                    cmd3.Parameters.AddWithValue("@r", Val(Val(dsA2.Tables("chek_vosoly_moshtary1").Rows(0).Item(0).ToString)) + i8 + 1)
                    cmd3.Parameters.AddWithValue("@mablag", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(1).Value.ToString))
                    cmd3.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(2).Value.ToString))
                    cmd3.Parameters.AddWithValue("@date_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(3).Value.ToString))
                    cmd3.Parameters.AddWithValue("@date_pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(4).Value.ToString))
                    cmd3.Parameters.AddWithValue("@code_bank", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(5).Value.ToString))
                    cmd3.Parameters.AddWithValue("@name_bank", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(6).Value.ToString))
                    cmd3.Parameters.AddWithValue("@code_daryaft", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(8).Value.ToString))
                    cmd3.Parameters.AddWithValue("@name_daryaft", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(9).Value.ToString))
                    cmd3.Parameters.AddWithValue("@pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(10).Value.ToString))
                    cmd3.Parameters.AddWithValue("@sanad_pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(11).Value.ToString))
                    ' Links the returned-cheque row to the voucher number under which its articles
                    ' were just inserted.
                    cmd3.Parameters.AddWithValue("@sanad_bargasht", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd3.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(12).Value.ToString))
                    cmd3.Parameters.AddWithValue("@code_k_b", 103)
                    ' code_m_b is the bank code after its first three characters, passed through
                    ' Val. For "103012" this gives 12, while code_k_b is always 103.
                    cmd3.Parameters.AddWithValue("@code_m_b", Val(Mid((Trim(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(5).Value.ToString)), 4)))
                    cmd3.ExecuteNonQuery()

                    Dim cmd4 As New SqlCommand
                    cmd4.Connection = Form_voroda.con
                    cmd4.Transaction = tr
                    ' The cheque is removed by its code_chek, which is written as a quoted
                    ' literal. Because this delete runs in the same transaction as the inserts,
                    ' the cheque leaves this table only if its returned-cheque row is also
                    ' written.
                    cmd4.CommandText = " delete from chek_vosolnashode_shercat where code_chek='" & Val(Form_chek_sherkat_a.DataGridView1.Rows(i8).Cells(12).Value.ToString) & "' and salmali=@salmali"
                    cmd4.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    cmd4.CommandType = CommandType.Text
                    cmd4.ExecuteNonQuery()
                End If
            Next
                ' Commit is reached only after all three loops finish without an exception.
                tr.Commit()
            Catch ex As Exception
                ' After the rollback the method exits, so the reset of the cheque form below is
                ' skipped and the ticks remain for another attempt.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            dsA2 = Nothing
            Form_chek_sherkat_a.TextBox13.Clear()
            ' Reached only after a commit. TextBox13 on the cheque form is cleared and set back to
            ' 1.
            Form_chek_sherkat_a.TextBox13.Text = 1
        End If
    End Sub


End Class
