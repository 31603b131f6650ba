' Posts returned customer cheques against the document selected in this form. For each row of
' Form_chek_moshtary_a.DataGridView2 whose column 7 equals "true", the method writes a debit and a
' credit article into sanad2, copies the cheque into chek_bargashty and deletes it from
' chek_nazde_bank. Row numbers for both tables are read as current maxima before the transaction
' starts, then extended by loop counters. The method relies on DataGridView2.CurrentRow naming the
' target document and on pish_farz holding a row with r = 3. All writes share one transaction on
' Form_voroda.con, which must already be open, and any exception rolls everything back and shows
' the error text.
Imports mivirel.modPublic
Imports mivirel.modPublic.mohasebat
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports mivirel.Form_gozaresh_anbar
Imports System.Environment
Imports System.Drawing.Printing
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    Private Sub sabt_chek_moshtary_bargasht_nazdebank()
        Try

        Catch ex As Exception
        End Try
        ' Column 0 of this form's current row supplies the document number, used as code_s in
        ' every sanad2 row and as sanad_bargasht in chek_bargashty. With an empty grid nothing is
        ' read or written.
        If DataGridView2.Rows.Count > 0 Then 'sanad sazie chek moshtary
            Dim adp As New SqlClient.SqlDataAdapter
            ' One adapter fills this DataSet with three named result tables, which the loops below
            ' read by name.
            Dim dt As New DataSet
            adp.SelectCommand = New SqlClient.SqlCommand
            adp.SelectCommand.Connection = Form_voroda.con
            ' max(r) always returns one row, even when no articles exist. A NULL maximum becomes 0
            ' through Val later, so numbering then starts at 1.
            adp.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali"
            adp.SelectCommand.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
            adp.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            adp.SelectCommand.CommandType = CommandType.Text
            adp.Fill(dt, "sanad2")

            'moshtarian
            adp.SelectCommand.CommandText = "SELECT max(r) FROM  chek_bargashty  where   salmali=@salmali"
            adp.SelectCommand.CommandType = CommandType.Text
            ' The result is stored under the name chek_vosoly_moshtary1, and the third loop reads
            ' that name to number chek_bargashty rows. The @code_s parameter stays attached to the
            ' command but this query does not use it.
            adp.Fill(dt, "chek_vosoly_moshtary1")
            'pish_farz
            adp.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" + (3).ToString + "  and   salmali=@salmali"
            adp.SelectCommand.CommandType = CommandType.Text
            ' code2 of pish_farz row r = 3 becomes the counter account of every credit article. If
            ' no such row exists, Rows(0) throws in the second loop and the transaction is rolled
            ' back.
            adp.Fill(dt, "pish_farz1")

            ' b is declared outside its loop because the second loop reads it after the first loop
            ' ends, when it equals the grid's row count.
            Dim b As Integer = 0
            Dim c As Integer = 0
            ' Every command below sets Transaction to tr. SqlClient refuses to run a command on a
            ' connection with a pending local transaction unless the command is enlisted this way.
            Dim tr As SqlClient.SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            'SANAD
            For b = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1
                ' Only rows whose column 7 equals "true" are posted. Unchecked rows still advance
                ' b, which leaves gaps in r.
                If Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(7).Value = "true" Then
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tr
                    cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
                    ' Debit articles take r = max + b + 1. For example, a max of 10 with three
                    ' grid rows gives 11, 12 and 13.
                    cmd.Parameters.AddWithValue("@r", Val(dt.Tables("sanad2").Rows(0).Item(0).ToString) + b + 1)
                    cmd.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(8).Value.ToString))
                    ' Column 8 holds the full account. Its first three characters become code and
                    ' the rest become code2, so "104123" splits into "104" and "123".
                    cmd.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(8).Value.ToString), 1, 3))
                    cmd.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(8).Value.ToString), 4))

                    cmd.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" + Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(2).Value.ToString)
                    ' The cheque amount from column 1 goes to the debit side, and mablag_bas stays
                    ' zero.
                    cmd.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(1).Value.ToString))
                    cmd.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(2).Value.ToString))
                    cmd.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                    cmd.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView2.Rows(b).Cells(15).Value.ToString))
                    cmd.ExecuteNonQuery()
                End If
            Next

            For c = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1
                If Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(7).Value = "true" Then
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tr
                    cmd.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString()))
                    ' Here b still equals the row count, so credit articles are numbered after all
                    ' debit slots. With a max of 10 and three rows, c = 0, 1, 2 gives 14, 15 and
                    ' 16.
                    cmd.Parameters.AddWithValue("@r", Val(dt.Tables("sanad2").Rows(0).Item(0).ToString) + b + c + 1)
                    ' The credit side posts to account 104 joined with the pish_farz code2. It
                    ' uses the same column 1 amount as the matching debit, so each cheque's pair
                    ' balances.
                    cmd.Parameters.AddWithValue("@code_hasab", "104" + Trim(dt.Tables("pish_farz1").Rows(0).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@code", 104)
                    cmd.Parameters.AddWithValue("@code2", Trim(dt.Tables("pish_farz1").Rows(0).Item(0).ToString))

                    cmd.Parameters.AddWithValue("@sharh_artical", "برگشت چک شماره" + Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(1).Value.ToString))
                    cmd.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(2).Value.ToString))
                    cmd.Parameters.AddWithValue("@noe_atf", "برگشت چک ")
                    cmd.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(15).Value.ToString))

                    cmd.ExecuteNonQuery()
                End If
            Next
            'Chek_nazde bank
            For c = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1
                If Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(7).Value = "true" Then
                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tr
                    cmd.CommandText = "insert into chek_bargashty (salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_bank,name_bank,daryaft,sanad_daryaft,sanad_darjaryan,sanad_bargasht,code_chek,code_k_b,code_m_b)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_bank,@name_bank,@daryaft,@sanad_daryaft,@sanad_darjaryan,@sanad_bargasht,@code_chek,@code_k_b,@code_m_b)"

                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' chek_bargashty numbering starts from that table's own maximum. It uses only
                    ' c, which the For statement reset to 0.
                    cmd.Parameters.AddWithValue("@r", Val((Val(dt.Tables("chek_vosoly_moshtary1").Rows(0).Item(0).ToString)) + c + 1))

                    cmd.Parameters.AddWithValue("@mablag", Val(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(1).Value.ToString))
                    cmd.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(2).Value.ToString))
                    cmd.Parameters.AddWithValue("@date_chek", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(3).Value.ToString))
                    cmd.Parameters.AddWithValue("@date_daryaft", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(4).Value.ToString))
                    cmd.Parameters.AddWithValue("@sh_jari", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(5).Value.ToString))
                    cmd.Parameters.AddWithValue("@name_bang", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(6).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_pay", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(8).Value.ToString))
                    cmd.Parameters.AddWithValue("@name_pay", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(9).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_bank", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(10).Value.ToString))
                    cmd.Parameters.AddWithValue("@name_bank", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(11).Value.ToString))

                    cmd.Parameters.AddWithValue("@daryaft", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(12).Value.ToString))
                    cmd.Parameters.AddWithValue("@sanad_daryaft", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(13).Value.ToString))
                    cmd.Parameters.AddWithValue("@sanad_darjaryan", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(14).Value.ToString))
                    ' sanad_bargasht records the document number from this form's current row
                    ' against the cheque.
                    cmd.Parameters.AddWithValue("@sanad_bargasht", Trim(Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)))
                    cmd.Parameters.AddWithValue("@code_chek", Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(15).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_b", 103)
                    ' code_k_b is fixed at 103. code_m_b is Val of column 10 from its fourth
                    ' character onward, so "103045" gives 45.
                    cmd.Parameters.AddWithValue("@code_m_b", Val(Mid(Trim(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(10).Value.ToString), 4)))

                    cmd.ExecuteNonQuery()
                    ' The insert into chek_bargashty runs before this delete, in the same
                    ' transaction, so a failure between the two leaves the cheque where it was.
                    Dim cmd1 As New SqlClient.SqlCommand
                    cmd1.Connection = Form_voroda.con
                    cmd1.Transaction = tr
                    cmd1.CommandText = " delete from chek_nazde_bank where code_chek=@code_chek and salmali=@salmali"
                    ' The delete matches on column 15 passed through Val and back to a string. It
                    ' filters salmali by codesalmali, whereas the inserts above take salmali from
                    ' Form_main.TextBox5.
                    cmd1.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView2.Rows(c).Cells(15).Value.ToString).ToString)
                    cmd1.Parameters.AddWithValue("@salmali", codesalmali)
                    cmd1.CommandType = CommandType.Text
                    cmd1.ExecuteNonQuery()
                End If
            Next
            ' Commit runs only after all three loops finish, so the articles, the copies and the
            ' deletions are saved together or not at all.
            tr.Commit()
            Catch ex As Exception
                ' A rollback discards every insert and delete made so far in all three loops.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Exit Sub skips the reset below, so TextBox13 on Form_chek_moshtary_a keeps its
                ' value after a failure.
                Exit Sub
            End Try
            dt = Nothing
            Form_chek_moshtary_a.TextBox13.Clear()
            ' TextBox13 is set to 1 only after a successful commit.
            Form_chek_moshtary_a.TextBox13.Text = 1
        End If
    End Sub
End Class
