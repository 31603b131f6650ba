' Code-behind for the grid of detail rows that belong to the document whose code is in t1. Every
' SQL statement is limited to the current fiscal year (set_data.id_salmali) and the set_data
' organisation codes. One menu item inserts a new daramad2 row at the selected row's position. It
' first shifts later row numbers in daramad2 and daramad2tarikhtagir, then reloads the grid with
' db_show. Another menu item deletes the selected row from daramad_daramad, daramad2 and
' daramad2tarikhtagir, then reseeds the daramad2 identity from max_id_daryaft. Both menu items run
' the same guards in the same order: grid selection, then test_shabake, then ControlSabt.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Math

Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Inserts a new detail row at the current row's position, taking the current row's number r
    ''' from column 38. Existing rows with that number or higher move down by one, in both daramad2
    ''' and its change table daramad2tarikhtagir.
    ''' </summary>
    Private Sub ToolStripMenuItem5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem5.Click
        ' Commits any pending cell edit, so the cell values read below are the committed ones. Any
        ' failure here is ignored.
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try

        ' An empty grid exits without a message. If there is no current cell, reading CurrentCell
        ' throws, and the Catch shows the same "please select a row" message.
        Try
            If Me.DataGridView1.Rows.Count < 1 Then Exit Sub
            If Not Me.DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' When test_shabake fails, the user is told that this code number is open by the user in
        ' namekarbar, and focus returns to t1.
        If Not test_shabake() Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        Else


            If Trim(t1.Text) <> "" Then

                ' A ControlSabt value of zero is required for editing. Any other value shows the
                ' "form already registered" message and stops.
                If Val(ControlSabt) = 0 Then

                    If Me.DataGridView1.Rows.Count > 0 Then

                        Dim con_update_r As New SqlCommand
                        con_update_r.Connection = ClsFunction.setcon()
                        ' Renumbers first, so the new row's r is free. Example: rows r = 1, 2, 3
                        ' with row 2 selected become 1, 3, 4, and the insert below then takes r =
                        ' 2. The grid is not refreshed between these statements, so column 38
                        ' still reads 2 for every later parameter.
                        con_update_r.CommandText = " update daramad2 set r=r+1  where code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and r>=@r"
                        con_update_r.Parameters.AddWithValue("@code_d", t1.Text)
                        con_update_r.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        con_update_r.Parameters.AddWithValue("@code_a", set_data.code_a)
                        con_update_r.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        con_update_r.Parameters.AddWithValue("@code_b", set_data.code_b)
                        con_update_r.Parameters.AddWithValue("@code_da", set_data.code_da)
                        con_update_r.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        con_update_r.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(38).Value.ToString))
                        con_update_r.CommandType = CommandType.Text
                        con_update_r.ExecuteNonQuery()

                        Dim con_update_t As New SqlCommand
                        con_update_t.Connection = ClsFunction.setcon()
                        ' Applies the same shift to r_d in daramad2tarikhtagir, so its rows stay
                        ' aligned with the renumbered daramad2 rows.
                        con_update_t.CommandText = "update  daramad2tarikhtagir set r_d =r_d+1 where salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_d =@code_d and r_d >=@r_d"
                        con_update_t.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        con_update_t.Parameters.AddWithValue("@code_a", set_data.code_a)
                        con_update_t.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        con_update_t.Parameters.AddWithValue("@code_b", set_data.code_b)
                        con_update_t.Parameters.AddWithValue("@code_da", set_data.code_da)
                        con_update_t.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        con_update_t.Parameters.AddWithValue("@code_d", Trim(t1.Text))
                        con_update_t.Parameters.AddWithValue("@r_d", Val(DataGridView1.CurrentRow.Cells(38).Value.ToString))
                        con_update_t.CommandType = CommandType.Text
                        con_update_t.ExecuteNonQuery()

                        Dim con_insertS As New SqlCommand
                        con_insertS.Connection = ClsFunction.setcon()

                        ' The id column is not listed, so daramad2 assigns it. Most of the code
                        ' values are copied from the selected grid row, so the new row starts as a
                        ' copy of those fields.
                        con_insertS.CommandText = "insert into daramad2(salmali,code_d,r,shomare_parvand,code_bank_shobe, code_g_h_a, code_k_h_a,  code_m_h_a, code_t_h_a, code_t2_h_a, code_gv_h_a, code_zv_h_a, code_g_t_a, code_k_t_a, code_m_t_a, code_t_t_a, code_t2_t_a, code_gv_t_a, code_zv_t_a,  code_a, code_sh, code_b, code_da, code_dy)values(@salmali,@code_d,@r,@shomare_parvand,@code_bank_shobe,  @code_g_h_a, @code_k_h_a,  @code_m_h_a, @code_t_h_a, @code_t2_h_a, @code_gv_h_a, @code_zv_h_a, @code_g_t_a, @code_k_t_a, @code_m_t_a, @code_t_t_a, @code_t2_t_a, @code_gv_t_a, @code_zv_t_a,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                        con_insertS.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        con_insertS.Parameters.AddWithValue("@code_d", t1.Text)
                        ' Uses the same r value as the two UPDATEs, which is the position just
                        ' freed.
                        con_insertS.Parameters.AddWithValue("@r", Val(DataGridView1.CurrentRow.Cells(38).Value.ToString))

                        ' The file number comes from the t21 text box, not from the grid.
                        con_insertS.Parameters.AddWithValue("@shomare_parvand", Trim(t21.Text))
                        con_insertS.Parameters.AddWithValue("@code_bank_shobe", Val(DataGridView1.CurrentRow.Cells(32).Value.ToString))


                        ' Grid columns 18 to 24 map in order to the seven *_h_a code columns.
                        con_insertS.Parameters.AddWithValue("@code_g_h_a", Val(DataGridView1.CurrentRow.Cells(18).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_k_h_a", Val(DataGridView1.CurrentRow.Cells(19).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_m_h_a", Val(DataGridView1.CurrentRow.Cells(20).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_t_h_a", Val(DataGridView1.CurrentRow.Cells(21).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_t2_h_a", Val(DataGridView1.CurrentRow.Cells(22).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_gv_h_a", Val(DataGridView1.CurrentRow.Cells(23).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_zv_h_a", Val(DataGridView1.CurrentRow.Cells(24).Value.ToString))

                        ' Grid columns 25 to 31 map in order to the seven *_t_a code columns.
                        con_insertS.Parameters.AddWithValue("@code_g_t_a", Val(DataGridView1.CurrentRow.Cells(25).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_k_t_a", Val(DataGridView1.CurrentRow.Cells(26).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_m_t_a", Val(DataGridView1.CurrentRow.Cells(27).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_t_t_a", Val(DataGridView1.CurrentRow.Cells(28).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_t2_t_a", Val(DataGridView1.CurrentRow.Cells(29).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_gv_t_a", Val(DataGridView1.CurrentRow.Cells(30).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_zv_t_a", Val(DataGridView1.CurrentRow.Cells(31).Value.ToString))
                        con_insertS.Parameters.AddWithValue("@code_a", set_data.code_a)
                        con_insertS.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        con_insertS.Parameters.AddWithValue("@code_b", set_data.code_b)
                        con_insertS.Parameters.AddWithValue("@code_da", set_data.code_da)
                        con_insertS.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        con_insertS.ExecuteNonQuery()
                        ' Reloads the grid so it shows the new row and the shifted numbers.
                        db_show()

                    End If
                Else
                    Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If 'asas trim(t1.text
        End If
    End Sub
    ''' <summary>
    ''' The delete handler calls this with the current row index and 1, and a False result cancels
    ''' the delete. As written, the body returns True for any arguments.
    ''' </summary>
    Private Function chek_in_sandog(ByVal r As Integer, ByVal ralrator As Integer) As Boolean

        Try

            Return True

        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Returns the highest id in daramad2, which the delete handler uses to reseed the identity.
    ''' The starting value of 1 is kept only when the query returns no rows.
    ''' </summary>
    Public Function max_id_daryaft() As Double

        max_id_daryaft = 1
        Dim dt As New DataTable
        dt = objDbfunctions.FunQry("select max(id) from daramad2 ", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_id_daryaft = Val(dt.Rows(0).Item(0).ToString)
        End If
    End Function
    ''' <summary>
    ''' Deletes the selected row after a Yes/No confirmation. It uses the same EndEdit, selection,
    ''' test_shabake and ControlSabt guards as the insert handler.
    ''' </summary>
    Private Sub ToolStripMenuItem8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem8.Click
        Try
            Me.DataGridView1.EndEdit()
        Catch ex As Exception

        End Try
        Try
            If Me.DataGridView1.Rows.Count < 1 Then Exit Sub
            If Not Me.DataGridView1.CurrentCell.Selected Then
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        If Not test_shabake() Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        Else

            If Val(ControlSabt) = 0 Then

                If Me.DataGridView1.Rows.Count > 0 Then

                    ' The check runs before the confirmation, so a False result exits without
                    ' asking the user.
                    If chek_in_sandog(DataGridView1.CurrentCell.RowIndex, 1) = False Then Exit Sub
                    ' The confirmation shows column 0 of the current row as the row number. Any
                    ' answer other than Yes leaves everything unchanged.
                    If Pmsgbox.ShowMessage(1, " آیا می خواهید ردیف شماره" & DataGridView1.CurrentRow.Cells(0).Value & " حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then

                        ' Deletes rows in daramad_daramad by the daramad2 id in grid column 33,
                        ' together with the year and organisation codes. This happens before the
                        ' daramad2 row itself is removed.
                        Dim con_delete_dd As New SqlCommand
                        con_delete_dd.Connection = ClsFunction.setcon()
                        con_delete_dd.CommandText = "delete from  daramad_daramad  where  id=@id  and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                        con_delete_dd.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(33).Value.ToString).ToString)
                        con_delete_dd.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        con_delete_dd.Parameters.AddWithValue("@code_a", set_data.code_a)
                        con_delete_dd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        con_delete_dd.Parameters.AddWithValue("@code_b", set_data.code_b)
                        con_delete_dd.Parameters.AddWithValue("@code_da", set_data.code_da)
                        con_delete_dd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        con_delete_dd.CommandType = CommandType.Text
                        con_delete_dd.ExecuteNonQuery()
                        Dim con_delete_s As New SqlCommand
                        con_delete_s.Connection = ClsFunction.setcon()
                        ' Matches on id and also on r and code_d, so the delete affects the
                        ' daramad2 row only when the grid's column 33 and column 38 values still
                        ' agree with the database.
                        con_delete_s.CommandText = " delete from daramad2 where  id=@id  and  r=@r and code_d=@code_d and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy"
                        con_delete_s.Parameters.AddWithValue("@id", Val(DataGridView1.CurrentRow.Cells(33).Value.ToString).ToString)
                        ' Convert.ToString turns a Nothing cell into an empty string instead of
                        ' throwing. The r_d parameter below calls ToString directly instead.
                        con_delete_s.Parameters.AddWithValue("@r", Convert.ToString(DataGridView1.CurrentRow.Cells(38).Value))
                        con_delete_s.Parameters.AddWithValue("@code_d", t1.Text)
                        con_delete_s.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        con_delete_s.Parameters.AddWithValue("@code_a", set_data.code_a)
                        con_delete_s.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        con_delete_s.Parameters.AddWithValue("@code_b", set_data.code_b)
                        con_delete_s.Parameters.AddWithValue("@code_da", set_data.code_da)
                        con_delete_s.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        con_delete_s.CommandType = CommandType.Text
                        con_delete_s.ExecuteNonQuery()
                        Dim con_delete_t As New SqlCommand
                        con_delete_t.Connection = ClsFunction.setcon()
                        ' Removes only the change rows whose r_d equals the deleted row's number.
                        ' Rows with other numbers keep their r_d values.
                        con_delete_t.CommandText = " delete from daramad2tarikhtagir where    salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_d =@code_d and r_d =@r_d"
                        con_delete_t.Parameters.AddWithValue("@salmali", set_data.id_salmali.ToString)
                        con_delete_t.Parameters.AddWithValue("@code_a", set_data.code_a)
                        con_delete_t.Parameters.AddWithValue("@code_sh", set_data.code_sh)
                        con_delete_t.Parameters.AddWithValue("@code_b", set_data.code_b)
                        con_delete_t.Parameters.AddWithValue("@code_da", set_data.code_da)
                        con_delete_t.Parameters.AddWithValue("@code_dy", set_data.code_dy)
                        con_delete_t.Parameters.AddWithValue("@code_d", Trim(t1.Text))
                        con_delete_t.Parameters.AddWithValue("@r_d", Trim(DataGridView1.CurrentRow.Cells(38).Value.ToString))
                        con_delete_t.CommandType = CommandType.Text
                        con_delete_t.ExecuteNonQuery()

                        ' Resets the daramad2 identity to the current highest id, so the next
                        ' insert continues from there. Example: with ids 1 to 10, deleting id 10
                        ' reseeds to 9, and the next inserted row gets id 10 again.
                        objDbfunctions.FunQry("DBCC CHECKIDENT (daramad2, RESEED, " & max_id_daryaft() & ")", ClsFunction.DataType.DataTable)
                        ' Reloads the grid so the deleted row disappears.
                        db_show()
                    End If
                End If

            Else
                ' Shown when ControlSabt is not zero. The delete is refused because the form is
                ' already registered.
                Pmsgbox.ShowMessage(1, "فرم شماره " + t1.Text + " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If
    End Sub
End Class
