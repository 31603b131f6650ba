' Keeps rows of the p_As_Pardakht_Hogog table, one per person, keyed by the person code, a header
' code read from M_Frm_As_Pardakht_Hogog1A.t1 and six values from set_data. ButtonX2 gets amounts
' through mohasebe for the person selected in DataGridView1 and inserts them. ButtonX4 deletes the
' row of the person current in DataGridView2. Finishing a DataGridView2 cell edit writes the
' changed amounts back and recomputes the totals. Update and delete both find their row through
' KeyCondition and AddKeyParameters, so they act on whichever DataGridView2 row is current at the
' time. After writing, the buttons call dg1_show and dg2_show, while a cell edit recomputes column
' 9 and the grand total shown in t7 and M_Frm_As_Pardakht_Hogog1A.t8.
Partial Public Class M_Frm_As_Pardakht_Hogog_Per1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' WHERE clause shared by the delete and every update. It matches all eight key columns, so a
    ''' statement touches only rows whose person code, header code and six set_data values all equal
    ''' the bound parameters. It starts with a space so it can be appended straight after a table
    ''' name or a SET list.
    ''' </summary>
    Private Const KeyCondition As String = " where code_p=@code_p and code=@code and salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"

    Private Sub AddKeyParameters(ByVal s As SqlClient.SqlCommand)
        s.Parameters.AddWithValue("@code_p", Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString))
        s.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_Hogog1A.t1.Text))
        s.Parameters.AddWithValue("@salmali", set_data.id_salmali)
        s.Parameters.AddWithValue("@code_a", set_data.code_a)
        s.Parameters.AddWithValue("@code_sh", set_data.code_sh)
        s.Parameters.AddWithValue("@code_b", set_data.code_b)
        s.Parameters.AddWithValue("@code_da", set_data.code_da)
        s.Parameters.AddWithValue("@code_dy", set_data.code_dy)
    End Sub

    ''' <summary>
    ''' Inserts one payment row for the person selected in DataGridView1, using amounts left in the
    ''' form's fields by mohasebe.
    ''' </summary>
    Private Sub ButtonX2_Click(sender As Object, e As EventArgs) Handles ButtonX2.Click
        clik = True
        ' Exactly one selected row is required; zero or several go to the error message at the
        ' end.
        If DataGridView1.SelectedRows.Count = 1 Then
            ' mohasebe receives the trimmed first cell of the selected row, and the amount fields
            ' are read only after it returns.
            mohasebe(Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
            ' An amount whose DataGridView2 column is hidden is forced to 0. Columns 3 to 8 map in
            ' order to azafekari_n, mamoriat_n, jime_n, eidi_n, payankar_n and mabalg_joze_n, 10
            ' to sepordeBarhogog, 11 to mabbime, 12 to mabmaliyat and 22 to refahi_n. The
            ' cell-edit handler uses the same column numbers, so both must change together.
            If DataGridView2.Columns(3).Visible = False Then
                azafekari_n = 0
            End If
            If DataGridView2.Columns(4).Visible = False Then
                mamoriat_n = 0
            End If
            If DataGridView2.Columns(5).Visible = False Then
                jime_n = 0
            End If
            If DataGridView2.Columns(6).Visible = False Then
                eidi_n = 0
            End If
            If DataGridView2.Columns(7).Visible = False Then
                payankar_n = 0
            End If
            If DataGridView2.Columns(8).Visible = False Then
                mabalg_joze_n = 0
            End If
            If DataGridView2.Columns(11).Visible = False Then
                mabbime = 0
            End If
            If DataGridView2.Columns(10).Visible = False Then
                sepordeBarhogog = 0
            End If
            ' Tax is also zeroed whenever set_narmafzar.NoeMali is not 3, whatever the column's
            ' visibility.
            If DataGridView2.Columns(12).Visible = False Or set_narmafzar.NoeMali <> 3 Then
                mabmaliyat = 0
            End If
            If DataGridView2.Columns(22).Visible = False Then
                refahi_n = 0
            End If
            ' These three values are clamped at 0 one by one; the seven amounts below are only
            ' checked as a sum.
            If sepordeBarhogog < 0 Then
                sepordeBarhogog = 0
            End If
            If mabmaliyat < 0 Then
                mabmaliyat = 0
            End If
            If mabbime < 0 Then
                mabbime = 0
            End If
            ' Only a negative total is rejected: amounts of -200 and 300 sum to 100 and pass, and
            ' the -200 is still inserted. A zero total passes here and is handled by the nonzero
            ' test before execution. On rejection the handler exits without refreshing the grids.
            If refahi_n + payankar_n + mabalg_joze_n + azafekari_n + mamoriat_n + jime_n + eidi_n < 0 Then
                Pmsgbox.ShowMessage(1, "مبلغ قابل پرداخت برای پرسنل فوق صفر می باشد", "خطا", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                Dim s As New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                ' Each of azafekari, mamoriat, jime, eidi, mabalg_joze and PayanKar is written
                ' twice with the same value, to its own column and to the column with the n
                ' suffix. Later cell edits update only the unsuffixed column.
                s.CommandText = "insert into p_As_Pardakht_Hogog ( salmali, code, code_p, mabalg_joze, azafekari, mamoriat, jime, eidi   ,  code_a, code_sh, code_b, code_da, code_dy,sepordeBarhogog   ,  Bime,Maliyat,    azafekarin, mamoriatn, jimen, eidin, mabalg_jozen,PayanKar,PayanKarn,refahi)values (  @salmali, @code, @code_p, @mabalg_joze, @azafekari, @mamoriat, @jime, @eidi ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@sepordeBarhogog ,  @Bime,@Maliyat,    @azafekarin, @mamoriatn, @jimen, @eidin, @mabalg_jozen,@PayanKar,@PayanKarn,@refahi)"
                s.Parameters.AddWithValue("@salmali", set_data.id_salmali)
                s.Parameters.AddWithValue("@code", Val(M_Frm_As_Pardakht_Hogog1A.t1.Text))
                ' Unlike AddKeyParameters, this takes the person code from DataGridView1.
                s.Parameters.AddWithValue("@code_p", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                s.Parameters.AddWithValue("@mabalg_joze", mabalg_joze_n)
                s.Parameters.AddWithValue("@azafekari", azafekari_n)
                s.Parameters.AddWithValue("@mamoriat", mamoriat_n)
                s.Parameters.AddWithValue("@jime", jime_n)
                s.Parameters.AddWithValue("@eidi", eidi_n)
                s.Parameters.AddWithValue("@code_a", set_data.code_a)
                s.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                s.Parameters.AddWithValue("@code_b", set_data.code_b)
                s.Parameters.AddWithValue("@code_da", set_data.code_da)
                s.Parameters.AddWithValue("@code_dy", set_data.code_dy)

                s.Parameters.AddWithValue("@sepordeBarhogog", sepordeBarhogog)
                s.Parameters.AddWithValue("@Bime", mabbime)
                ' Both branches bind 0 when NoeMali is not 3, because mabmaliyat was zeroed above
                ' in that case.
                If set_narmafzar.NoeMali <> 3 Then
                    s.Parameters.AddWithValue("@Maliyat", 0)
                Else
                    s.Parameters.AddWithValue("@Maliyat", mabmaliyat)
                End If
                s.Parameters.AddWithValue("@azafekarin", azafekari_n)
                s.Parameters.AddWithValue("@mamoriatn", mamoriat_n)
                s.Parameters.AddWithValue("@jimen", jime_n)
                s.Parameters.AddWithValue("@eidin", eidi_n)
                s.Parameters.AddWithValue("@mabalg_jozen", mabalg_joze_n)
                s.Parameters.AddWithValue("@PayanKar", payankar_n)
                s.Parameters.AddWithValue("@PayanKarn", payankar_n)
                s.Parameters.AddWithValue("@refahi", refahi_n)

                ' The insert runs only if at least one of the ten values is nonzero, so a person
                ' with all zeros gets no row. For example, every amount 0 except mabbime = 500
                ' still inserts.
                If refahi_n <> 0 Or payankar_n <> 0 Or mabalg_joze_n <> 0 _
                Or azafekari_n <> 0 Or mamoriat_n <> 0 Or jime_n <> 0 Or eidi_n <> 0 _
                Or sepordeBarhogog <> 0 Or mabbime <> 0 Or mabmaliyat <> 0 Then
                    s.ExecuteNonQuery()
                End If

                ' Both grids are reloaded even when the nonzero test skipped the insert.
                dg1_show()
                dg2_show()

            End If
        Else
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Deletes the p_As_Pardakht_Hogog row of the person current in DataGridView2, matched on all
    ''' eight key columns.
    ''' </summary>
    Private Sub ButtonX4_Click(sender As Object, e As EventArgs) Handles ButtonX4.Click
        clik = True
        ' The guards need a non-empty DataGridView2 whose current cell is selected. Any exception
        ' while checking, such as having no current cell, shows the same message and exits.
        Try
            If DataGridView2.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If DataGridView2.CurrentCell.Selected = False Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' The delete runs outside the Try, so a failure here leaves the handler with an unhandled
        ' exception and skips the grid refresh.
        Dim s As New SqlClient.SqlCommand
        s.CommandType = CommandType.Text
        s.Connection = ClsFunction.setcon()
        s.CommandText = " delete  from p_As_Pardakht_Hogog" & KeyCondition
        AddKeyParameters(s)
        s.ExecuteNonQuery()

        dg1_show()
        dg2_show()

    End Sub


    ''' <summary>
    ''' Saves a finished DataGridView2 edit to the database, caps the edited amount and recomputes
    ''' the row and grand totals.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit

        ' Any exception ends the handler with an error message. Steps after the failing one, including
        ' the total refresh, do not run.
        Try

            ' Cells 10, 11 and 12 are written back on every edit, whichever column changed, so
            ' editing any column also saves their current grid values.
            Dim s As New SqlClient.SqlCommand
            s.CommandType = CommandType.Text
            s.Connection = ClsFunction.setcon()
            s.CommandText = " update   p_As_Pardakht_Hogog set sepordeBarhogog=@sepordeBarhogog, Bime=@Bime,Maliyat=@Maliyat" & KeyCondition
            ' A cell whose Value is Nothing makes ToString throw, and the Catch reports it. Empty
            ' or non-numeric text becomes 0 through Val.
            s.Parameters.AddWithValue("@sepordeBarhogog", Val(DataGridView2.CurrentRow.Cells(10).Value.ToString))
            s.Parameters.AddWithValue("@Bime", Val(DataGridView2.CurrentRow.Cells(11).Value.ToString))
            s.Parameters.AddWithValue("@Maliyat", Val(DataGridView2.CurrentRow.Cells(12).Value.ToString))
            AddKeyParameters(s)
            s.ExecuteNonQuery()

            ' Each of columns 3 to 8 is capped by its own column: 3 by 16, 4 by 17, 5 by 18, 6 by
            ' 19, 8 by 20 and 7 by 21. For example, entering 1200 in column 3 when cell 16 holds
            ' 1000 shows the message, sets the cell to 1000 and saves 1000 to azafekari.
            If DataGridView2.CurrentCell.ColumnIndex = 3 Then
                If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.CurrentRow.Cells(16).Value.ToString) Then
                    Pmsgbox.ShowMessage(1, "مبلغ وارد شده از مبلغ قابل پرداخت بیشتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentRow.Cells(16).Value.ToString)
                End If
                s = New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                s.CommandText = "update  p_As_Pardakht_Hogog set azafekari=@value" & KeyCondition
                s.Parameters.AddWithValue("@value", Val(DataGridView2.CurrentCell.Value.ToString))
                AddKeyParameters(s)
                s.ExecuteNonQuery()
            End If
            If DataGridView2.CurrentCell.ColumnIndex = 4 Then
                If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.CurrentRow.Cells(17).Value.ToString) Then
                    Pmsgbox.ShowMessage(1, "مبلغ وارد شده از مبلغ قابل پرداخت بیشتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentRow.Cells(17).Value.ToString)
                End If
                s = New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                s.CommandText = "update  p_As_Pardakht_Hogog set mamoriat=@value" & KeyCondition
                s.Parameters.AddWithValue("@value", Val(DataGridView2.CurrentCell.Value.ToString))
                AddKeyParameters(s)
                s.ExecuteNonQuery()
            End If
            If DataGridView2.CurrentCell.ColumnIndex = 5 Then
                If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.CurrentRow.Cells(18).Value.ToString) Then
                    Pmsgbox.ShowMessage(1, "مبلغ وارد شده از مبلغ قابل پرداخت بیشتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentRow.Cells(18).Value.ToString)
                End If
                s = New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                s.CommandText = "update  p_As_Pardakht_Hogog set jime=@value" & KeyCondition
                s.Parameters.AddWithValue("@value", Val(DataGridView2.CurrentCell.Value.ToString))
                AddKeyParameters(s)
                s.ExecuteNonQuery()
            End If
            ' Column 6 applies the same cap but lowers the value without showing a message.
            If DataGridView2.CurrentCell.ColumnIndex = 6 Then
                If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.CurrentRow.Cells(19).Value.ToString) Then
                    DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentRow.Cells(19).Value.ToString)
                End If
                s = New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                s.CommandText = "update  p_As_Pardakht_Hogog set eidi=@value" & KeyCondition
                s.Parameters.AddWithValue("@value", Val(DataGridView2.CurrentCell.Value.ToString))
                AddKeyParameters(s)
                s.ExecuteNonQuery()
            End If
            ' Column 8 is checked before column 7, but only one branch can match an edit, so the
            ' order does not change the result.
            If DataGridView2.CurrentCell.ColumnIndex = 8 Then
                If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.CurrentRow.Cells(20).Value.ToString) Then
                    Pmsgbox.ShowMessage(1, "مبلغ وارد شده از مبلغ قابل پرداخت بیشتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentRow.Cells(20).Value.ToString)
                End If
                s = New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                s.CommandText = "update  p_As_Pardakht_Hogog set mabalg_joze=@value" & KeyCondition
                s.Parameters.AddWithValue("@value", Val(DataGridView2.CurrentCell.Value.ToString))
                AddKeyParameters(s)
                s.ExecuteNonQuery()
            End If
            If DataGridView2.CurrentCell.ColumnIndex = 7 Then

                If Val(DataGridView2.CurrentCell.Value.ToString) > Val(DataGridView2.CurrentRow.Cells(21).Value.ToString) Then
                    Pmsgbox.ShowMessage(1, "مبلغ وارد شده از مبلغ قابل پرداخت بیشتر می باشد", "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    DataGridView2.CurrentCell.Value = Val(DataGridView2.CurrentRow.Cells(21).Value.ToString)
                End If
                s = New SqlClient.SqlCommand
                s.CommandType = CommandType.Text
                s.Connection = ClsFunction.setcon()
                s.CommandText = "update  p_As_Pardakht_Hogog set PayanKar=@value" & KeyCondition
                s.Parameters.AddWithValue("@value", Val(DataGridView2.CurrentCell.Value.ToString))
                AddKeyParameters(s)
                s.ExecuteNonQuery()
            End If
            ' This sum of cells 3 to 8 for the current row is recomputed by the loop below, which
            ' also adds cell 22, so the loop's value is the one left in cell 9.
            DataGridView2.CurrentRow.Cells(9).Value = Val(DataGridView2.CurrentRow.Cells(3).Value.ToString) + Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) _
                                                 + Val(DataGridView2.CurrentRow.Cells(5).Value.ToString) + Val(DataGridView2.CurrentRow.Cells(6).Value.ToString) +
                                                 Val(DataGridView2.CurrentRow.Cells(7).Value.ToString) + Val(DataGridView2.CurrentRow.Cells(8).Value.ToString)
            ' x collects each row's cell 9 plus cells 10, 11 and 12 over the whole grid.
            Dim x As Double = 0
            If DataGridView2.Rows.Count > 0 Then
                For k As Integer = 0 To DataGridView2.Rows.Count - 1
                    ' For example, a row with cells 3 to 8 of 100, 0, 0, 0, 50 and 0 and cell 22
                    ' of 20 gets 170 in cell 9. With cells 10 to 12 of 30, 10 and 5, it adds 215
                    ' to x.
                    DataGridView2.Rows(k).Cells(9).Value = Val(DataGridView2.Rows(k).Cells(3).Value.ToString) + Val(DataGridView2.Rows(k).Cells(4).Value.ToString) _
                                                 + Val(DataGridView2.Rows(k).Cells(5).Value.ToString) + Val(DataGridView2.Rows(k).Cells(6).Value.ToString) +
                                                 Val(DataGridView2.Rows(k).Cells(7).Value.ToString) + Val(DataGridView2.Rows(k).Cells(8).Value.ToString) + Val(DataGridView2.Rows(k).Cells(22).Value.ToString)
                    x = x + Val(DataGridView2.Rows(k).Cells(9).Value.ToString) + Val(DataGridView2.Rows(k).Cells(10).Value.ToString) + Val(DataGridView2.Rows(k).Cells(11).Value.ToString) + Val(DataGridView2.Rows(k).Cells(12).Value.ToString)
                Next
                ' The grand total is shown in this form's t7 and in t8 on
                ' M_Frm_As_Pardakht_Hogog1A, with the Double converted to text.
                t7.Text = x
                M_Frm_As_Pardakht_Hogog1A.t8.Text = x
            End If
        Catch ex As Exception
            ' The exception's own text is shown here, not the fixed message the buttons use.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try

    End Sub

End Class
