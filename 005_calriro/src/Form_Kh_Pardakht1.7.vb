' Two menu handlers edit the numbered rows of the pardakht2 table for the record keyed by t1.Text,
' and keep the matching r_d numbers in pardakht2tarikhtagir in step. The insert handler shifts
' every r from the current row's number upward by one and adds a new row in the freed slot. The
' delete handler removes the current row from pardakht_daramad, pardakht2 and
' pardakht2tarikhtagir, then shifts the later numbers down by one. Every statement is scoped by
' the same shared values: code_a, code_sh, code_b, code_da, code_dy, id_salmali and noepay. Both
' handlers check test_shabake first, and only change data while Val(t4.Text) is 0 and
' SaveToolStripButton is enabled. chek_in_sandog guards deletion, and max_id_daryaft supplies the
' identity reseed value after a delete.
Option Compare Text

Imports Microsoft.Office.Interop
Imports System.Data.SqlClient

Partial Public Class Form_Kh_Pardakht1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name shown in the error message when test_shabake returns False; nothing in these handlers
    ''' assigns it.
    ''' </summary>
    Private namekarbar As String

    ''' <summary>
    ''' Inserts a blank-slot row at the current grid row by renumbering rows at and after it, then
    ''' copying the current row's account columns into a new pardakht2 row.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(sender As Object, e As EventArgs)

        ' Commits any pending cell edit, so values read from the grid later match what was typed;
        ' a failure here is ignored.
        Try
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        ' Stops with the same error message both when the current cell is not selected and when
        ' checking it throws, for example because there is no current cell.
        Try
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If Not DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

        ' When test_shabake is False, the message includes t1.Text and namekarbar, focus returns
        ' to t1, and nothing is written.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        ' A blank or whitespace-only t1 ends the handler silently, with no message.
        If Trim(t1.Text) <> "" Then

            ' Rows may only change while Val(t4.Text) is 0 and saving is enabled; otherwise the
            ' else branch shows an information message.
            If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then
                If DataGridView1.Rows.Count > 0 Then

                    ' The current row's first cell holds its r number; a non-numeric value throws
                    ' here, outside any Try.
                    Dim r As Integer = DataGridView1.CurrentRow.Cells(0).Value

                    ' Walks downward so that no number collides with one not yet moved. With rows
                    ' r=1..5 and the current row at r=3, it moves 5→6, then 4→5, then 3→4, leaving
                    ' 3 free for the insert. Going upward, 3→4 would then be caught by the 4→5
                    ' step.
                    For i As Integer = DataGridView1.Rows.Count To r Step -1
                        Dim cmd As New SqlClient.SqlCommand
                        cmd.Connection = ClsFunction.setcon()
                        ' Matches only rows of this code_d, salmali and noe within the shared
                        ' scope, so other records' numbering is untouched.
                        cmd.CommandText = " update pardakht2 set r=@r  where code_d=@code_d  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and salmali=@salmali and  noe=@noe  and r=@r_old"
                        cmd.CommandType = CommandType.Text
                        cmd.Parameters.AddWithValue("@r", i + 1)
                        cmd.Parameters.AddWithValue("@code_d", t1.Text)
                        cmd.Parameters.AddWithValue("@code_a", code_a)
                        cmd.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd.Parameters.AddWithValue("@code_b", code_b)
                        cmd.Parameters.AddWithValue("@code_da", code_da)
                        cmd.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd.Parameters.AddWithValue("@salmali", id_salmali)
                        cmd.Parameters.AddWithValue("@noe", noepay)
                        cmd.Parameters.AddWithValue("@r_old", i)
                        cmd.ExecuteNonQuery()
                        Dim cmdT As New SqlClient.SqlCommand
                        cmdT.Connection = ClsFunction.setcon()
                        ' Applies the same shift to pardakht2tarikhtagir, whose r_d is matched and
                        ' written as a string, so its rows stay aligned with pardakht2.r.
                        cmdT.CommandText = "update  pardakht2tarikhtagir set r_d =@r_d_new where salmali =@salmali and code_d =@code_d and r_d =@r_d_old and  noe=@noe   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    "
                        cmdT.CommandType = CommandType.Text
                        cmdT.Parameters.AddWithValue("@r_d_new", CStr(i + 1))
                        cmdT.Parameters.AddWithValue("@salmali", Val(id_salmali))
                        cmdT.Parameters.AddWithValue("@code_d", Trim(t1.Text))
                        cmdT.Parameters.AddWithValue("@r_d_old", CStr(i))
                        cmdT.Parameters.AddWithValue("@noe", CStr(noepay))
                        cmdT.Parameters.AddWithValue("@code_a", code_a)
                        cmdT.Parameters.AddWithValue("@code_sh", code_sh)
                        cmdT.Parameters.AddWithValue("@code_b", code_b)
                        cmdT.Parameters.AddWithValue("@code_da", code_da)
                        cmdT.Parameters.AddWithValue("@code_dy", code_dy)
                        cmdT.ExecuteNonQuery()
                    Next

                    Dim cmd5 As New SqlClient.SqlCommand
                    cmd5.Connection = ClsFunction.setcon()
                    ' Grid cells 18–24 fill the seven *_h_a columns and cells 25–31 fill the seven
                    ' *_t_a columns, in that order. Cell 32 supplies code_bank_shobe, and
                    ' shomare_parvand is stored as an empty string.
                    cmd5.CommandText = "insert into pardakht2(salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a ,  code_a, code_sh, code_b, code_da, code_dy,noe,vaziat,vaziat_farsi)values(@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe,  @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a, @code_zv_t_a ,  @code_a, @code_sh, @code_b, @code_da, @code_dy,@noe,@vaziat,@vaziat_farsi)"
                    cmd5.Parameters.AddWithValue("@salmali", id_salmali)
                    cmd5.Parameters.AddWithValue("@code_d", t1.Text)
                    ' The new row takes the current row's original r, which the loop above has
                    ' just vacated.
                    cmd5.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmd5.Parameters.AddWithValue("@shomare_parvand", "")
                    cmd5.Parameters.AddWithValue("@code_bank_shobe", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))
                    'code_vahed_h
                    cmd5.Parameters.AddWithValue("@code_g_h_a", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_k_h_a", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_m_h_a", Val(DataGridView1.CurrentRow.Cells(20).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_t_h_a", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_t2_h_a", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_gv_h_a", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_zv_h_a", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))
                    'code_vahed_t
                    cmd5.Parameters.AddWithValue("@code_g_t_a", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_k_t_a", Val(DataGridView1.CurrentRow.Cells(26).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_m_t_a", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_t_t_a", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_t2_t_a", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_gv_t_a", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_zv_t_a", Val(DataGridView1.CurrentRow.Cells(31).Value.ToString))
                    cmd5.Parameters.AddWithValue("@code_a", code_a)
                    cmd5.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd5.Parameters.AddWithValue("@code_b", code_b)
                    cmd5.Parameters.AddWithValue("@code_da", code_da)
                    cmd5.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd5.Parameters.AddWithValue("@noe", noepay)

                    ' A noepay of 3 stores the second status pair; every other value stores the
                    ' first pair.
                    If noepay <> 3 Then

                        cmd5.Parameters.AddWithValue("@vaziat", "nazdesandog")
                        cmd5.Parameters.AddWithValue("@vaziat_farsi", "نزد صندوق")
                    Else
                        cmd5.Parameters.AddWithValue("@vaziat", "bargasti")
                        cmd5.Parameters.AddWithValue("@vaziat_farsi", "برگشتی")
                    End If

                    cmd5.ExecuteNonQuery()


                    ' Called only after the insert succeeds; an exception from any earlier
                    ' ExecuteNonQuery leaves the handler before this point.
                    db_show()
                End If
            Else
                ' Reached when t4 is non-zero or saving is disabled.
                Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when no PardakhtAmaliyat2 row in the shared scope has an id_chek equal to
    ''' grid column 42 of row index r. It returns False when a match is found or when any exception
    ''' occurs.
    ''' </summary>
    Private Function chek_in_sandog(ByVal r As Integer, ByVal ralrator As Integer) As Boolean

        Try
            ' Set first so that the Exit Function in the Catch returns False.
            chek_in_sandog = False

            Dim da As New SqlClient.SqlDataAdapter
            Dim ds As New DataSet

            da.SelectCommand = New SqlClient.SqlCommand
            da.SelectCommand.Connection = ClsFunction.setcon()

            da.SelectCommand.CommandText = "SELECT id_chek FROM PardakhtAmaliyat2 where id_chek=@id_chek  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
            da.SelectCommand.CommandType = CommandType.Text
            ' Val turns an empty or non-numeric cell into 0, so such a row is looked up as id_chek
            ' 0.
            da.SelectCommand.Parameters.AddWithValue("@id_chek", Val(DataGridView1.Rows(r).Cells(42).Value.ToString))
            da.SelectCommand.Parameters.AddWithValue("@code_a", code_a)
            da.SelectCommand.Parameters.AddWithValue("@code_sh", code_sh)
            da.SelectCommand.Parameters.AddWithValue("@code_b", code_b)
            da.SelectCommand.Parameters.AddWithValue("@code_da", code_da)
            da.SelectCommand.Parameters.AddWithValue("@code_dy", code_dy)
            da.Fill(ds, "sanad1")


            ' No matching rows means the value is free to use, which is the only path that returns
            ' True.
            If ds.Tables("sanad1").Rows.Count < 1 Then
                chek_in_sandog = True
            Else
                ' ralrator picks the message: 1 for a single cheque, 2 for a batch. Any other value
                ' returns False without a message.
                If ralrator = 1 Then      'ralrator 1 test tolid chek

                    Pmsgbox.ShowMessage(1, "چک مورد نظر استفاده شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If
                If ralrator = 2 Then      'ralrator 2 test 
                    Pmsgbox.ShowMessage(1, "برخی از چکها استفاده شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                End If


            End If
            ' Both Catch and normal paths leave the result as already assigned.
            ds = Nothing
        Catch ex As Exception
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Returns the highest id in pardakht2. When the table is empty, max(id) is NULL, ToString
    ''' gives an empty string and Val gives 0, so 0 is returned; the default of 1 applies only if no
    ''' result row comes back.
    ''' </summary>
    Public Function max_id_daryaft() As Double
        max_id_daryaft = 1

        Dim dt As New DataTable
        ' Not filtered by any scope column, so the maximum is taken over the whole table.
        dt = objDbfunctions.FunQry("select max(id) from pardakht2  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_id_daryaft = Val(dt.Rows(0)(0).ToString)
        End If


    End Function
    ''' <summary>
    ''' Deletes the current grid row's data from three tables, reseeds the pardakht2 identity, and
    ''' closes the gap in the r numbering.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(sender As Object, e As EventArgs)


        Try
            ' Commits any pending grid edit first, as the insert handler does, so the cells read
            ' below are current.
            DataGridView1.EndEdit()
        Catch ex As Exception
        End Try
        Try
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If Not DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

        ' Same guard as in the insert handler: a False result shows the message with t1.Text and
        ' namekarbar and writes nothing.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If


        ' Unlike the insert handler, t1 is not checked for blank text here.
        If Val(t4.Text) = 0 And SaveToolStripButton.Enabled = True Then
            If DataGridView1.Rows.Count > 0 Then
                ' Passing 1 makes chek_in_sandog show the single-row message when column 42's
                ' value already exists in PardakhtAmaliyat2, and the delete is abandoned.
                If chek_in_sandog(DataGridView1.CurrentCell.RowIndex, 1) = False Then Exit Sub

                ' Only a Yes answer proceeds; No leaves all tables untouched.
                If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                    Dim cmdD As New SqlClient.SqlCommand
                    cmdD.Connection = ClsFunction.setcon()
                    ' Removes the pardakht_daramad row whose id equals column 42 of the current
                    ' row, passed as a string.
                    cmdD.CommandText = "delete from  pardakht_daramad  where  id=@id  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    and salmali=@salmali "
                    cmdD.CommandType = CommandType.Text
                    cmdD.Parameters.AddWithValue("@id", CStr(Val(DataGridView1.CurrentRow.Cells(42).Value.ToString)))
                    cmdD.Parameters.AddWithValue("@code_a", code_a)
                    cmdD.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdD.Parameters.AddWithValue("@code_b", code_b)
                    cmdD.Parameters.AddWithValue("@code_da", code_da)
                    cmdD.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdD.Parameters.AddWithValue("@salmali", CStr(id_salmali))
                    cmdD.ExecuteNonQuery()


                    Dim cmd As New SqlClient.SqlCommand
                    cmd.Connection = ClsFunction.setcon()
                    ' Deletes the pardakht2 row matching both its id from column 42 and its r from
                    ' column 0, within the shared scope and this code_d.
                    cmd.CommandText = " delete from pardakht2 where  id=@id  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and  noe=@noe    and  r=@r and code_d=@code_d and salmali=@salmali"
                    cmd.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(42).Value.ToString))
                    cmd.Parameters.AddWithValue("@code_a", code_a)
                    cmd.Parameters.AddWithValue("@code_sh", code_sh)
                    cmd.Parameters.AddWithValue("@code_b", code_b)
                    cmd.Parameters.AddWithValue("@code_da", code_da)
                    cmd.Parameters.AddWithValue("@code_dy", code_dy)
                    cmd.Parameters.AddWithValue("@noe", noepay)
                    cmd.Parameters.AddWithValue("@r", DataGridView1.CurrentRow.Cells(0).Value)
                    cmd.Parameters.AddWithValue("@code_d", t1.Text)
                    cmd.Parameters.AddWithValue("@salmali", id_salmali)

                    cmd.CommandType = CommandType.Text
                    cmd.ExecuteNonQuery()

                    Dim cmdT As New SqlClient.SqlCommand
                    cmdT.Connection = ClsFunction.setcon()
                    ' Deletes the pardakht2tarikhtagir row whose r_d equals the trimmed r text of
                    ' the current row.
                    cmdT.CommandText = " delete from pardakht2tarikhtagir where    salmali =@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy   and code_d =@code_d and  noe=@noe  and r_d =@r_d    "
                    cmdT.CommandType = CommandType.Text
                    cmdT.Parameters.AddWithValue("@salmali", Val(id_salmali))
                    cmdT.Parameters.AddWithValue("@code_a", code_a)
                    cmdT.Parameters.AddWithValue("@code_sh", code_sh)
                    cmdT.Parameters.AddWithValue("@code_b", code_b)
                    cmdT.Parameters.AddWithValue("@code_da", code_da)
                    cmdT.Parameters.AddWithValue("@code_dy", code_dy)
                    cmdT.Parameters.AddWithValue("@code_d", Trim(t1.Text))
                    cmdT.Parameters.AddWithValue("@noe", CStr(noepay))
                    cmdT.Parameters.AddWithValue("@r_d", Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                    cmdT.ExecuteNonQuery()

                    'tolid code jadid baraye adade akhar 
                    objDbfunctions.FunQry("DBCC CHECKIDENT (pardakht2, RESEED, " & max_id_daryaft() & ")", ClsFunction.DataType.DataTable)
                    ' The grid has not been reloaded yet, so CurrentRow still holds the deleted
                    ' row; column 4 and its index are read from it.
                    sabt_chek2(Val(DataGridView1.CurrentRow.Cells(4).Value.ToString), DataGridView1.CurrentRow.Index)


                    ' Walks upward from the slot after the deleted one. Deleting r=2 of five rows
                    ' moves 3→2, then 4→3, then 5→4. Going downward, 5→4 would collide with the
                    ' existing 4, and the next step would move both rows.
                    For i As Integer = DataGridView1.CurrentRow.Cells(0).Value + 1 To DataGridView1.Rows.Count

                        Dim cmd2 As New SqlClient.SqlCommand
                        cmd2.Connection = ClsFunction.setcon()
                        ' Same scope as the delete, so only this record's rows are renumbered.
                        cmd2.CommandText = " update pardakht2 set r=@r  where code_d=@code_d  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and  noe=@noe and salmali=@salmali and r=@r_old"
                        cmd2.CommandType = CommandType.Text
                        cmd2.Parameters.AddWithValue("@r", i - 1)
                        cmd2.Parameters.AddWithValue("@code_d", t1.Text)
                        cmd2.Parameters.AddWithValue("@noe", noepay)
                        cmd2.Parameters.AddWithValue("@salmali", id_salmali)
                        cmd2.Parameters.AddWithValue("@r_old", i)
                        cmd2.Parameters.AddWithValue("@code_a", code_a)
                        cmd2.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd2.Parameters.AddWithValue("@code_b", code_b)
                        cmd2.Parameters.AddWithValue("@code_da", code_da)
                        cmd2.Parameters.AddWithValue("@code_dy", code_dy)

                        cmd2.ExecuteNonQuery()
                        Dim cmd3 As New SqlClient.SqlCommand
                        cmd3.Connection = ClsFunction.setcon()
                        ' Keeps pardakht2tarikhtagir.r_d equal to the renumbered pardakht2.r, as
                        ' the insert loop does.
                        cmd3.CommandText = "update  pardakht2tarikhtagir set r_d =@r_d_new where salmali =@salmali and code_d =@code_d and  noe=@noe  and r_d =@r_d_old   and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy    "
                        cmd3.CommandType = CommandType.Text
                        cmd3.Parameters.AddWithValue("@r_d_new", CStr(i - 1))
                        cmd3.Parameters.AddWithValue("@salmali", Val(id_salmali))
                        cmd3.Parameters.AddWithValue("@code_d", Trim(t1.Text))
                        cmd3.Parameters.AddWithValue("@noe", CStr(noepay))
                        cmd3.Parameters.AddWithValue("@r_d_old", CStr(i))
                        cmd3.Parameters.AddWithValue("@code_a", code_a)
                        cmd3.Parameters.AddWithValue("@code_sh", code_sh)
                        cmd3.Parameters.AddWithValue("@code_b", code_b)
                        cmd3.Parameters.AddWithValue("@code_da", code_da)
                        cmd3.Parameters.AddWithValue("@code_dy", code_dy)
                        cmd3.ExecuteNonQuery()
                    Next i

                    ' Must stay after the loop, because the loop bounds and the sabt_chek2
                    ' arguments read CurrentRow, which a reload would replace.
                    db_show()

                End If
            End If
        Else
            ' Shown when t4 is non-zero or saving is disabled; this Else belongs to the check on
            ' t4 and the Save button.
            Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If
    End Sub


End Class
