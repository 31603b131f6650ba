' Maintains the numbered payment lines in table pardakht3 for the document whose code is in t1,
' and checks check numbers for the row selected in DataGridView1. The two menu handlers either
' insert a blank line at the selected DataGridView3 row or delete that row. Each one renumbers
' column r so the lines stay consecutive, then calls db_show3 to reload the grid. Every statement
' filters on the same Fensaro.set_data keys and salmali value, so those must be set before the
' handlers run. test_sh_chek looks up moror_dasta_chek and records in dasta_chek_darad whether a
' matching check book exists. Option Compare Text makes the string comparisons here ignore case.
Option Compare Text

Imports System.Data.SqlClient

Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by test_sh_chek. It becomes True once a moror_dasta_chek row matches the codes in
    ''' columns 11 to 15 of the current DataGridView1 row. It is reset to False only after the
    ''' early-exit tests pass, so an early exit keeps the previous value.
    ''' </summary>
    Dim dasta_chek_darad As Boolean

    ''' <summary>
    ''' Inserts an empty line (amount 0, empty strings) at the position of the selected
    ''' DataGridView3 row, pushing that row and every later one down by one. Assumes column 0 holds
    ''' r and that r runs from 1 to Rows.Count in grid order.
    ''' </summary>
    Private Sub ToolStripMenuItem10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem10.Click


        Try
            ' Commits any pending cell edit so the values read below are current; a failure here
            ' is ignored.
            DataGridView3.EndEdit()
        Catch ex As Exception

        End Try

        Dim Cmd_u5 As SqlClient.SqlCommand
        Dim ii As Integer
        Try
            If DataGridView3.Rows.Count < 1 Then Exit Sub
            ' A missing CurrentCell throws here and lands in the Catch, which shows the same
            ' selection error and stops.
            If Not DataGridView3.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        ' Stops when test_shabake returns False; the message names the code in t1 and the user in
        ' namekarbar.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If
        If Trim(t1.Text) <> "" Then
            ' Lines can change only while t4 is zero; otherwise the Else branch just shows a
            ' message.
            If Val(t4.Text) = 0 Then
                If DataGridView3.Rows.Count > 0 Then
                    ' Counts downward so each row moves into a slot that has already been vacated.
                    ' Going upward, moving r=3 to 4 would make the next update (r_old=4) match
                    ' both rows. Example: with 5 rows and r=3 selected, ii runs 5, 4, 3, giving
                    ' 5→6, 4→5 and 3→4, which frees r=3.
                    For ii = DataGridView3.Rows.Count To DataGridView3.CurrentRow.Cells.Item(0).Value Step -1
                        Cmd_u5 = New SqlClient.SqlCommand
                        With Cmd_u5
                            .Connection = ClsFunction.setcon()
                            .CommandText = " update pardakht3 set r=@r  where code_d=@code_d  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and salmali=@salmali and r=@r_old"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@r", ii + 1)
                            .Parameters.AddWithValue("@code_d", t1.Text)
                            .Parameters.AddWithValue("@code_a", Fensaro.set_data.code_a)
                            .Parameters.AddWithValue("@code_sh", Fensaro.set_data.code_sh)
                            .Parameters.AddWithValue("@code_b", Fensaro.set_data.code_b)
                            .Parameters.AddWithValue("@code_da", Fensaro.set_data.code_da)
                            .Parameters.AddWithValue("@code_dy", Fensaro.set_data.code_dy)
                            .Parameters.AddWithValue("@salmali", Fensaro.set_data.id_salmali)
                            .Parameters.AddWithValue("@r_old", ii)
                            .ExecuteNonQuery()
                        End With
                    Next
                    Dim cmd_3 As New SqlCommand
                    With cmd_3
                        .Connection = ClsFunction.setcon()
                        .CommandText = "insert into pardakht3(r, salmali, code_d, code_a, code_sh, code_b, code_da, code_dy, mablag_nagd, sh_phish, date_fish, babat)values(@r, @salmali, @code_d, @code_a, @code_sh, @code_b, @code_da, @code_dy, @mablag_nagd, @sh_phish, @date_fish, @babat)"
                        ' The new line takes the selected row's old r, the slot freed by the loop
                        ' above.
                        .Parameters.AddWithValue("@r", Val(DataGridView3.CurrentRow.Cells.Item(0).Value.ToString))
                        .Parameters.AddWithValue("@salmali", Fensaro.set_data.id_salmali)
                        .Parameters.AddWithValue("@code_d", t1.Text)
                        .Parameters.AddWithValue("@code_a", Fensaro.set_data.code_a)
                        .Parameters.AddWithValue("@code_sh", Fensaro.set_data.code_sh)
                        .Parameters.AddWithValue("@code_b", Fensaro.set_data.code_b)
                        .Parameters.AddWithValue("@code_da", Fensaro.set_data.code_da)
                        .Parameters.AddWithValue("@code_dy", Fensaro.set_data.code_dy)
                        .Parameters.AddWithValue("@mablag_nagd", 0)
                        .Parameters.AddWithValue("@sh_phish", "")
                        .Parameters.AddWithValue("@date_fish", "")
                        .Parameters.AddWithValue("@babat", "")
                        .ExecuteNonQuery()
                    End With
                    ' Reloads the grid so it shows the shifted numbering and the new line.
                    db_show3()
                End If
            Else

                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Deletes the selected DataGridView3 line after a Yes confirmation, then closes the gap by
    ''' moving every later line up one. Uses the same column-0 r numbering as the insert handler.
    ''' </summary>
    Private Sub ToolStripMenuItem11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem11.Click

        Try
            DataGridView3.EndEdit()
        Catch ex As Exception

        End Try

        Dim Cmd_u5 As SqlClient.SqlCommand
        Dim II As Integer
        Try
            If DataGridView3.Rows.Count < 1 Then Exit Sub
            If Not DataGridView3.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try

        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        ' Both conditions must hold; if either fails, only the message in the Else branch is
        ' shown.
        If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then
            If DataGridView3.Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView3.CurrentRow.Cells.Item(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim cmd_3 As New SqlCommand
                    With cmd_3
                        .Connection = ClsFunction.setcon()
                        .CommandText = " delete from pardakht3 where  id=@id  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and  r=@r and code_d=@code_d and salmali=@salmali"
                        .CommandType = CommandType.Text
                        ' The row is matched by the id in column 5 together with its r and the
                        ' shared keys, so if the id and r do not agree, nothing is deleted.
                        .Parameters.AddWithValue("@id", Val(DataGridView3.CurrentRow.Cells.Item(5).Value.ToString))
                        .Parameters.AddWithValue("@code_a", Fensaro.set_data.code_a & "")
                        .Parameters.AddWithValue("@code_sh", Fensaro.set_data.code_sh & "")
                        .Parameters.AddWithValue("@code_b", Fensaro.set_data.code_b & "")
                        .Parameters.AddWithValue("@code_da", Fensaro.set_data.code_da & "")
                        .Parameters.AddWithValue("@code_dy", Fensaro.set_data.code_dy & "")
                        .Parameters.AddWithValue("@r", DataGridView3.CurrentRow.Cells.Item(0).Value & "")
                        .Parameters.AddWithValue("@code_d", t1.Text)
                        .Parameters.AddWithValue("@salmali", Fensaro.set_data.id_salmali)
                        .ExecuteNonQuery()
                    End With
                    ' Rows.Count still includes the deleted line because the grid is not reloaded
                    ' until db_show3, so the loop reaches the last r. Ascending order fills each
                    ' freed slot before the next row leaves its own. Example: with 5 rows,
                    ' deleting r=3 makes II run 4 and 5, giving 4→3 and 5→4.
                    For II = DataGridView3.CurrentRow.Cells.Item(0).Value + 1 To DataGridView3.Rows.Count
                        Cmd_u5 = New SqlClient.SqlCommand
                        With Cmd_u5
                            .Connection = ClsFunction.setcon()
                            .CommandText = " update pardakht3 set r=@r  where code_d=@code_d and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and salmali=@salmali and r=@r_old"
                            .CommandType = CommandType.Text
                            .Parameters.AddWithValue("@r", II - 1)
                            .Parameters.AddWithValue("@code_d", t1.Text)
                            .Parameters.AddWithValue("@code_a", Fensaro.set_data.code_a & "")
                            .Parameters.AddWithValue("@code_sh", Fensaro.set_data.code_sh & "")
                            .Parameters.AddWithValue("@code_b", Fensaro.set_data.code_b & "")
                            .Parameters.AddWithValue("@code_da", Fensaro.set_data.code_da & "")
                            .Parameters.AddWithValue("@code_dy", Fensaro.set_data.code_dy & "")
                            .Parameters.AddWithValue("@salmali", Fensaro.set_data.id_salmali)
                            .Parameters.AddWithValue("@r_old", II)
                            .ExecuteNonQuery()
                        End With
                    Next
                    db_show3()
                End If
            End If
        Else

            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick

    End Sub
    ''' <summary>
    ''' Returns False only in one case: the current DataGridView1 row has a positive amount on a
    ''' check book found in moror_dasta_chek, but its check number in column 4 is not listed there
    ''' with vazeat '0', empty or null. Every other path returns True, and so does any exception,
    ''' since False is set only as the last step.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        Try

            test_sh_chek = True
            ' When sh is False, no check is done and the result stays True.
            If sh = False Then Exit Function
            Try

                ' chek is read from column 12; if reading fails, it counts as False.
                chek = DataGridView1.CurrentRow.Cells.Item(12).Value
            Catch ex As Exception
                chek = False
            End Try
            ' Only a row with column 11 equal to 1, column 12 equal to code_k_bank, a true chek
            ' and a nonzero column 14 goes on to the lookup; every other row passes.
            If (Val(DataGridView1.CurrentRow.Cells.Item(11).Value.ToString) <> 1) Or (Val(DataGridView1.CurrentRow.Cells.Item(12).Value.ToString) <> code_k_bank) Or chek = False Or Val(DataGridView1.CurrentRow.Cells.Item(14).Value.ToString) = 0 Then Exit Function
            dasta_chek_darad = False
            Dim dt1 As DataTable
            ' The first query only asks whether a check book matches these column codes, the
            ' shared keys and salmali.
            dt1 = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & Val(DataGridView1.CurrentRow.Cells.Item(11).Value.ToString) & "'and code_a='" & Fensaro.set_data.code_a & "'  and code_sh='" & Fensaro.set_data.code_sh & "' and code_b='" & Fensaro.set_data.code_b & "' and code_da='" & Fensaro.set_data.code_da & "' and code_dy='" & Fensaro.set_data.code_dy & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells.Item(12).Value.ToString) & "'and code_mb ='" & Val(DataGridView1.CurrentRow.Cells.Item(13).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells.Item(14).Value.ToString) & "'  and  code_t2b ='" & Val(DataGridView1.CurrentRow.Cells.Item(15).Value.ToString) & "'  and   salmali='" & Fensaro.set_data.id_salmali & "' ", ClsFunction.DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                dasta_chek_darad = True
                ' An amount of zero or less in column 3 skips the number check. A value CDec
                ' cannot convert throws, and the Catch leaves the result True.
                If CDec(DataGridView1.CurrentRow.Cells.Item(3).Value.ToString) > 0 Then
                    ' The second query adds the exact check number from column 4 and accepts it
                    ' only when vazeat is '0', empty or null.
                    dt1 = objDbfunctions.FunQry(" SELECT sh_chek FROM moror_dasta_chek where  code_gb ='" & Val(DataGridView1.CurrentRow.Cells.Item(11).Value.ToString) & "'  and  code_kb ='" & Val(DataGridView1.CurrentRow.Cells.Item(12).Value.ToString) & "'and code_a='" & Fensaro.set_data.code_a & "'  and code_sh='" & Fensaro.set_data.code_sh & "' and code_b='" & Fensaro.set_data.code_b & "' and code_da='" & Fensaro.set_data.code_da & "' and code_dy='" & Fensaro.set_data.code_dy & "' and code_mb ='" & Val(DataGridView1.CurrentRow.Cells.Item(13).Value.ToString) & "' and  code_tb ='" & Val(DataGridView1.CurrentRow.Cells.Item(14).Value.ToString) & "'  and  code_t2b ='" & Val(DataGridView1.CurrentRow.Cells.Item(15).Value.ToString) & "'  and   salmali='" & Fensaro.set_data.id_salmali & "' and sh_chek='" & Val(DataGridView1.CurrentRow.Cells.Item(4).Value.ToString) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)

                    If dt1.Rows.Count < 1 Then

                        ' The error is shown only while the user is in column 4; called from any
                        ' other column, the check still fails but shows nothing.
                        If DataGridView1.CurrentCell.ColumnIndex = 4 Then
                            Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)


                        End If
                        test_sh_chek = False
                    End If
                End If
            Else
                ' No matching check book was found, so the check number is not checked.
                test_sh_chek = True
            End If
        Catch ex As Exception

        End Try
    End Function
End Class
