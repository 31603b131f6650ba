' Navigates, deletes and edits records of nagde_vagozari_daryafty1, and every query here is
' limited to the six scope fields id_salmali, code_a, code_sh, code_b, code_da and code_dy. The
' text box t1 holds the current record code. The previous, next and last buttons write a found
' code into it, and deletion reads it to find the header, its detail rows in
' nagde_vagozari_daryafty2 and its nagde_vagozari_bank rows. A non-empty t3 blocks deletion and
' the space-bar toggle of grid column 8. Deletion first restores each linked daryaft2 row's status
' from the detail rows, then rewrites statuses from the grid, so the grid values win for rows
' found in both.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Kh_Nagd
    Inherits System.Windows.Forms.Form

    Private Sub AddFilterParameters(ByVal cmd As SqlCommand)
        cmd.Parameters.AddWithValue("@salmali", If(CStr(id_salmali), ""))
        cmd.Parameters.AddWithValue("@code_a", If(code_a, ""))
        cmd.Parameters.AddWithValue("@code_sh", If(code_sh, ""))
        cmd.Parameters.AddWithValue("@code_b", If(code_b, ""))
        cmd.Parameters.AddWithValue("@code_da", If(code_da, ""))
        cmd.Parameters.AddWithValue("@code_dy", If(code_dy, ""))
    End Sub

    ''' <summary>
    ''' Moves t1 to the previous code within the current scope.
    ''' </summary>
    Private Sub ToolStripButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton8.Click
        Try

        Catch ex As Exception

        End Try

        ' Comparison binds tighter than Not, so this branch runs when t3 is non-empty, or t1 is
        ' empty, or t7 is empty. Otherwise a not-registered message for t1 is shown.
        If Not Trim(t3.Text) = "" Or Trim(t1.Text) = "" Or Trim(t7.Text) = "" Then
            Dim da1 As New SqlDataAdapter
            Dim dsrecored = New DataSet
            da1.SelectCommand = New SqlClient.SqlCommand()
            da1.SelectCommand.Connection = ClsFunction.setcon()
            ' With t1 empty the upper bound is max_code(), so the search starts from the top;
            ' otherwise it is the code shown. Example: codes 3, 5 and 8 with t1 = 5 give 3.
            If Trim(t1.Text) = "" Then
                da1.SelectCommand.CommandText = ("SELECT max(code) FROM  nagde_vagozari_daryafty1  where  code < @code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                da1.SelectCommand.Parameters.AddWithValue("@code", CStr(max_code()))
            Else

                da1.SelectCommand.CommandText = ("SELECT max(code) FROM  nagde_vagozari_daryafty1  where  code < @code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
                da1.SelectCommand.Parameters.AddWithValue("@code", t1.Text)
            End If
            AddFilterParameters(da1.SelectCommand)
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(dsrecored, "factor_forosh1")
            ' MAX always returns one row, and its value is NULL when no smaller code exists, so at
            ' the first record t1 keeps its value.
            If Not IsDBNull(dsrecored.Tables("factor_forosh1").Rows(0).Item(0)) Then
                t1.Text = dsrecored.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            dsrecored = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub

    ''' <summary>
    ''' Moves t1 to the next code within the current scope, using the same guard as the previous
    ''' button.
    ''' </summary>
    Private Sub ToolStripButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton6.Click

        Try

        Catch ex As Exception

        End Try

        If Not Trim(t3.Text) = "" Or Trim(t1.Text) = "" Or Trim(t7.Text) = "" Then
            Dim da1 As New SqlDataAdapter
            Dim dsrecored = New DataSet
            da1.SelectCommand = New SqlClient.SqlCommand()
            da1.SelectCommand.Connection = ClsFunction.setcon()
            ' With codes 3, 5 and 8 and t1 = 5, MIN over the codes above 5 gives 8. At 8 the
            ' result is NULL and t1 is kept.
            da1.SelectCommand.CommandText = ("SELECT min(code)  FROM  nagde_vagozari_daryafty1  where  code > @code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
            da1.SelectCommand.Parameters.AddWithValue("@code", t1.Text)
            AddFilterParameters(da1.SelectCommand)
            da1.SelectCommand.CommandType = CommandType.Text
            da1.Fill(dsrecored, "factor_forosh1")
            If Not IsDBNull(dsrecored.Tables("factor_forosh1").Rows(0).Item(0)) Then
                t1.Text = dsrecored.Tables("factor_forosh1").Rows(0).Item(0)
            End If
            dsrecored = Nothing

        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If


    End Sub

    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click

        Try

        Catch ex As Exception

        End Try

        ' Same guard as the previous and next buttons, but here the failing case leaves the
        ' handler early.
        If Not Trim(t3.Text) = "" Or Trim(t1.Text) = "" Or Trim(t7.Text) = "" Then
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت نشده است", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If


        Try
            ' Jumps to the highest code in scope. The value passes through Val, so a non-numeric
            ' result becomes 0, and any exception clears t1.
            t1.Text = Val(objDbfunctions.FunQry("SELECT max(code) FROM  nagde_vagozari_daryafty1  where  salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Int16).ToString)
        Catch ex As Exception
            t1.Clear()
        End Try
    End Sub
    Private Sub reset()


        Try

        Catch ex As Exception

        End Try

        ' Setting a space before clearing makes the text change to empty even when t1 was already
        ' empty.
        t1.Text = " "
        t1.Clear()
        t2.Focus()
        c1.SelectedIndex = 0
        CheckBox2.Checked = False
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        ' Returns when the button is disabled, so the handler follows the toolbar state.
        If NewToolStripButton.Enabled = False Then Exit Sub
        reset()
    End Sub
    ''' <summary>
    ''' Deletes the record in t1 together with its dependent rows, and does nothing while the delete
    ''' button is disabled.
    ''' </summary>
    Private Sub delelet()
        If ToolStripButton1.Enabled = False Then Exit Sub
        Try

        Catch ex As Exception

        End Try

        If DataGridView1.Rows.Count > 0 Then
            Dim i As Integer
            ' Every row checked in column 8 must pass chek_in_bank(i, 2), and the first failure
            ' aborts the whole delete before any change is made. A row whose cell cannot be
            ' compared to True throws, and that exception is ignored, so the row is skipped.
            For i = 0 To DataGridView1.Rows.Count - 1
                Try
                    If DataGridView1.Rows(i).Cells(8).Value = True Then
                        If chek_in_bank(i, 2) = False Then Exit Sub
                    End If
                Catch ex As Exception
                End Try
            Next
        End If
        ' test_shabake must succeed before any change is made. Otherwise the message names
        ' namekarbar as the user who has code t1 open.
        If test_shabake() = False Then
            Pmsgbox.ShowMessage(1, " کد شماره " & t1.Text & " توسط کاربر " & namekarbar & " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Sub
        End If

        ' Only a record with an empty t3 can be deleted; otherwise a registered message is shown.
        If t3.Text = "" Then
            Dim daew As New SqlDataAdapter
            Dim dsidj = New DataSet
            daew.SelectCommand = New SqlClient.SqlCommand()
            daew.SelectCommand.Connection = ClsFunction.setcon()
            daew.SelectCommand.CommandText = ("SELECT * FROM  nagde_vagozari_daryafty1  where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  ")
            daew.SelectCommand.Parameters.AddWithValue("@code", t1.Text)
            AddFilterParameters(daew.SelectCommand)
            daew.SelectCommand.CommandType = CommandType.Text
            daew.Fill(dsidj, "factor_forosh1")

            ' Deletion needs both an existing header row and a Yes answer.
            If dsidj.Tables("factor_forosh1").Rows.Count > 0 Then
                If Pmsgbox.ShowMessage(1, "آیا می خواهید فرم شماره" & t1.Text & "حذف شود؟", "پیغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                    Dim command As SqlCommand = New SqlCommand
                    command.Connection = ClsFunction.setcon()

                    command.CommandText = " delete from nagde_vagozari_daryafty1 where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    command.Parameters.AddWithValue("@code", t1.Text)
                    AddFilterParameters(command)
                    command.CommandType = CommandType.Text
                    command.ExecuteNonQuery()
                    Dim rtrn_dt As New DataTable

                    Dim darx As New SqlDataAdapter
                    darx.SelectCommand = New SqlClient.SqlCommand()
                    darx.SelectCommand.Connection = ClsFunction.setcon()
                    ' The detail rows are read before nagde_vagozari_daryafty2 is deleted, because
                    ' each row's vaziatgabi and vaziat_farsi are the values written back to the
                    ' daryaft2 row whose id is its id_chek.
                    darx.SelectCommand.CommandText = " select id_chek,vaziatgabi,vaziat_farsi from nagde_vagozari_daryafty2 where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    darx.SelectCommand.Parameters.AddWithValue("@code", t1.Text)
                    AddFilterParameters(darx.SelectCommand)
                    darx.SelectCommand.CommandType = CommandType.Text
                    darx.Fill(rtrn_dt)

                    If rtrn_dt.Rows.Count > 0 Then
                        For da2 = 0 To rtrn_dt.Rows.Count - 1
                            Dim updcmd As New SqlCommand
                            updcmd.Connection = ClsFunction.setcon()
                            updcmd.CommandText = "update daryaft2 set vaziat=@vaziat,vaziat_farsi=@vaziat_farsi where id=@id and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                            updcmd.Parameters.AddWithValue("@vaziat", Trim(rtrn_dt.Rows(da2).Item(1).ToString))
                            updcmd.Parameters.AddWithValue("@vaziat_farsi", Trim(rtrn_dt.Rows(da2).Item(2).ToString))
                            updcmd.Parameters.AddWithValue("@id", CDec(rtrn_dt.Rows(da2).Item(0).ToString))
                            AddFilterParameters(updcmd)
                            updcmd.CommandType = CommandType.Text
                            updcmd.ExecuteNonQuery()
                        Next
                    End If
                    ' Reuses command, whose @code and scope parameters are still bound, so only
                    ' the text has to change.
                    command.CommandText = " delete from nagde_vagozari_daryafty2 where code=@code and salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                    command.CommandType = CommandType.Text
                    command.ExecuteNonQuery()
                    ' The bank rows are removed through a query built by string concatenation,
                    ' with the code passed through Val.
                    objDbfunctions.FunQry("delete  from nagde_vagozari_bank where code=" & Val(t1.Text) & "  and salmali='" & id_salmali & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                    Dim ir As Integer
                    If DataGridView1.Rows.Count > 0 Then


                        ' Runs after the restore loop, so for cheques listed in the grid the
                        ' statuses from cells 43 and 44 replace the restored ones. IdNagde comes
                        ' from max_id_r_d(ir, ""), and the daryaft2 id comes from cell 27.
                        For ir = 0 To DataGridView1.Rows.Count - 1
                            Dim updgrid As New SqlCommand
                            updgrid.Connection = ClsFunction.setcon()
                            updgrid.CommandText = "update daryaft2 set vaziat=@vaziat,vaziat_farsi=@vaziat_farsi,IdNagde=@IdNagde where id=@id and  salmali=@salmali  and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy  "
                            updgrid.Parameters.AddWithValue("@vaziat", Trim(DataGridView1.Rows(ir).Cells(43).Value.ToString))
                            updgrid.Parameters.AddWithValue("@vaziat_farsi", Trim(DataGridView1.Rows(ir).Cells(44).Value.ToString))
                            updgrid.Parameters.AddWithValue("@IdNagde", CStr(max_id_r_d(ir, "")))
                            updgrid.Parameters.AddWithValue("@id", CDec(DataGridView1.Rows(ir).Cells(27).Value.ToString))
                            AddFilterParameters(updgrid)
                            updgrid.CommandType = CommandType.Text
                            updgrid.ExecuteNonQuery()
                        Next
                    End If

                    t1.Text = ""
                    reset()
                End If


            Else
                Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " موجود نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            dsidj = Nothing
        Else
            Pmsgbox.ShowMessage(1, "فرم شماره " & t1.Text & " ثبت شده است", "پیغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End If

    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        delelet()

    End Sub
    ''' <summary>
    ''' Shows cells 33 to 36 of the current grid row in ListBox1, ListBox2, ListBox6 and ListBox5.
    ''' All four are cleared first, so if there is no current row or a cell is missing, the
    ''' swallowed exception leaves the remaining fields empty.
    ''' </summary>
    Sub enter_moshkhat()
        Try
            ListBox5.Clear()
            ListBox6.Clear()
            ListBox2.Clear()
            ListBox1.Clear()
            ListBox1.Text = Trim(DataGridView1.CurrentRow.Cells(33).Value.ToString)
            ListBox2.Text = Trim(DataGridView1.CurrentRow.Cells(34).Value.ToString)
            ListBox6.Text = Trim(DataGridView1.CurrentRow.Cells(35).Value.ToString)
            ListBox5.Text = Trim(DataGridView1.CurrentRow.Cells(36).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        enter_moshkhat()
    End Sub
    ''' <summary>
    ''' Refreshes the detail fields on every key release, then handles the check toggle.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyUp
        enter_moshkhat()
        Try
            Escape_ket = False
            ' Space toggles the check in column 8 only when t3 is empty or zero (Val gives 0 for
            ' both) and the current cell is in that column.
            If e.KeyCode = Keys.Space And Val(t3.Text) = 0 And DataGridView1.CurrentCell.ColumnIndex = 8 Then
                ' Escape_ket is True only while this toggle and endedit() run, and it is set back
                ' to False afterwards.
                Escape_ket = True
                If Not IsDBNull(DataGridView1.CurrentRow.Cells(8).Value) Then


                    ' tikchek records the direction of the toggle: True when a checked cell
                    ' becomes unchecked, and False when a cell becomes checked. A DBNull cell
                    ' counts as unchecked.
                    If DataGridView1.CurrentRow.Cells(8).Value = True Then
                        DataGridView1.CurrentRow.Cells(8).Value = False
                        tikchek = True
                    Else
                        DataGridView1.CurrentRow.Cells(8).Value = True
                        tikchek = False
                    End If
                Else
                    tikchek = False
                    DataGridView1.CurrentRow.Cells(8).Value = True
                End If

                ' endedit() runs with the new value already in the cell, and then the grid's own
                ' EndEdit commits it.
                endedit()
                Escape_ket = False
                DataGridView1.EndEdit()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Form_Kh_Nagd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' When NoeMali is 4, GroupBox2 is hidden, along with columns 8 and 9 of DataGridView11 and
        ' columns 9 to 12 of DataGridView1.
        If NoeMali = 4 Then
            GroupBox2.Visible = False
            DataGridView11.Columns(8).Visible = False
            DataGridView11.Columns(9).Visible = False
            DataGridView1.Columns(9).Visible = False
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False
            DataGridView1.Columns(12).Visible = False
        End If
    End Sub

End Class
