' Posts an internal expense transfer as two balancing articles of the accounting voucher selected
' in DataGridView2. sabt5 first reads three things: the voucher's highest article number, the
' voucher's date and a default sub-code for account 701. It then checks that the voucher date
' matches the date on Form_havala_masraf_dakhalia. When they match, it inserts a debit article and
' a matching credit article and stamps the voucher number onto the transfer record. All three
' writes run in one transaction on the shared connection Form_voroda.con, after which the voucher
' number is copied back to the transfer form.
Imports System.Data.SqlClient

Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub sabt5()
        ' Nothing happens when the grid is empty; the first cell of the selected row is read as
        ' the voucher number code_s throughout.
        If DataGridView2.Rows.Count > 0 Then
            Dim adp_number As New SqlDataAdapter
            Dim ds_number As New DataSet
            adp_number.SelectCommand = New SqlCommand
            adp_number.SelectCommand.Connection = Form_voroda.con
            ' The same @salmali parameter serves all three SELECTs below, with a null codesalmali
            ' sent as an empty string.
            adp_number.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            ' max(r) is the last article number of the voucher; it is NULL when the voucher has no
            ' articles, which Val later turns into 0.
            adp_number.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()) & " and " & " salmali=@salmali"
            adp_number.SelectCommand.CommandType = CommandType.Text
            adp_number.Fill(ds_number, "sanad2")
            adp_number.SelectCommand.CommandText = "SELECT date FROM  sanad1  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()) & " and " & " salmali=@salmali"
            adp_number.SelectCommand.CommandType = CommandType.Text
            adp_number.Fill(ds_number, "sanad1")
            ' Looks up the default sub-code paired with account 701; it becomes the counter
            ' account of the credit article.
            adp_number.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where code1=" & 701 & "  and  " & " salmali=@salmali"
            adp_number.SelectCommand.CommandType = CommandType.Text
            adp_number.Fill(ds_number, "pish_farz1")
            ' Both dates are trimmed and compared as text, so they must be written identically to
            ' match.
            If Trim(ds_number.Tables("sanad1").Rows(0).Item(0).ToString()) = Trim(Form_havala_masraf_dakhalia.TextBox2.Text) Then
                Dim cmd5 As New SqlCommand
                cmd5.Connection = Form_voroda.con
                cmd5.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                cmd5.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd5.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
                ' The debit article is numbered after the last one: with max(r)=4 it gets r=5, and
                ' with no articles it gets 1.
                cmd5.Parameters.AddWithValue("@r", Val(ds_number.Tables("sanad2").Rows(0).Item(0).ToString()) + 1)
                cmd5.Parameters.AddWithValue("@code_hasab", Val(Trim(Form_havala_masraf_dakhalia.TextBox6.Text)))
                ' The account code in TextBox6 is split: its first three characters give code and
                ' the rest give code2, so 701123 gives code 701 and code2 123.
                cmd5.Parameters.AddWithValue("@code", Val(Mid(Trim(Form_havala_masraf_dakhalia.TextBox6.Text), 1, 3)))
                cmd5.Parameters.AddWithValue("@code2", Val(Mid(Trim(Form_havala_masraf_dakhalia.TextBox6.Text), 4)))
                cmd5.Parameters.AddWithValue("@sharh_artical", Form_havala_masraf_dakhalia.TextBox3.Text)
                ' Thousands separators are stripped before Val, so 1,250,000 becomes 1250000.
                cmd5.Parameters.AddWithValue("@mablag_bad", Val(Replace(Form_havala_masraf_dakhalia.TextBox4.Text, ",", "")))
                cmd5.Parameters.AddWithValue("@mablag_bas", 0)
                cmd5.Parameters.AddWithValue("@sh_atf", Form_havala_masraf_dakhalia.TextBox1.Text)
                cmd5.Parameters.AddWithValue("@noe_atf", "ح.م.د")

                ' Both inserts and the update share one transaction so the voucher never holds
                ' only one side of the entry.
                Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
                cmd5.Transaction = tr
                Try
                cmd5.ExecuteNonQuery()

                Dim cmd6 As New SqlCommand
                cmd6.Connection = Form_voroda.con
                cmd6.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf)"
                cmd6.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                cmd6.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
                ' The credit article takes the next number (max+2) and puts the same amount in
                ' mablag_bas, balancing the debit.
                cmd6.Parameters.AddWithValue("@r", Val(ds_number.Tables("sanad2").Rows(0).Item(0).ToString()) + 2)
                ' The full account code is built by joining 701 and the pish_farz sub-code as text
                ' before Val, so 701 and 5 give 7015.
                cmd6.Parameters.AddWithValue("@code_hasab", Val("701" & ds_number.Tables("pish_farz1").Rows(0).Item(0).ToString()))
                cmd6.Parameters.AddWithValue("@code", 701)
                cmd6.Parameters.AddWithValue("@code2", Val(ds_number.Tables("pish_farz1").Rows(0).Item(0).ToString()))
                cmd6.Parameters.AddWithValue("@sharh_artical", Form_havala_masraf_dakhalia.TextBox3.Text)
                cmd6.Parameters.AddWithValue("@mablag_bad", 0)
                cmd6.Parameters.AddWithValue("@mablag_bas", Val(Replace(Form_havala_masraf_dakhalia.TextBox4.Text, ",", "")))
                cmd6.Parameters.AddWithValue("@sh_atf", Form_havala_masraf_dakhalia.TextBox1.Text)
                cmd6.Parameters.AddWithValue("@noe_atf", "ح.م.د")

                cmd6.Transaction = tr
                cmd6.ExecuteNonQuery()
                Dim cmd8 As New SqlCommand
                cmd8.Connection = Form_voroda.con
                ' Links the transfer record, identified by the number in TextBox1, to the chosen
                ' voucher.
                cmd8.CommandText = " update havala_masraf_dakhali1 set sanad=@sanad where code_h='" & Val(Form_havala_masraf_dakhalia.TextBox1.Text) & "' and salmali=@salmali"
                cmd8.CommandType = CommandType.Text
                cmd8.Parameters.AddWithValue("@sanad", DataGridView2.CurrentRow.Cells(0).Value.ToString())
                cmd8.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                cmd8.Transaction = tr
                cmd8.ExecuteNonQuery()
                tr.Commit()
                Catch ex As Exception
                    ' Any failure undoes every insert and update made in the transaction and
                    ' returns before the form is touched.
                    tr.Rollback()
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
                ' Reached only after a commit; shows the voucher number on the transfer form.
                Form_havala_masraf_dakhalia.TextBox9.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString())
            Else
                ' On a date mismatch nothing is written to the database.
                Pmsgbox.ShowMessage(1, "تاریخ فاکتور با تاریخ سند برابر نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            End If

            ds_number = Nothing

        End If
    End Sub

End Class
