' Maintains three grids of opening-period customer cheques, each with a per-fiscal-year
' "registered" flag that locks or unlocks editing: DataGridView1 with TextBox10, DataGridView2
' with TextBox2, and DataGridView3 with TextBox3. Each sabt variant first runs its del_k cleanup,
' which deletes incomplete rows from the cheque table and its linked cheque table and then
' renumbers r from 1. It then asks for confirmation and writes "1" to its own column of falag_form
' for codesalmali; the matching b_sabt variant writes "0" to undo this. All six sabt and b_sabt
' variants proceed only when noe() does not return 1 and Form_moro_asnad_a.b_hasab is True. Edits
' in DataGridView2 trigger the per-cell checks and then a refresh of the sum and count totals in
' TextBox5 and TextBox4.
Imports Fensaro
Imports System.Data.SqlClient
Partial Public Class Form_chek_aval_dore_moshtary_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared form field; in the code shown it is set only by DataGridView2_CellEndEdit, to 0 when
    ''' the edited cell is on the grid's last row and to 1 otherwise, before the chek_data*_1 calls
    ''' run.
    ''' </summary>
    Dim i1 As Integer
#Region "sabt"

    ''' <summary>
    ''' Registers the DataGridView1 sheet by setting sabt_chek_aval_m_n_s to "1", after cleanup and
    ''' a Yes answer. The flag is only set, and nothing here is inserted.
    ''' </summary>
    Private Sub sabt()
        Dim nbs As Integer
        ' When noe returns 1 the method only shows a notice and writes nothing.
        nbs = noe()
        If nbs = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else


            ' If b_hasab is not True the whole method does nothing and shows no message.
            If Form_moro_asnad_a.b_hasab = True Then

                ' TextBox10 mirrors the flag, so "1" means the sheet is already registered and the
                ' else branch only informs the user. Trim lets " 1" count as registered too.
                If Trim(Me.TextBox10.Text) <> "1" Then

                    ' Cleanup runs before the row count is checked, so a grid that held only
                    ' incomplete rows is treated as empty and is not registered.
                    del_k1()


                    If DataGridView1.Rows.Count > 0 Then

                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then



                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            ' Only the falag_form row for the current fiscal year (codesalmali) is
                            ' changed. The affected row count is not read, so TextBox10 becomes
                            ' "1" even if no row matched.
                            cmd.CommandText = " update falag_form set sabt_chek_aval_m_n_s=@sabt_chek_aval_m_n_s where  salmali=@salmali"
                            cmd.CommandType = System.Data.CommandType.Text
                            cmd.Parameters.AddWithValue("@sabt_chek_aval_m_n_s", "1")
                            cmd.Parameters.AddWithValue("@salmali", codesalmali)



                            cmd.ExecuteNonQuery()
                            ' Setting the text raises TextBox10_TextChanged, which makes
                            ' DataGridView1 fully read-only.
                            Me.TextBox10.Text = "1"

                        End If

                    Else
                        Pmsgbox.ShowMessage(1, "فرم فوق خالی میباشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
        End If
    End Sub

#End Region

#Region "b_sabt"
    ''' <summary>
    ''' Reverses sabt by writing "0" to sabt_chek_aval_m_n_s. No grid rows are touched, and del_k1
    ''' is not called.
    ''' </summary>
    Private Sub b_sabt()
        Dim nbs As Integer
        nbs = noe()
        If nbs = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Form_moro_asnad_a.b_hasab = True Then


                ' Reversal is offered only while the sheet is registered; otherwise the else
                ' branch shows a notice.
                If Trim(Me.TextBox10.Text) = "1" Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update falag_form set sabt_chek_aval_m_n_s=@sabt_chek_aval_m_n_s where salmali=@salmali"
                        cmd.CommandType = System.Data.CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt_chek_aval_m_n_s", "0")
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)

                        cmd.ExecuteNonQuery()
                        ' Writing "0" raises TextBox10_TextChanged, which reopens DataGridView1
                        ' for editing except columns 0 and 8.
                        TextBox10.Text = "0"

                    End If

                Else

                    Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        End If
    End Sub

#End Region

#Region "sabt"

    ''' <summary>
    ''' Same flow as sabt, but for DataGridView2: del_k2 cleans it, TextBox2 holds its flag and the
    ''' falag_form column is sabt_chek_aval_m_n_b.
    ''' </summary>
    Private Sub sabt_1()
        Dim nbs As Integer
        nbs = noe()
        If nbs = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Form_moro_asnad_a.b_hasab = True Then

                ' TextBox2 is also read as a number in DataGridView2_CellEndEdit, where a value of
                ' 1 stops code_hasab2 and code_hasab4 from running.
                If Trim(Me.TextBox2.Text) <> "1" Then

                    ' Cleanup must come before the Rows.Count test for the same reason as in sabt.
                    del_k2()


                    If DataGridView2.Rows.Count > 0 Then

                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = " update falag_form set sabt_chek_aval_m_n_b=@sabt_chek_aval_m_n_b where  salmali=@salmali"
                            cmd.CommandType = System.Data.CommandType.Text
                            cmd.Parameters.AddWithValue("@sabt_chek_aval_m_n_b", "1")
                            cmd.Parameters.AddWithValue("@salmali", codesalmali)

                            cmd.ExecuteNonQuery()
                            ' From here on, Val(TextBox2) = 1, so column 7 and 9 edits in
                            ' DataGridView2 no longer call code_hasab4 or code_hasab2.
                            Me.TextBox2.Text = "1"

                        End If

                    Else
                        Pmsgbox.ShowMessage(1, "فرم فوق خالی میباشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
        End If
    End Sub

#End Region

#Region "b_sabt"
    ''' <summary>
    ''' Undo for sabt_1: writes "0" to sabt_chek_aval_m_n_b and clears TextBox2, after the same noe
    ''' and b_hasab checks.
    ''' </summary>
    Private Sub b_sabt_1()
        Dim nbs As Integer
        nbs = noe()
        If nbs = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Form_moro_asnad_a.b_hasab = True Then


                If Trim(Me.TextBox2.Text) = "1" Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update falag_form set sabt_chek_aval_m_n_b=@sabt_chek_aval_m_n_b where salmali=@salmali"
                        cmd.CommandType = System.Data.CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt_chek_aval_m_n_b", "0")
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)

                        cmd.ExecuteNonQuery()
                        ' With TextBox2 at "0", DataGridView2_CellEndEdit again runs code_hasab2
                        ' and code_hasab4 for editable cells in columns 9 and 7.
                        TextBox2.Text = "0"

                    End If

                Else

                    Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        End If
    End Sub

#End Region

#Region "sabt"

    ''' <summary>
    ''' Same flow as sabt for DataGridView3, using del_k3, TextBox3 and the sabt_chek_aval_m_v
    ''' column.
    ''' </summary>
    Private Sub sabt_2()
        Dim nbs As Integer
        nbs = noe()
        If nbs = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Form_moro_asnad_a.b_hasab = True Then

                ' TextBox3 is DataGridView3's flag; "1" means already registered.
                If Trim(Me.TextBox3.Text) <> "1" Then

                    ' Removes incomplete DataGridView3 rows before deciding whether the sheet is
                    ' empty.
                    del_k3()


                    If DataGridView3.Rows.Count > 0 Then

                        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                            Dim cmd As New SqlCommand
                            cmd.Connection = Form_voroda.con
                            cmd.CommandText = " update falag_form set sabt_chek_aval_m_v=@sabt_chek_aval_m_v where  salmali=@salmali"
                            cmd.CommandType = System.Data.CommandType.Text
                            cmd.Parameters.AddWithValue("@sabt_chek_aval_m_v", "1")
                            cmd.Parameters.AddWithValue("@salmali", codesalmali)

                            cmd.ExecuteNonQuery()
                            Me.TextBox3.Text = "1"

                        End If

                    Else
                        Pmsgbox.ShowMessage(1, "فرم فوق خالی میباشد", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت شده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If

            End If
        End If
    End Sub

#End Region

#Region "b_sabt"
    ''' <summary>
    ''' Undo for sabt_2: writes "0" to sabt_chek_aval_m_v and sets TextBox3 to "0" after
    ''' confirmation.
    ''' </summary>
    Private Sub b_sabt_2()
        Dim nbs As Integer
        nbs = noe()
        If nbs = 1 Then
            Pmsgbox.ShowMessage(1, "حسابها بسته شده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            If Form_moro_asnad_a.b_hasab = True Then


                If Trim(Me.TextBox3.Text) = "1" Then
                    If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم فوق برگشت داده شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then


                        Dim cmd As New SqlCommand
                        cmd.Connection = Form_voroda.con
                        cmd.CommandText = " update falag_form set sabt_chek_aval_m_v=@sabt_chek_aval_m_v where salmali=@salmali"
                        cmd.CommandType = System.Data.CommandType.Text
                        cmd.Parameters.AddWithValue("@sabt_chek_aval_m_v", "0")
                        cmd.Parameters.AddWithValue("@salmali", codesalmali)

                        cmd.ExecuteNonQuery()
                        TextBox3.Text = "0"

                    End If

                Else

                    Pmsgbox.ShowMessage(1, "فرم با مشخصات فوق ثبت نشده است ", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
            End If
        End If
    End Sub
#End Region

#Region "del_k1"

    ''' <summary>
    ''' Deletes every DataGridView1 row with a missing required field from
    ''' check_avaldore_moshtary_nazdesandog and chek_nazde_sandog, then closes the gaps in r. The
    ''' deletes work on the database, not on the grid, so the loop still sees the original rows.
    ''' </summary>
    Private Sub del_k1()
        For r = 0 To Me.DataGridView1.Rows.Count - 1
            ' A row counts as incomplete if Val of any of cells 1, 2, 3, 4 or 7 is 0. Val also
            ' returns 0 for empty or non-numeric text, so "abc" and "" both count as missing.
            If Val(DataGridView1.Rows(r).Cells(1).Value.ToString) = 0 Or Val(DataGridView1.Rows(r).Cells(2).Value.ToString) = 0 Or Val(DataGridView1.Rows(r).Cells(3).Value.ToString) = 0 Or Val(DataGridView1.Rows(r).Cells(4).Value.ToString) = 0 Or Val(DataGridView1.Rows(r).Cells(7).Value.ToString) = 0 Then
                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                cmd2.CommandText = " delete from check_avaldore_moshtary_nazdesandog where r=@r and salmali=@salmali"
                cmd2.CommandType = System.Data.CommandType.Text
                ' Cell 0 carries the row number r used as the key within the fiscal year, and it
                ' is passed as text.
                cmd2.Parameters.AddWithValue("@r", "" & DataGridView1.Rows(r).Cells(0).Value)
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                cmd2.CommandText = " delete from chek_nazde_sandog where code_chek=@code_chek and salmali=@salmali"
                cmd2.CommandType = System.Data.CommandType.Text
                ' Cell 9 links to the cheque record. Val then CStr normalises it, so "0012"
                ' becomes "12" before the match.
                cmd2.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView1.Rows(r).Cells(9).Value.ToString)))
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.ExecuteNonQuery()
            End If
        Next
        ' data_show is called between the deletes and the renumbering, so the renumber loop reads
        ' r values from the grid after that call.
        data_show()
        If DataGridView1.Rows.Count > 0 Then

            ' Renumbers the remaining rows 1..n in grid order. For example, rows with r 1, 3, 4
            ' become 1, 2, 3. With ascending r, each new value i+1 never exceeds the row's old
            ' value, so no update hits a row still waiting its turn.
            For i = 0 To DataGridView1.Rows.Count - 1

                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update check_avaldore_moshtary_nazdesandog set r=@r  where salmali=@salmali and r=@r_old"
                cmd.CommandType = System.Data.CommandType.Text
                cmd.Parameters.AddWithValue("@r", i + 1)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                ' Matches on the old r taken from cell 0, so each update changes the one row that
                ' carried that number.
                cmd.Parameters.AddWithValue("@r_old", Val(DataGridView1.Rows(i).Cells(0).Value.ToString))

                cmd.ExecuteNonQuery()
            Next
        End If
        ' Calls data_show again so the grid is read after the renumbering.
        data_show()


    End Sub

#End Region


#Region "del_k2"

    ''' <summary>
    ''' Same delete-and-renumber pass as del_k1, for DataGridView2,
    ''' check_avaldore_moshtary_nazdebank and chek_nazde_bank.
    ''' </summary>
    Private Sub del_k2()
        For r = 0 To Me.DataGridView2.Rows.Count - 1
            ' This grid has one more required cell than DataGridView1: cell 9 must also be
            ' non-zero.
            If Val(DataGridView2.Rows(r).Cells(1).Value.ToString) = 0 Or Val(DataGridView2.Rows(r).Cells(2).Value.ToString) = 0 Or Val(DataGridView2.Rows(r).Cells(3).Value.ToString) = 0 Or Val(DataGridView2.Rows(r).Cells(4).Value.ToString) = 0 Or Val(DataGridView2.Rows(r).Cells(7).Value.ToString) = 0 Or Val(DataGridView2.Rows(r).Cells(9).Value.ToString) = 0 Then
                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                cmd2.CommandText = " delete from check_avaldore_moshtary_nazdebank where r=@r and salmali=@salmali"
                cmd2.CommandType = System.Data.CommandType.Text
                cmd2.Parameters.AddWithValue("@r", "" & DataGridView2.Rows(r).Cells(0).Value)
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                cmd2.CommandText = " delete from chek_nazde_bank where code_chek=@code_chek and salmali=@salmali"
                cmd2.CommandType = System.Data.CommandType.Text
                ' Here the link to chek_nazde_bank sits in cell 11, not cell 9.
                cmd2.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView2.Rows(r).Cells(11).Value.ToString)))
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.ExecuteNonQuery()
            End If
        Next
        data_show1()
        If DataGridView2.Rows.Count > 0 Then

            For i = 0 To DataGridView2.Rows.Count - 1

                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update check_avaldore_moshtary_nazdebank set r=@r  where salmali=@salmali and r=@r_old"
                cmd.CommandType = System.Data.CommandType.Text
                cmd.Parameters.AddWithValue("@r", i + 1)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                cmd.Parameters.AddWithValue("@r_old", Val(DataGridView2.Rows(i).Cells(0).Value.ToString))

                cmd.ExecuteNonQuery()
            Next
        End If
        data_show1()


    End Sub

#End Region


#Region "del_k3"

    ''' <summary>
    ''' Same delete-and-renumber pass for DataGridView3, check_avaldore_moshtary_vagozarshode and
    ''' chek_vagozarshode_moshtary, refreshed through data_show2.
    ''' </summary>
    Private Sub del_k3()
        For r = 0 To Me.DataGridView3.Rows.Count - 1
            If Val(DataGridView3.Rows(r).Cells(1).Value.ToString) = 0 Or Val(DataGridView3.Rows(r).Cells(2).Value.ToString) = 0 Or Val(DataGridView3.Rows(r).Cells(3).Value.ToString) = 0 Or Val(DataGridView3.Rows(r).Cells(4).Value.ToString) = 0 Or Val(DataGridView3.Rows(r).Cells(7).Value.ToString) = 0 Or Val(DataGridView3.Rows(r).Cells(9).Value.ToString) = 0 Then
                Dim cmd2 As New SqlCommand
                cmd2.Connection = Form_voroda.con
                cmd2.CommandText = " delete from check_avaldore_moshtary_vagozarshode where r=@r and salmali=@salmali"
                cmd2.CommandType = System.Data.CommandType.Text
                cmd2.Parameters.AddWithValue("@r", "" & DataGridView3.Rows(r).Cells(0).Value)
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.ExecuteNonQuery()
                cmd2.Parameters.Clear()
                cmd2.CommandText = " delete from chek_vagozarshode_moshtary where code_chek=@code_chek and salmali=@salmali"
                cmd2.CommandType = System.Data.CommandType.Text
                ' As in del_k2, cell 9 is a required field, while the cheque link comes from cell
                ' 11.
                cmd2.Parameters.AddWithValue("@code_chek", CStr(Val(DataGridView3.Rows(r).Cells(11).Value.ToString)))
                cmd2.Parameters.AddWithValue("@salmali", codesalmali)
                cmd2.ExecuteNonQuery()
            End If
        Next
        data_show2()
        If DataGridView3.Rows.Count > 0 Then

            For i = 0 To DataGridView3.Rows.Count - 1

                Dim cmd As New SqlCommand
                cmd.Connection = Form_voroda.con
                cmd.CommandText = " update check_avaldore_moshtary_vagozarshode set r=@r  where salmali=@salmali and r=@r_old"
                cmd.CommandType = System.Data.CommandType.Text
                cmd.Parameters.AddWithValue("@r", i + 1)
                cmd.Parameters.AddWithValue("@salmali", codesalmali)
                cmd.Parameters.AddWithValue("@r_old", Val(DataGridView3.Rows(i).Cells(0).Value.ToString))

                cmd.ExecuteNonQuery()
            Next
        End If
        data_show2()


    End Sub

#End Region

    ''' <summary>
    ''' Keeps DataGridView1's editability in step with its registered flag whenever TextBox10
    ''' changes, including the changes made by sabt and b_sabt.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Trim(Me.TextBox10.Text) = "1" Then
            Me.DataGridView1.ReadOnly = True
        Else
            Me.DataGridView1.ReadOnly = False
            ' Columns 0 (row number r) and 8 stay locked even while the sheet is open. They are
            ' set after the grid-level ReadOnly is cleared.
            Me.DataGridView1.Columns(8).ReadOnly = True
            Me.DataGridView1.Columns(0).ReadOnly = True
        End If
    End Sub

    ''' <summary>
    ''' Closes the form; any cell edit already saved stays saved.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Me.Close()
    End Sub


    ''' <summary>
    ''' Clicking a cell in column 0 selects the whole row. Any exception, such as when no cell is
    ''' current, is swallowed.
    ''' </summary>
    Private Sub DataGridView2_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellClick
        Try
            If DataGridView2.CurrentCell.ColumnIndex = 0 Then
                DataGridView2.CurrentRow.Selected = True
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs after each DataGridView2 cell edit: it normalises the value, runs the check routines in
    ''' a fixed order, saves through sabt2_2 and then recounts the totals from the database.
    ''' </summary>
    Private Sub DataGridView2_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEndEdit
        Try
            If DataGridView2.CurrentCell.ColumnIndex = 1 Then
                ' Column 1 is made non-negative, so -250 becomes 250. If the value cannot be made
                ' a number, the exception is swallowed and the cell keeps what was typed.
                DataGridView2.CurrentCell.Value = Math.Abs(DataGridView2.CurrentCell.Value)
            End If
        Catch ex As Exception
        End Try

        If DataGridView2.CurrentCell.ColumnIndex = 3 Or DataGridView2.CurrentCell.ColumnIndex = 4 Then
            ' pad_date regroups the date as 4/2/2. For example, 12345678 and 1234/56/78 both end
            ' up as "1234/56/78". A cleared cell stays empty.
            Dim d As String = Trim(Convert.ToString(DataGridView2.CurrentCell.Value))
            If d <> "" Then DataGridView2.CurrentCell.Value = pad_date(d)
        End If
        ' Resets the selection highlight of DataGridView2 rows to white after each edit.
        DataGridView2.RowsDefaultCellStyle.SelectionBackColor = Color.White
        ' i1 is set before the chek_data*_1 calls so that they can see whether the edited row is
        ' the grid's last row (0) or an earlier one (1).
        If DataGridView2.CurrentCell.RowIndex = DataGridView2.RowCount - 1 Then
            i1 = 0
        Else
            i1 = 1
        End If
        ' The four checks always run in this order, before any account-code lookup and before the
        ' save.
        chek_data1_1()
        chek_data2_1()
        chek_data3_1()
        chek_data4_1()
        ' code_hasab2 runs only for an editable column 9 cell while the sheet is unregistered,
        ' that is while Val(TextBox2) is not 1; for example, "" gives 0 and lets it run.
        If DataGridView2.CurrentCell.ReadOnly = False And Val(Trim(Me.TextBox2.Text)) <> 1 And DataGridView2.CurrentCell.ColumnIndex = 9 Then
            code_hasab2()
        End If
        ' Column 7 gets the same guard and calls code_hasab4.
        If DataGridView2.CurrentCell.ReadOnly = False And Val(Trim(Me.TextBox2.Text)) <> 1 And DataGridView2.CurrentCell.ColumnIndex = 7 Then
            code_hasab4()
        End If
        ' sabt2_2 is called after the checks and lookups and before the totals are read.
        sabt2_2()
        ' Sums mablag over all of this fiscal year's rows in the bank-held table. It reads the
        ' table rather than the grid, so it covers every stored row.
        Me.TextBox5.Text = Trim(objDbfunctions.FunQry("SELECT sum(mablag) FROM check_avaldore_moshtary_nazdebank  where salmali='" & codesalmali & "'", ClsFunction.DataType.string).ToString)
        ' Counts this year's rows by r. Since del_k2 keeps r as 1..n, the count matches the
        ' highest row number right after a cleanup.
        Me.TextBox4.Text = Trim(objDbfunctions.FunQry("SELECT count(r) FROM check_avaldore_moshtary_nazdebank  where salmali='" & codesalmali & "'", ClsFunction.DataType.string).ToString)

    End Sub

    ''' <summary>
    ''' Same whole-row selection on a column-0 click as DataGridView2_CellClick, with exceptions
    ''' swallowed the same way.
    ''' </summary>
    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        Try
            If DataGridView3.CurrentCell.ColumnIndex = 0 Then
                DataGridView3.CurrentRow.Selected = True
            End If
        Catch ex As Exception
        End Try

    End Sub


End Class
