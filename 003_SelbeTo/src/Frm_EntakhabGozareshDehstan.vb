''' <summary>
''' A selection form for one IdDeh that moves dahastanshow rows between two Janus grids by writing
''' to and deleting from dehyarientekab. GridEX1 lists candidate rows: they already have a Sath 3
''' entry for their code_a/code_sh/code_b group but no Sath 4 entry for their exact code_da. GridEX2
''' lists rows that already have that Sath 4 entry. The buttons add the current row or every GridEX1
''' row by bulk copy, or delete the current or all GridEX2 entries. Each button then calls DbShow1
''' and DbShow2 again, so a changed row switches grids. Both loaders write to the shared field dt,
''' so after a refresh dt holds GridEX2's table.
''' </summary>
Public Class Frm_EntakhabGozareshDehstan
    Public dt As New DataTable
    ''' <summary>
    ''' Closes the form, the same as pressing Escape in the KeyDown handler.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Sub Frm_EntakhabGozaresh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DbShow1()
        DbShow2()
    End Sub
    ''' <summary>
    ''' Doubles single quotes so a value placed inside a quoted SQL literal cannot end that literal
    ''' early, e.g. ab'c becomes ab''c. Nothing becomes an empty string.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        If value Is Nothing Then
            Return ""
        End If
        Return value.Replace("'", "''")
    End Function
    Private Sub DbShow1()
        ' If clearing the binding throws, the grid is left as it was and no query runs.
        Try
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        Dim s_where As String = ""
        ' Both subqueries are tied to the outer alias a. The row passes when this IdDeh has a Sath
        ' 3 entry for the same code_a/code_sh/code_b (any code_da) and has no Sath 4 entry for the
        ' same four codes.
        s_where = " where code_a not in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b  and a.code_da=code_da  and Id='" & SqlText(IdDeh) & "'  and Sath='4'  ) and code_a  in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b   and Id='" & SqlText(IdDeh) & "'  and Sath='3'  )"
        ' Each non-empty filter adds one more equality test. An empty filter leaves that code
        ' unrestricted.
        If IdO <> "" Then
            s_where = s_where & "and code_a='" & SqlText(IdO) & "' "
        End If
        If IdSh <> "" Then
            s_where = s_where & "and code_sh='" & SqlText(IdSh) & "' "
        End If
        If IdB <> "" Then
            s_where = s_where & "and code_b='" & SqlText(IdB) & "' "
        End If

        ' If UserD holds Sath 4 entries for user_Id in the row's code_a/code_sh/code_b group, only
        ' those code_da values pass. If it holds none for that group, every code_da in the group
        ' passes.
        s_where = s_where & " and  ( ( code_da  in  (select code_da from UserD where  Id='" & SqlText(user_Id) & "'   and Sath=4 and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b ) or ( not EXISTS (select code_da from UserD where  Id='" & SqlText(user_Id) & "'   and Sath=4 and a.code_a=code_a and a.code_sh=code_sh  and a.code_b=code_b ))))  "
        dt = objDbfunctions.FunQry_Sys("select * from dahastanshow as a " & s_where & " order by code_a,code_sh,code_b,code_da ", ClsFunction.DataType.DataTable)
        GridEX1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEX1.DataSource = dt
        ' Columns are mapped by position. The buttons read cells 6, 4, 2 and 8 as code_a, code_sh,
        ' code_b and code_da, so reordering these mappings breaks the inserts and deletes.
        GridEX1.RootTable.Columns(0).DataMember = "Id"
        GridEX1.RootTable.Columns(1).DataMember = "name_da"
        GridEX1.RootTable.Columns(2).DataMember = "code_b"
        GridEX1.RootTable.Columns(3).DataMember = "name_b"
        GridEX1.RootTable.Columns(4).DataMember = "code_sh"
        GridEX1.RootTable.Columns(5).DataMember = "name_sh"
        GridEX1.RootTable.Columns(6).DataMember = "code_a"
        GridEX1.RootTable.Columns(7).DataMember = "name_a"
        GridEX1.RootTable.Columns(8).DataMember = "code_da"
        ' The row count is converted to text implicitly.
        TextBox1.Text = dt.Rows.Count
        Try
            ' Any failure while setting the row position is ignored, so an empty grid still loads.
            GridEX1.Row = -3
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Lists every row whose four codes match a Sath 4 entry for IdDeh. Unlike DbShow1, it applies
    ''' no IdO/IdSh/IdB filters and no UserD check.
    ''' </summary>
    Private Sub DbShow2()
        Try
            GridEX2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        GridEX2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Dim s_where As String = ""
        s_where = ""
        s_where = " where code_a  in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b  and a.code_da=code_da  and Id='" & SqlText(IdDeh) & "'  and Sath='4'  )"
        dt = objDbfunctions.FunQry_Sys("select * from dahastanshow as a " & s_where & " order by code_a,code_sh,code_b,code_da ", ClsFunction.DataType.DataTable)
        GridEX2.DataSource = dt
        GridEX2.RootTable.Columns(0).DataMember = "Id"
        GridEX2.RootTable.Columns(1).DataMember = "name_da"
        GridEX2.RootTable.Columns(2).DataMember = "code_b"
        GridEX2.RootTable.Columns(3).DataMember = "name_b"
        GridEX2.RootTable.Columns(4).DataMember = "code_sh"
        GridEX2.RootTable.Columns(5).DataMember = "name_sh"
        GridEX2.RootTable.Columns(6).DataMember = "code_a"
        GridEX2.RootTable.Columns(7).DataMember = "name_a"
        GridEX2.RootTable.Columns(8).DataMember = "code_da"
        TextBox2.Text = dt.Rows.Count
        Try
            GridEX2.Row = -3
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        Try
            ' Or evaluates both tests. A missing current row raises an exception, which the outer
            ' Catch turns into the same message.
            If GridEX1.CurrentRow.Selected = False Or GridEX1.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' dtIdDeh is cleared first so only this one row is sent to the server.
            dtIdDeh.Rows.Clear()
            ' Rows.Add is positional, so the values must follow dtIdDeh's column order. The
            ' trailing constants are the same for every row this form inserts.
            dtIdDeh.Rows.Add(IdDeh, GridEX1.CurrentRow.Cells(6).Value.ToString.Trim, GridEX1.CurrentRow.Cells(4).Value.ToString.Trim, GridEX1.CurrentRow.Cells(2).Value.ToString.Trim, GridEX1.CurrentRow.Cells(8).Value.ToString.Trim, "0", True, True, True, True, False, "4")
            ' A failed write shows the server's message and exits without refreshing, so both
            ' grids stay as they were.
            Using bulkCopy As New SqlClient.SqlBulkCopy(con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            End Using
            ' After a successful write, the reload moves the row from GridEX1 to GridEX2.
            DbShow1()
            DbShow2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' With an empty GridEX1, nothing is written and nothing is updated.
        If GridEX1.RowCount > 0 Then
            dtIdDeh.Rows.Clear()
            For i As Integer = 0 To GridEX1.RowCount - 1
                ' Every visible GridEX1 row is queued, so the filters that shaped GridEX1 decide
                ' which rows are added.
                dtIdDeh.Rows.Add(IdDeh, GridEX1.GetRow(i).Cells(6).Value.ToString.Trim, GridEX1.GetRow(i).Cells(4).Value.ToString.Trim, GridEX1.GetRow(i).Cells(2).Value.ToString.Trim, GridEX1.GetRow(i).Cells(8).Value.ToString.Trim, "0", True, True, True, True, False, "4")
            Next
            Using bulkCopy As New SqlClient.SqlBulkCopy(con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    ' On failure the grids are reloaded, but the dehyari update below is skipped.
                    DbShow1()
                    DbShow2()
                    Exit Sub
                End Try
            End Using
            ' Runs only after a successful bulk write. It sets SabtDa to 1 on every dehyari row
            ' whose SabtOs, SabtSh and SabtBa are all 1.
            objDbfunctions.FunQry_Sys("update dehyari set SabtDa='1' where SabtOs='1' and  SabtSh='1'  and  SabtBa='1'   ", ClsFunction.DataType.DataTable)
            DbShow1()
            DbShow2()
        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            If GridEX2.CurrentRow.Selected = False Or GridEX2.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' The delete keys on the same four codes plus IdDeh that the insert wrote. After the
            ' reload, the row returns to GridEX1 only if it still passes DbShow1's conditions.
            objDbfunctions.FunQry_Sys(" delete from dehyarientekab where  code_a='" & SqlText(GridEX2.CurrentRow.Cells(6).Value.ToString.Trim) & "' and  code_sh='" & SqlText(GridEX2.CurrentRow.Cells(4).Value.ToString.Trim) & "'  and  code_b='" & SqlText(GridEX2.CurrentRow.Cells(2).Value.ToString.Trim) & "'    and  code_da='" & SqlText(GridEX2.CurrentRow.Cells(8).Value.ToString.Trim) & "'  and Id='" & SqlText(IdDeh) & "' ", ClsFunction.DataType.DataTable)
            DbShow1()
            DbShow2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Removes all of this IdDeh's entries with Sath of 4 or more, except those whose code_da
        ' is '0'. This empties GridEX2 in one step.
        objDbfunctions.FunQry_Sys(" delete from dehyarientekab where  code_da<>'0'  and Id='" & SqlText(IdDeh) & "'  and   Sath>='4'  ", ClsFunction.DataType.DataTable)
        DbShow1()
        DbShow2()
    End Sub

    Private Sub Frm_EntakhabGozaresh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, the same as ToolStripButton1.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
