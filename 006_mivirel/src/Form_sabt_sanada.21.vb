' Turns the ticked cheques in Form_chek_sherkat_a's grid into accounting entries on the voucher
' selected in DataGridView2. It first reads the highest row numbers already used in sanad2 and
' chek_vosolshode_shercat, and one default account code from pish_farz. Three passes over the
' cheque grid then write all debit lines, then all credit lines, then the collected-cheque records
' with their deletions, all on the shared Form_voroda.con inside one SqlTransaction. Only after a
' commit does it reset Form_chek_sherkat_a.TextBox13 to 1.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Posts every ticked cheque of Form_chek_sherkat_a into the voucher selected in DataGridView2.
    ''' Each cheque gets a debit line, then a credit line, then a collected record, and is then
    ''' removed from the uncollected list. All commands run in one transaction, so an exception
    ''' partway through rolls back the earlier rows.
    ''' </summary>
    Private Sub sabt_chek_shercat_vodol()

        Try
        Catch ex As Exception

        End Try


        Dim i As Integer


        ' Nothing runs unless a voucher grid row exists; DataGridView2.CurrentRow cell 0 supplies
        ' the voucher code for every lookup and insert below.
        If DataGridView2.Rows.Count > 0 Then
            Dim da1 As New SqlDataAdapter
            Dim ds1 As New DataSet
            '///اطلاعات جدول سند2
            da1.SelectCommand = New SqlCommand
            da1.SelectCommand.Connection = Form_voroda.con
            ' max(r) is null when the voucher has no lines yet, so ToString gives an empty string
            ' and Val turns it into 0, which starts numbering at 1.
            da1.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=@code_s and  salmali=@salmali"
            da1.SelectCommand.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
            da1.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            da1.SelectCommand.CommandType = CommandType.Text
            ' The same adapter and its parameters are reused for the next two queries, so each
            ' result lands in its own named table of ds1.
            da1.Fill(ds1, "sanad2")
            '////اطلاعات جدول چک وصولی

            da1.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vosolshode_shercat  where   salmali=@salmali"
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "chek_vosoly_moshtary1")
            '///اطلاعات جدول پیش فرض
            da1.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" & 6 & "  and   salmali=@salmali"
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(ds1, "pish_farz1")
            Dim j As Integer
            j = 0
            ' BeginTransaction requires Form_voroda.con to be open already, and every command
            ' below must set Transaction = tr or SQL Server rejects it.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try
            'اگر تنظیمات بصورت سیستمی بود
            For i = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1
                ' A cheque is processed only when cell 7 of its row compares equal to "true"; the
                ' other rows are skipped but still use up a row number.
                If Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(7).Value = "true" Then
                    '///17b درج اطلاعات در جدول سند2
                    Dim com As New SqlCommand
                    com.Connection = Form_voroda.con
                    com.Transaction = tr
                    com.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    com.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    ' The debit line number is the voucher's max(r) plus the grid index plus 1, so
                    ' with max 10 and three rows the debits get 11, 12, 13, with gaps for unticked
                    ' rows.
                    com.Parameters.AddWithValue("@r", Val(ds1.Tables("sanad2").Rows(0)(0).ToString) + i + 1)
                    ' The debit goes to account 301 followed by the default code2, with the cheque
                    ' amount from cell 1 in mablag_bad.
                    com.Parameters.AddWithValue("@code_hasab", "301" & Trim(ds1.Tables("pish_farz1").Rows(0)(0).ToString))
                    com.Parameters.AddWithValue("@code", 301)
                    com.Parameters.AddWithValue("@code2", Trim(ds1.Tables("pish_farz1").Rows(0)(0).ToString))
                    com.Parameters.AddWithValue("@sharh_artical", "وصول چک شماره" & Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(2).Value.ToString)
                    com.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(1).Value.ToString))
                    com.Parameters.AddWithValue("@mablag_bas", 0)
                    com.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(2).Value.ToString))
                    com.Parameters.AddWithValue("@noe_atf", "وصول چک-خ")
                    com.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(i).Cells(12).Value.ToString))
                    com.ExecuteNonQuery()
                End If
            Next
            Dim k As Integer
            k = 0
            ' When the first loop exits, i equals Rows.Count, and the credit numbering below
            ' builds on it so the two blocks never overlap.
            For k = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1
                If Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(7).Value = "true" Then
                    '///17b درج اطلاعات در جدول سند2
                    Dim com33 As New SqlCommand
                    com33.Connection = Form_voroda.con
                    com33.Transaction = tr
                    com33.CommandText = "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    com33.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    com33.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    ' With max 10 and three rows, i is 3 here, so the credit lines get 10+3+k+1 =
                    ' 14, 15, 16, right after the debits.
                    com33.Parameters.AddWithValue("@r", Val(ds1.Tables("sanad2").Rows(0)(0).ToString) + i + k + 1)
                    ' Cell 5 holds the full account code of the credit side; its first three
                    ' characters become code and the rest becomes code2, so "10305" splits into
                    ' "103" and "05".
                    com33.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(5).Value.ToString))
                    com33.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(5).Value.ToString), 1, 3))
                    com33.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(5).Value.ToString), 4))
                    com33.Parameters.AddWithValue("@sharh_artical", "وصول چک شماره" & Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(2).Value.ToString)
                    com33.Parameters.AddWithValue("@mablag_bad", 0)
                    ' The credit amount mirrors the debit: the same cell 1 value in mablag_bas,
                    ' with mablag_bad set to 0.
                    com33.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(1).Value.ToString))
                    com33.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(2).Value.ToString))
                    com33.Parameters.AddWithValue("@noe_atf", "وصول چک-خ")
                    com33.Parameters.AddWithValue("@code_chek", Val(Form_chek_sherkat_a.DataGridView1.Rows(k).Cells(12).Value.ToString))
                    com33.ExecuteNonQuery()
                End If
            Next
            Dim ss As Integer
            ss = 0
            For ss = 0 To Form_chek_sherkat_a.DataGridView1.Rows.Count - 1
                If Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(7).Value = "true" Then
                    '///درج اطلاعات در جدول چک وصولی مشتریان
                    Dim com2 As New SqlCommand
                    com2.Connection = Form_voroda.con
                    com2.Transaction = tr
                    com2.CommandText = "insert into chek_vosolshode_shercat (salmali,r,mablag,sh_chek,date_chek,date_pay,code_bank,name_bank,code_daryaft,name_daryaft,pay,sanad_pay,sanad_vosol,code_chek,code_k_b,code_m_b)values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_pay,@code_bank,@name_bank,@code_daryaft,@name_daryaft,@pay,@sanad_pay,@sanad_vosol,@code_chek,@code_k_b,@code_m_b)"
                    com2.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    ' Collected-cheque numbering follows the same pattern against
                    ' chek_vosolshode_shercat's own max(r), so an empty table starts at 1.
                    com2.Parameters.AddWithValue("@r", Val(Val(ds1.Tables("chek_vosoly_moshtary1").Rows(0)(0).ToString) + ss + 1))
                    com2.Parameters.AddWithValue("@mablag", Val(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(1).Value.ToString))
                    com2.Parameters.AddWithValue("@sh_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(2).Value.ToString))
                    com2.Parameters.AddWithValue("@date_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(3).Value.ToString))
                    com2.Parameters.AddWithValue("@date_pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(4).Value.ToString))
                    com2.Parameters.AddWithValue("@code_bank", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(5).Value.ToString))
                    com2.Parameters.AddWithValue("@name_bank", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(6).Value.ToString))
                    com2.Parameters.AddWithValue("@code_daryaft", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(8).Value.ToString))
                    com2.Parameters.AddWithValue("@name_daryaft", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(9).Value.ToString))
                    com2.Parameters.AddWithValue("@pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(10).Value.ToString))
                    com2.Parameters.AddWithValue("@sanad_pay", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(11).Value.ToString))
                    ' sanad_vosol links the collected record back to the voucher it was posted on.
                    com2.Parameters.AddWithValue("@sanad_vosol", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    com2.Parameters.AddWithValue("@code_chek", Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(12).Value.ToString))
                    com2.Parameters.AddWithValue("@code_k_b", 103)
                    ' code_m_b takes the part of cell 5 after the first three characters as a
                    ' number, so "10305" yields 5.
                    com2.Parameters.AddWithValue("@code_m_b", Val(Mid(Trim(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(5).Value.ToString), 4)))
                    com2.ExecuteNonQuery()
                    '' حذف ردیف وصول شده ا جدول چک وصولی شرکت
                    Dim com5 As New SqlCommand
                    com5.Connection = Form_voroda.con
                    com5.Transaction = tr

                    ' Removing the row from the uncollected table keeps a cheque from appearing
                    ' there once it has been collected.
                    com5.CommandText = " delete from chek_vosolnashode_shercat where code_chek=@code_chek and salmali=@salmali"
                    ' code_chek passes through Val and CStr, so a value like "0012" is matched as
                    ' "12".
                    com5.Parameters.AddWithValue("@code_chek", CStr(Val(Form_chek_sherkat_a.DataGridView1.Rows(ss).Cells(12).Value.ToString)))
                    com5.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
                    com5.CommandType = CommandType.Text
                    com5.ExecuteNonQuery()


                End If
            Next
            ' No row is committed until all three passes succeed; an exception in any command
            ' reaches the Catch with nothing saved.
            tr.Commit()
            Catch ex As Exception
                ' After the rollback, the error text is shown and Exit Sub skips the TextBox13
                ' reset, so the form keeps its current state.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            ds1 = Nothing
            ' Reached only after a successful commit; TextBox13 is cleared and then set to 1.
            Form_chek_sherkat_a.TextBox13.Clear()
            Form_chek_sherkat_a.TextBox13.Text = 1
        End If
    End Sub
End Class
