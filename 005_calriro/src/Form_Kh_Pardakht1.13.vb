' Handles the context-menu commands of the payment form's cheque grid: inserting a cheque row at
' the selected position, deleting the selected cheque, and opening a ledger dialog for one of four
' code sets. Insert and delete keep the row number r in pardakht2 and r_d in pardakht2tarikhtagir
' contiguous. They shift every later row in the database, limited to the same code_a, code_sh,
' code_b, code_da, code_dy, salmali and form number t1, and then reload the grid through db_show.
' Both edit commands need a selected cell, a passing test_shabake, a zero t4 and an enabled save
' button. The ledger commands set the shared Noe value and then show Form_Daftare_Tafsili when all
' four codes are positive, or Form_Daftare_Moen when only the fourth is zero.
Option Compare Text
Imports System
Imports System.Data
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports System.Windows.Forms
Imports DevComponents.DotNetBar
Imports System.Drawing

Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

#Region " Variables "

#End Region

    ''' <summary>
    ''' Inserts a cheque row at the selected row's number r, pushing that row and all later ones
    ''' down by one in both pardakht2 and pardakht2tarikhtagir.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Commits any pending cell edit so the values read from the grid below are the ones just
        ' typed; a failure to commit is ignored.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Try
            ' In an empty grid the first cheque is added (insert1), a new payment getting its
            ' header first (insert), as on the receipt's grid.
            If DataGridView1.Rows.Count < 1 Then
                ' When t1 is filled, insert1 runs whether or not insert ran first; when t1 is
                ' blank and t4 is non-zero, nothing is added.
                If Trim(t1.Text) = "" And Val(t4.Text) = 0 Then insert()
                If Trim(t1.Text) <> "" Then insert1()
                Exit Sub
            End If
            ' If no cell is current, CurrentCell is Nothing and the exception goes to the Catch,
            ' which shows the same "please select the row" message.
            If DataGridView1.CurrentCell.Selected = False Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' When test_shabake fails, the message says that code t1 is open by user namekarbar, and
        ' no row is changed.
        If test_shabake() = False Then
            ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            t1.Focus()
            Exit Sub
        End If
        If Trim(t1.Text) <> "" Then
            ' Rows are edited only while t4 is zero and Save is enabled; otherwise the Else branch
            ' reports that form t1 is already registered.
            If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then
                If DataGridView1.Rows.Count > 0 Then
                    Dim row_1 As Integer = DataGridView1.Rows.Count
                    ' Column 0 holds the row number r of the selected cheque, which becomes the
                    ' number of the new row.
                    Dim row As Integer = DataGridView1.CurrentRow.Cells(0).Value

                    ' The loop counts down so that each row moves into a number already freed.
                    ' With r values 1 to 5 and r=3 selected, it moves 5→6, then 4→5, then 3→4,
                    ' which leaves 3 free. Counting up would move 3 to 4 and then carry both rows
                    ' numbered 4 on to 5. The loop starts from the grid's row count, and if the
                    ' selected r is larger than that count the body never runs.
                    For i As Integer = row_1 To row Step -1
                        Dim cmd1 As New SqlCommand()
                        cmd1.Connection = setcon()
                        With cmd1
                            ' Finds the single row by its old number r_old within this payment's
                            ' key columns and gives it the number one higher.
                            .CommandText = " update pardakht2 set r=@r  where code_d=@code_d " & _
                             " and code_a=@code_a " & _
                           " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & _
                          "  and salmali=@salmali and r=@r_old"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@r", i + 1)
                            .Parameters.AddWithValue("@code_d", t1.Text)
                            .Parameters.AddWithValue("@code_a", code_a)
                            .Parameters.AddWithValue("@code_sh", code_sh)
                            .Parameters.AddWithValue("@code_b", code_b)
                            .Parameters.AddWithValue("@code_da", code_da)
                            .Parameters.AddWithValue("@code_dy", code_dy)
                            .Parameters.AddWithValue("@salmali", id_salmali)
                            .Parameters.AddWithValue("@r_old", i)
                            .ExecuteNonQuery()
                        End With

                        ' The date-change rows keyed by r_d are moved by the same offset so they
                        ' stay attached to their cheque; their numbers are passed as text.
                        Dim cmd2 As New SqlCommand()
                        cmd2.Connection = setcon()
                        With cmd2
                            .CommandText = "update  pardakht2tarikhtagir set r_d =@r_d_new where salmali =@salmali" & _
                                     " and code_d =@code_d and r_d =@r_d_old " & _
                                               "  and code_a=@code_a " & _
                                            " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@r_d_new", (i + 1).ToString())
                            .Parameters.AddWithValue("@salmali", Val(id_salmali))
                            .Parameters.AddWithValue("@code_d", Trim(t1.Text))
                            .Parameters.AddWithValue("@r_d_old", i.ToString())
                            .Parameters.AddWithValue("@code_a", code_a)
                            .Parameters.AddWithValue("@code_sh", code_sh)
                            .Parameters.AddWithValue("@code_b", code_b)
                            .Parameters.AddWithValue("@code_da", code_da)
                            .Parameters.AddWithValue("@code_dy", code_dy)
                            .ExecuteNonQuery()
                        End With
                    Next
                    Dim cmd As New SqlCommand()
                    cmd.Connection = setcon()
                    ' The new row takes the freed number and copies the bank branch code from
                    ' column 32 and the fourteen account codes from columns 18 to 31 of the
                    ' selected row; shomare_parvand starts empty.
                    cmd.CommandText = "insert into pardakht2(salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a ,  code_a, code_sh, code_b, code_da, code_dy,noe,vaziat,vaziat_farsi)values(@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe,  @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a, @code_zv_t_a ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@noe,@vaziat,@vaziat_farsi)"
                    cmd.Parameters.AddWithValue("@salmali", id_salmali)
                    cmd.Parameters.AddWithValue("@code_d", t1.Text)
                    ' Column 0 still holds the selected row's old r here because the grid is
                    ' refreshed only by db_show after the insert.
                    cmd.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd.Parameters.AddWithValue("@shomare_parvand", "")


                    cmd.Parameters.AddWithValue("@code_bank_shobe", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))

                    cmd.Parameters.AddWithValue("@code_g_h_a", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_h_a", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m_h_a", Val(DataGridView1.CurrentRow.Cells(20).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t_h_a", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t2_h_a", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_gv_h_a", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zv_h_a", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_g_t_a", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_k_t_a", Val(DataGridView1.CurrentRow.Cells(26).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_m_t_a", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t_t_a", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_t2_t_a", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_gv_t_a", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_zv_t_a", Val(DataGridView1.CurrentRow.Cells(31).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@noe", noepay)
                    ' noepay 3 stores the status bargasti with the Persian label "returned"; any
                    ' other value stores nazdesandog with the label "at the cash box".
                    If noepay <> 3 Then
                        cmd.Parameters.AddWithValue("@vaziat", "nazdesandog")
                        cmd.Parameters.AddWithValue("@vaziat_farsi", "نزد صندوق")
                    Else
                        cmd.Parameters.AddWithValue("@vaziat", "bargasti")
                        cmd.Parameters.AddWithValue("@vaziat_farsi", "برگشتی")
                    End If

                    cmd.ExecuteNonQuery()
                    ' Reloads the grid so the shifted numbers and the new row appear.
                    db_show()

                End If
            Else
                ' Shown when t4 is non-zero or Save is disabled: the message says form t1 is
                ' already registered.
                ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Deletes the selected cheque after a confirmation prompt. It removes the matching
    ''' pardakht_daramad, pardakht2 and pardakht2tarikhtagir records, reseeds pardakht2's identity,
    ''' calls sabt_chek2, then closes the gap in the numbering and reloads.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click


        Try
            ' Commits a pending cell edit before the row values are read; errors are ignored.
            DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        Try
            ' Unlike the insert command, an empty grid just returns with no message.
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If DataGridView1.CurrentCell.Selected = False Then
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' The same lock check as the insert: on failure nothing is deleted and focus goes back to
        ' t1.
        If test_shabake() = False Then
            ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then
            If DataGridView1.Rows.Count > 0 Then

                ' chek_in_sandog receives the grid row index and 1, and the delete goes ahead only
                ' when it returns True.
                If chek_in_sandog(DataGridView1.CurrentCell.RowIndex, 1) = False Then Exit Sub
                If ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    ' The pardakht_daramad record is found by the id in column 42, the same id
                    ' used for the pardakht2 delete.
                    Dim cmdDaramad As New SqlCommand()
                    cmdDaramad.Connection = setcon()
                    cmdDaramad.CommandText = "delete from  pardakht_daramad  where  id=@id " & _
                                            " and code_a=@code_a " & _
                                           " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & _
                                          "   and salmali=@salmali "
                    cmdDaramad.CommandType = CommandType.Text
                    cmdDaramad.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(42).Value.ToString))
                    cmdDaramad.Parameters.AddWithValue("@code_a", code_a)
                    cmdDaramad.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdDaramad.Parameters.AddWithValue("@code_b", code_b)
                    cmdDaramad.Parameters.AddWithValue("@code_da", code_da)
                    cmdDaramad.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdDaramad.Parameters.AddWithValue("@salmali", id_salmali)
                    cmdDaramad.ExecuteNonQuery()
                    Dim cmd As New SqlCommand()
                    cmd.Connection = setcon()
                    ' The pardakht2 delete must match the id, the number r and the form number
                    ' together, so a row whose id and r disagree is left in place.
                    cmd.CommandText = " delete from pardakht2 where  id=@id " & _
                           " and code_a=@code_a " & _
                           " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & _
                           "   and  r=@r and code_d=@code_d and salmali=@salmali"
                    cmd.CommandType = CommandType.Text
                    cmd.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(42).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@r", DataGridView1.CurrentRow.Cells(0).Value)
                    cmd.Parameters.AddWithValue("@code_d", t1.Text)
                    cmd.Parameters.AddWithValue("@salmali", id_salmali)
                    cmd.ExecuteNonQuery()

                    Dim cmdTarikh As New SqlCommand()
                    cmdTarikh.Connection = setcon()
                    ' The date-change rows of the deleted cheque are matched by r_d, compared as
                    ' trimmed text of column 0.
                    cmdTarikh.CommandText = " delete from pardakht2tarikhtagir where    salmali =@salmali " & _
                                          "  and code_a=@code_a " & _
                                           " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & _
                                          "  and code_d =@code_d and r_d =@r_d "
                    cmdTarikh.CommandType = CommandType.Text
                    cmdTarikh.Parameters.AddWithValue("@salmali", Val(id_salmali))
                    cmdTarikh.Parameters.AddWithValue("@code_a", code_a)
                    cmdTarikh.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdTarikh.Parameters.AddWithValue("@code_b", code_b)
                    cmdTarikh.Parameters.AddWithValue("@code_da", code_da)
                    cmdTarikh.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdTarikh.Parameters.AddWithValue("@code_d", Trim(t1.Text))
                    cmdTarikh.Parameters.AddWithValue("@r_d", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmdTarikh.ExecuteNonQuery()

                    ' DBCC CHECKIDENT with RESEED sets pardakht2's current identity to the value
                    ' max_id_daryaft returns, so the next insert is numbered from that value and
                    ' not from past the deleted id. The value is joined into the SQL text, not
                    ' passed as a parameter.
                    objDbfunctions.FunQry("DBCC CHECKIDENT (pardakht2, RESEED, " & max_id_daryaft() & ")", ClsFunction.DataType.DataTable)
                    ' The grid has not been reloaded yet, so column 4 and the row index still
                    ' describe the deleted cheque when they are passed to sabt_chek2.
                    sabt_chek2(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString), DataGridView1.CurrentRow.Index)


                    Dim row_1 As Integer = DataGridView1.Rows.Count
                    ' The loop counts up so that each row moves into the number just freed.
                    ' Deleting r=2 out of 1 to 5 runs i=3, 4, 5 and moves 3→2, 4→3, 5→4. Deleting
                    ' the last row gives an empty range.
                    For i As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1 To row_1
                        Dim cmd1 As New SqlCommand()
                        cmd1.Connection = setcon()
                        With cmd1
                            ' Each shift is limited to the same code_a, code_sh, code_b, code_da,
                            ' code_dy, code_d and salmali that the deletes use.
                            .CommandText = " update pardakht2 set r=@r  where code_d=@code_d " & _
                             " and code_a=@code_a " & _
                           " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy " & _
                          "  and salmali=@salmali and r=@r_old"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@r", i - 1)
                            .Parameters.AddWithValue("@code_d", t1.Text)
                            .Parameters.AddWithValue("@code_a", code_a)
                            .Parameters.AddWithValue("@code_sh", code_sh)
                            .Parameters.AddWithValue("@code_b", code_b)
                            .Parameters.AddWithValue("@code_da", code_da)
                            .Parameters.AddWithValue("@code_dy", code_dy)
                            .Parameters.AddWithValue("@salmali", id_salmali)
                            .Parameters.AddWithValue("@r_old", i)
                            .ExecuteNonQuery()
                        End With

                        Dim cmd2 As New SqlCommand()
                        cmd2.Connection = setcon()
                        With cmd2
                            .CommandText = "update  pardakht2tarikhtagir set r_d =@r_d_new where salmali =@salmali" & _
                                              " and code_d =@code_d and r_d =@r_d_old    " & _
                                               "  and code_a=@code_a " & _
                                            " and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy "
                            .CommandType = CommandType.Text
                            ' r_d is renumbered with the same offset as r, passed as text.
                            .Parameters.AddWithValue("@r_d_new", (i - 1).ToString())
                            .Parameters.AddWithValue("@salmali", Val(id_salmali))
                            .Parameters.AddWithValue("@code_d", Trim(t1.Text))
                            .Parameters.AddWithValue("@r_d_old", i.ToString())
                            .Parameters.AddWithValue("@code_a", code_a)
                            .Parameters.AddWithValue("@code_sh", code_sh)
                            .Parameters.AddWithValue("@code_b", code_b)
                            .Parameters.AddWithValue("@code_da", code_da)
                            .Parameters.AddWithValue("@code_dy", code_dy)
                            .ExecuteNonQuery()
                        End With
                    Next


                    ' Reloads the grid; this must come after the reads of the current row above,
                    ' which would otherwise point at refreshed data.
                    db_show()
                End If
            End If
        Else
            ' Reached when t4 is non-zero or Save is disabled; the message says form t1 is already
            ' registered.
            ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


    ''' <summary>
    ''' Opens a ledger for the code_*_daryaftkonande codes with Noe set to 1.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' While a Form_Show_Dafater view is visible, none of these ledger commands opens another
        ' dialog.
        If Form_Show_Dafater.Visible Then

            Exit Sub
        End If

        Noe = 1
        ' The two conditions differ only in the fourth code, so at most one dialog opens. If any
        ' of the first three codes is not positive, or the fourth is negative, neither opens.
        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande > 0 Then
            If Not Form_Daftare_Tafsili.Visible Then

                ' ShowDialog blocks until the ledger closes. The form is then disposed, so the
                ' next access to the default instance builds a fresh form.
                Form_Daftare_Tafsili.ShowDialog()
                Form_Daftare_Tafsili.Dispose()
            End If
        End If

        If code_g_daryaftkonande > 0 And code_k_daryaftkonande > 0 And code_m_daryaftkonande > 0 And code_t_daryaftkonande = 0 Then
            If Not Form_Daftare_Moen.Visible Then


                Form_Daftare_Moen.ShowDialog()

            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens a ledger for the codes in columns 11 to 14 of the selected row, with Noe set to 3.
    ''' </summary>
    Private Sub دفتردرآمدچکToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفتردرآمدچکToolStripMenuItem.Click
        If Form_Show_Dafater.Visible Then

            Exit Sub
        End If

        If DataGridView1.Rows.Count > 0 Then
            Try
                ' A missing current cell throws and is reported with the same "please select the
                ' row" message.
                If DataGridView1.CurrentCell.Selected = False Then
                    ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Noe = 3

            ' For example, if columns 11 to 14 hold 2, 5, 7 and 0, this test fails and only the
            ' subsidiary ledger below opens.
            If Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) > 0 Then
                If Not Form_Daftare_Tafsili.Visible Then

                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()
                End If
            End If

            If Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(12).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(13).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(14).Value.ToString) = 0 Then
                If Not Form_Daftare_Moen.Visible Then

                    Form_Daftare_Moen.ShowDialog()

                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Opens a ledger for the code_*_daramad codes with Noe set to 2; it does not depend on a grid
    ''' row.
    ''' </summary>
    Private Sub ToolStripMenuItem9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem9.Click
        If Form_Show_Dafater.Visible Then

            Exit Sub
        End If

        Noe = 2
        ' All four codes must be positive for Form_Daftare_Tafsili; a zero fourth code selects
        ' Form_Daftare_Moen instead.
        If code_g_daramad > 0 And code_k_daramad > 0 And code_m_daramad > 0 And code_t_daramad > 0 Then
            If Not Form_Daftare_Tafsili.Visible Then

                Form_Daftare_Tafsili.ShowDialog()
                Form_Daftare_Tafsili.Dispose()
            End If
        End If

        If code_g_daramad > 0 And code_k_daramad > 0 And code_m_daramad > 0 And code_t_daramad = 0 Then
            If Not Form_Daftare_Moen.Visible Then


                Form_Daftare_Moen.ShowDialog()

            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens a ledger for the codes in columns 32 to 35 of the selected row, with Noe set to 4.
    ''' </summary>
    Private Sub دفتردریافتکنندهچکToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles دفتردریافتکنندهچکToolStripMenuItem.Click
        If Form_Show_Dafater.Visible Then

            Exit Sub
        End If
        If DataGridView1.Rows.Count > 0 Then
            Try
                ' Reports a missing or unselected current cell with the same row-selection message
                ' before any column is read.
                If DataGridView1.CurrentCell.Selected = False Then
                    ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            Catch ex As Exception
                ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            Noe = 4
            ' Column 32 is the same column the insert command copies into code_bank_shobe. When
            ' only column 35 is zero, the subsidiary ledger opens instead.
            If Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) > 0 Then
                If Not Form_Daftare_Tafsili.Visible Then

                    Form_Daftare_Tafsili.ShowDialog()
                    Form_Daftare_Tafsili.Dispose()
                End If
            End If

            If Val(DataGridView1.CurrentRow.Cells(32).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(33).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(34).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(35).Value.ToString) = 0 Then
                If Not Form_Daftare_Moen.Visible Then


                    Form_Daftare_Moen.ShowDialog()

                End If
            End If

        End If
    End Sub


End Class
