' Runs the row-level work of a grid-based entry form: resetting a row's cheque record in the
' moror_dasta_chek and sanad2 tables, reading per-account settings from samat, checking amounts
' and fish numbers, and keeping the column 4 and 5 totals current. Every query is keyed by the
' shared fields code_a, code_sh, code_b, code_da and code_dy, each sent as an empty string when
' Nothing. A cell edit raises CellValueChanged, which runs sabt2 and then sum_sanad, so totals
' follow each save attempt. The checks that reject a value zero the current cell and store its row
' and column in the shared m and k fields.
Partial Public Class Form_sanad_h
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless the row's cell 12 reads True. Otherwise three statements run in order on
    ''' one command, and cell 12 is then set back to False. The cheque record matched by the row's
    ''' codes and sh_chek is zeroed, then the row's sanad2 target fields are cleared, then its chek
    ''' flag is reset.
    ''' </summary>
    Public Sub sabt_chek2(ByVal sh_chek As String, ByVal r As Integer)
        Try
            ' An empty cell gives False through CBool(Nothing), and a value CBool cannot convert
            ' is caught and also treated as False.
            chek = CBool(DataGridView1.Rows(r).Cells(12).Value)
        Catch ex As Exception
            chek = False
        End Try
        If chek = True Then
            Dim querry As New SqlClient.SqlCommand
            querry.Connection = set_data.con()
            With querry
                ' Each key cell goes through Val, so "101" and "101abc" both match code 101 and an
                ' empty cell matches 0. The filter vazeat <> 2 leaves records in state 2
                ' unchanged.
                .CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar" _
                          + " ,vazeat=@vazeat " _
                          + " where code_gb ='" & Val(DataGridView1.Rows(r).Cells(7).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.Rows(r).Cells(8).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.Rows(r).Cells(9).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.Rows(r).Cells(10).Value.ToString) & "' and  code_t2b ='" & Val(DataGridView1.Rows(r).Cells(15).Value.ToString) & "'   and sh_chek='" & Val(sh_chek) & "' and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and vazeat <> 2 "
                .CommandType = CommandType.Text
                .Parameters.AddWithValue("@mablag", 0)
                .Parameters.AddWithValue("@date_ch", "")
                .Parameters.AddWithValue("@code_dar", 0)
                .Parameters.AddWithValue("@name_dar", "")
                .Parameters.AddWithValue("@vazeat", 0)
                ' These key parameters stay on the command, and the two later statements refer to
                ' them without adding them again.
                .Parameters.AddWithValue("@code_a", If(code_a, ""))
                .Parameters.AddWithValue("@code_sh", If(code_sh, ""))
                .Parameters.AddWithValue("@code_b", If(code_b, ""))
                .Parameters.AddWithValue("@code_da", If(code_da, ""))
                .Parameters.AddWithValue("@code_dy", If(code_dy, ""))

                .ExecuteNonQuery()

                With querry
                    ' The document is picked by Val(TextBox1.Text) and the line by Val of cell 17.
                    ' This means the same sanad2 row is targeted again by the chek reset below.
                    .CommandText = " update sanad2 set dae_ch=@dae_ch,code_hd=@code_hd,code_gd=@code_gd,code_kd=@code_kd,code_md=@code_md,code_td=@code_td,code_t2d=@code_t2d,vagh=@vagh " _
                                 + " where code_s=" & Val(TextBox1.Text) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and r=" & Val(Trim(DataGridView1.Rows(r).Cells(17).Value.ToString)) & ""
                    .CommandType = CommandType.Text
                    .Parameters.AddWithValue("@dae_ch", "")
                    .Parameters.AddWithValue("@code_hd", "")
                    .Parameters.AddWithValue("@code_gd", 0)
                    .Parameters.AddWithValue("@code_kd", 0)
                    .Parameters.AddWithValue("@code_md", 0)
                    .Parameters.AddWithValue("@code_td", 0)
                    .Parameters.AddWithValue("@code_t2d", 0)
                    .Parameters.AddWithValue("@vagh", "")
                    ' @salmali is added here only, and the third statement relies on it still
                    ' being on the command.
                    .Parameters.AddWithValue("@salmali", If(set_data.id_salmali, ""))

                    .ExecuteNonQuery()
                End With
                .CommandText = "update  sanad2 set chek=0 where code_s=" & Val(TextBox1.Text) & " and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and r=" & Val(Trim(DataGridView1.Rows(r).Cells(17).Value.ToString)) & ""
                .CommandType = CommandType.Text
                .ExecuteNonQuery()
                ' Setting this cell raises CellValueChanged, which runs sabt2 and sum_sanad again.
                DataGridView1.Rows(r).Cells(12).Value = False
            End With
        End If
    End Sub

    Private Function test_sh_chek() As Boolean

    End Function

    ''' <summary>
    ''' The field name is placed into the SELECT text, so it has to be a column of samat. Returns
    ''' the first column of the first matching row, Nothing when no row matches, or DBNull when the
    ''' column is null.
    ''' </summary>
    Private Function samat_value(ByVal field As String) As Object
        Using cmd As New SqlClient.SqlCommand("select " & field & " from samat where code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", set_data.con())
            cmd.CommandType = CommandType.Text
            cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
            cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
            cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
            cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
            cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
            Return cmd.ExecuteScalar()
        End Using
    End Function

    Private Sub control_boje()
        ' The budget check is skipped entirely when NoeMali is 4.
        If set_narmafzar.NoeMali <> 4 Then
            ' A missing row (Nothing) or a null value (DBNull) becomes "" through
            ' Convert.ToString, and Val turns that into 0, so no message is shown.
            Dim kontrol_boje As Integer = Val(Convert.ToString(samat_value("kontrol_boje")))
            ' Level 2 only warns and keeps the entered value.
            If kontrol_boje = 2 Then
                Pmsgbox.ShowMessage(1, "مبلغ عملکرد بیشتر از بودجه می باشد", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            End If
            ' Level 3 is blocking: it shows an error, zeroes the edited cell and records its
            ' position in m and k.
            If kontrol_boje = 3 Then
                Pmsgbox.ShowMessage(1, "مبلغ عملکرد بیشتر از بودجه می باشد", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex

            End If
        End If
    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit

    End Sub
    Private Sub sum_sanad()
        Try

            ' Totals are recalculated only when the current cell is in column 4 or column 5.
            If DataGridView1.CurrentCell.ColumnIndex = 4 Or DataGridView1.CurrentCell.ColumnIndex = 5 Then
                Dim jam_bad As New Decimal
                Dim jam_bas As New Decimal
                ' Example: rows holding (100, 0) and (0, 40) give 100 in TextBox5, 40 in TextBox4
                ' and 60 in TextBox11. An empty or non-numeric cell makes CDec throw. The catch
                ' below then leaves all three boxes at their earlier values.
                For i As Integer = 0 To DataGridView1.Rows.Count - 1
                    jam_bad += CDec(DataGridView1.Rows(i).Cells(4).Value.ToString)
                    jam_bas += CDec(DataGridView1.Rows(i).Cells(5).Value.ToString)
                Next
                TextBox5.Text = jam_bad
                TextBox4.Text = jam_bas
                TextBox11.Text = jam_bad - jam_bas

            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        Try
            If DataGridView1.CurrentCell.ColumnIndex = 1 Then

            End If

        Catch ex As Exception
        End Try
        ' sabt2 has its own Try, so a failed save still lets the totals update.
        Try
            sabt2()

        Catch ex As Exception

        End Try
        sum_sanad()
    End Sub

    ''' <summary>
    ''' A message is shown and the edit is then cancelled, which restores the cell's value from
    ''' before the edit. Each step has its own Try, so a failure in the message does not stop the
    ''' cancel.
    ''' </summary>
    Private Sub DataGridView1_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles DataGridView1.DataError
        Try
            Pmsgbox.ShowMessage(1, " لطفا اطلاعات را عددی وارد کنید ", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)

        Catch ex As Exception

        End Try
        Try
            DataGridView1.CancelEdit()
        Catch ex As Exception

        End Try
    End Sub

    Public Function TestShartBank() As Boolean

    End Function
    Public Function TestShartBankR(ByVal R As Integer) As Boolean

    End Function
    Private Function control_sh_fish() As Boolean
        Dim ok As Boolean = True
        ' The check applies to the current row only when column 4 is positive, column 6 is blank
        ' or "0", column 10 is positive and column 11 is zero.
        If TestShartBank() And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(4).Value.ToString) > 0 And (Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "" Or Trim(DataGridView1.CurrentRow.Cells(6).Value.ToString) = "0") And Val(DataGridView1.CurrentRow.Cells(10).Value.ToString) > 0 And Val(DataGridView1.CurrentRow.Cells(11).Value.ToString) = 0 Then
            ' Val turns a missing or null setting into 0, and 0 produces neither message.
            Dim kotrol_sh_fish As Integer = CInt(Val(Convert.ToString(samat_value("kotrol_sh_fish"))))
            ' Level 2 only warns, and ok stays True.
            If kotrol_sh_fish = 2 Then
                Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "پیغام", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Asterisk, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            End If
            ' Level 3 zeroes the current cell, records its position in m and k, and makes the
            ' function return False.
            If kotrol_sh_fish = 3 Then
                Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                DataGridView1.CurrentCell.Value = 0
                m = DataGridView1.CurrentCell.RowIndex
                k = DataGridView1.CurrentCell.ColumnIndex
                ok = False
            End If
        End If
        Return ok
    End Function
    ''' <summary>
    ''' Whole-grid version of control_sh_fish. An empty grid returns True.
    ''' </summary>
    Private Function control_sh_fish_koli() As Boolean
        Dim ok As Boolean = True
        If DataGridView1.Rows.Count > 0 Then
            ' The setting is read once, before the loop, because it depends only on the shared key
            ' fields and not on the row.
            Dim kotrol_sh_fish As Integer = CInt(Val(Convert.ToString(samat_value("kotrol_sh_fish"))))
            Dim i As Integer = 0
            For i = 0 To DataGridView1.Rows.Count - 1
                ' Uses the same row conditions as control_sh_fish, but evaluates each row by index
                ' through TestShartBankR.
                If TestShartBankR(i) And Val(DataGridView1.Rows(i).Cells(4).Value.ToString) > 0 And (Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) = "" Or Trim(DataGridView1.Rows(i).Cells(6).Value.ToString) = "0") And Val(DataGridView1.Rows(i).Cells(10).Value.ToString) > 0 And Val(DataGridView1.Rows(i).Cells(11).Value.ToString) = 0 Then
                    ' Only level 3 has an effect here; level 2 shows nothing. The loop stops at
                    ' the first failing row, so only one error message is shown.
                    If kotrol_sh_fish = 3 Then
                        Pmsgbox.ShowMessage(1, "شماره فیش وارد نشده است", "خطا", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Hand, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                        ok = False
                        Exit For
                    End If
                End If
            Next
        End If
        Return ok
    End Function
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown

    End Sub
End Class
