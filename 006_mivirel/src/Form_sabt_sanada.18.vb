' Posts the cheques ticked in Form_chek_moshtary_a's grid against the voucher selected in this
' form's DataGridView2, inside one transaction on Form_voroda.con. Three lookups run first: the
' highest r already in sanad2 for that voucher, the highest r in chek_vosoly_moshtary, and code2
' from the pish_farz row with r = 3. Three passes over the ticked rows then add a debit line per
' cheque to sanad2, a matching credit line to account 104, and a chek_vosoly_moshtary record,
' deleting each cheque from chek_nazde_bank. Everything commits together or rolls back on the
' first error.
Imports System.Data.SqlClient
Partial Public Class Form_sabt_sanada
    Inherits System.Windows.Forms.Form


    Private Sub sabt_chek_moshtary_vosol_nazdbank()
        Try


        Catch ex As Exception

        End Try

        ' Does nothing unless this form's grid has rows, because the current row's first cell
        ' supplies the voucher number (code_s) for every insert below.
        If DataGridView2.Rows.Count > 0 Then

            Dim da As New SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New SqlCommand
            da.SelectCommand.Connection = Form_voroda.con
            da.SelectCommand.Parameters.AddWithValue("@salmali", codesalmali)
            ' MAX over no matching rows still returns one row holding DBNull; its ToString is
            ' empty and Val gives 0, so a new voucher's lines start at r = 1.
            da.SelectCommand.CommandText = "SELECT max(r) FROM  sanad2  where code_s=" & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString) & " and  salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "sanad2")

            da.SelectCommand.CommandText = "SELECT max(r) FROM  chek_vosoly_moshtary  where   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "chek_vosoly_moshtary1")


            ' If pish_farz has no row with r = 3, the Rows(0) read in the credit loop throws
            ' inside the Try, so the transaction is rolled back and nothing is posted.
            da.SelectCommand.CommandText = "SELECT code2 FROM  pish_farz  where r=" & 3 & "  and   salmali=@salmali"
            da.SelectCommand.CommandType = CommandType.Text
            da.Fill(ds, "pish_farz2")

            Dim i, j As Integer
            ' The lookups above run before the transaction starts. Once it exists, every
            ' SqlCommand on this connection must have its Transaction property set, as each insert
            ' and delete below does.
            Dim tr As SqlTransaction = Form_voroda.con.BeginTransaction()
            Try

            ' Debit pass. Only rows whose cell 7 equals "true" are inserted, but r is based on the
            ' grid index, so unticked rows leave gaps. With max(r) = 10 and rows 0 and 2 ticked
            ' out of 3, the lines get r = 11 and 13.
            For i = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1

                If Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(7).Value = "true" Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tr
                    cmd.CommandText = _
                    "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + (i) + 1)
                    cmd.Parameters.AddWithValue("@code_hasab", Trim(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(10).Value.ToString))
                    ' Cell 10 holds the account code: its first three characters go to code and
                    ' the rest to code2. For example, "10312" gives "103" and "12".
                    cmd.Parameters.AddWithValue("@code", Mid(Trim(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(10).Value.ToString), 1, 3))
                    cmd.Parameters.AddWithValue("@code2", Mid(Trim(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(10).Value.ToString), 4))
                    cmd.Parameters.AddWithValue("@sharh_artical", "وصول چک شماره" & Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@mablag_bad", Val(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(1).Value.ToString))
                    cmd.Parameters.AddWithValue("@mablag_bas", 0)
                    cmd.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(2).Value.ToString))
                    cmd.Parameters.AddWithValue("@noe_atf", "وصول چک")
                    cmd.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView2.Rows(i).Cells(15).Value.ToString))
                    cmd.ExecuteNonQuery()
                End If
            Next

            ' Credit pass. After the first For loop ends, i equals Rows.Count, so the offset
            ' continues past it. In the example above (3 rows, max 10), i = 3 and rows 0 and 2 get
            ' r = 10+3+0+1 = 14 and 10+3+2+1 = 16.
            For j = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1

                If Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(7).Value = "true" Then
                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tr
                    cmd.CommandText = _
                    "insert into sanad2(salmali,code_s,r,code_hasab,code,code2,sharh_artical,mablag_bad,mablag_bas,sh_atf,noe_atf,code_chek)values(@salmali,@code_s,@r,@code_hasab,@code,@code2,@sharh_artical,@mablag_bad,@mablag_bas,@sh_atf,@noe_atf,@code_chek)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@code_s", Val(DataGridView2.CurrentRow.Cells(0).Value.ToString))
                    cmd.Parameters.AddWithValue("@r", Val(ds.Tables("sanad2").Rows(0).Item(0).ToString) + (i) + (j) + 1)
                    ' The credit account is 104 followed by the pish_farz code2, and the amount
                    ' goes to mablag_bas, balancing the debit from the first pass.
                    cmd.Parameters.AddWithValue("@code_hasab", "104" & Trim(ds.Tables("pish_farz2").Rows(0).Item(0).ToString))
                    cmd.Parameters.AddWithValue("@code", 104)
                    cmd.Parameters.AddWithValue("@code2", Val(Trim(ds.Tables("pish_farz2").Rows(0).Item(0).ToString)))
                    cmd.Parameters.AddWithValue("@sharh_artical", "وصول چک شماره" & Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@mablag_bad", 0)
                    cmd.Parameters.AddWithValue("@mablag_bas", Val(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(1).Value.ToString))
                    cmd.Parameters.AddWithValue("@sh_atf", Trim(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(2).Value.ToString))
                    cmd.Parameters.AddWithValue("@noe_atf", "وصول چک")
                    cmd.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(15).Value.ToString))
                    cmd.ExecuteNonQuery()
                End If
            Next


            ' Third pass records each ticked cheque in chek_vosoly_moshtary. Its r is numbered
            ' from that table's own maximum plus the grid index: with a maximum of 5, rows 0 and 2
            ' get 6 and 8.
            For j = 0 To Form_chek_moshtary_a.DataGridView2.Rows.Count - 1

                If Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(7).Value = "true" Then

                    Dim cmd As New SqlCommand
                    cmd.Connection = Form_voroda.con
                    cmd.Transaction = tr
                    cmd.CommandText = _
                    "insert into chek_vosoly_moshtary(salmali,r,mablag,sh_chek,date_chek,date_daryaft,sh_jari,name_bang,code_pay,name_pay,code_sandog,name_sandog,dryaft,sanad_daryaft,sanad_darjaryan,sanad_nagde,sanad_vosol,code_chek,code_bank,name_bank,code_k_b,code_m_b)" _
                    & "values(@salmali,@r,@mablag,@sh_chek,@date_chek,@date_daryaft,@sh_jari,@name_bang,@code_pay,@name_pay,@code_sandog,@name_sandog,@dryaft,@sanad_daryaft,@sanad_darjaryan,@sanad_nagde,@sanad_vosol,@code_chek,@code_bank,@name_bank,@code_k_b,@code_m_b)"
                    cmd.Parameters.AddWithValue("@salmali", Form_main.TextBox5.Text)
                    cmd.Parameters.AddWithValue("@r", Val(Val(ds.Tables("chek_vosoly_moshtary1").Rows(0).Item(0).ToString) + j + 1))
                    cmd.Parameters.AddWithValue("@mablag", Val(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(1).Value.ToString))
                    cmd.Parameters.AddWithValue("@sh_chek", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(2).Value.ToString)
                    cmd.Parameters.AddWithValue("@date_chek", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(3).Value.ToString)
                    cmd.Parameters.AddWithValue("@date_daryaft", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(4).Value.ToString)
                    cmd.Parameters.AddWithValue("@sh_jari", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(5).Value.ToString)
                    cmd.Parameters.AddWithValue("@name_bang", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(6).Value.ToString)
                    cmd.Parameters.AddWithValue("@code_pay", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(8).Value.ToString)
                    cmd.Parameters.AddWithValue("@name_pay", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(9).Value.ToString)
                    cmd.Parameters.AddWithValue("@code_sandog", "")
                    cmd.Parameters.AddWithValue("@name_sandog", "")
                    cmd.Parameters.AddWithValue("@dryaft", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(12).Value.ToString)
                    cmd.Parameters.AddWithValue("@sanad_daryaft", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(13).Value.ToString)
                    cmd.Parameters.AddWithValue("@sanad_darjaryan", Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(14).Value.ToString)
                    cmd.Parameters.AddWithValue("@sanad_nagde", "")
                    ' The voucher number from this form's current row is stored as sanad_vosol,
                    ' linking the cheque record to the sanad2 lines written above.
                    cmd.Parameters.AddWithValue("@sanad_vosol", DataGridView2.CurrentRow.Cells(0).Value.ToString)
                    cmd.Parameters.AddWithValue("@code_chek", Val(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(15).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_bank", Val(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(10).Value.ToString))
                    cmd.Parameters.AddWithValue("@name_bank", Trim(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(11).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_b", 103)
                    ' code_m_b is the part of the cell-10 account after its first three
                    ' characters, turned into a number by Val, while code_k_b is fixed at 103.
                    cmd.Parameters.AddWithValue("@code_m_b", Val((Mid(Trim(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(10).Value.ToString), 4))))

                    cmd.ExecuteNonQuery()

                    Dim co As New SqlCommand
                    co.Connection = Form_voroda.con
                    co.Transaction = tr
                    ' Removes the cheque from chek_nazde_bank by code_chek. Because this runs in
                    ' the same transaction, the removal is undone if any later statement fails.
                    co.CommandText = " delete from chek_nazde_bank where code_chek='" & Val(Form_chek_moshtary_a.DataGridView2.Rows(j).Cells(15).Value.ToString) & "' and salmali=@salmali"
                    co.Parameters.AddWithValue("@salmali", codesalmali)
                    co.CommandType = CommandType.Text
                    co.ExecuteNonQuery()

                End If
            Next

            ' Commit happens only after all three passes succeed, so sanad2, chek_vosoly_moshtary
            ' and chek_nazde_bank change together.
            tr.Commit()
            Catch ex As Exception
                ' On any failure the whole batch is rolled back and the error text is shown with
                ' right-aligned layout.
                tr.Rollback()
                Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Leaving here skips the reset of TextBox13 below, so a failed posting leaves the
                ' other form as it was.
                Exit Sub
            End Try

            ds = Nothing


            Form_chek_moshtary_a.TextBox13.Clear()
            ' Assigning the integer 1 sets the text to "1" once the cheques have been posted.
            Form_chek_moshtary_a.TextBox13.Text = 1

        End If


    End Sub


End Class
