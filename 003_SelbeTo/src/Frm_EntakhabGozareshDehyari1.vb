' Lets the user choose Sath 5 rows of dehyarishow for the selection keyed by IdDeh, using two
' grids: GridEX1 lists candidates not yet recorded in dehyarientekab, and GridEX2 lists those
' already recorded. When the form is shown, DbShow1 and DbShow2 fill the grids. Each add or remove
' button writes to dehyarientekab and then calls both again, so each grid and its count box
' reflect the database. Adds go through SqlBulkCopy from the shared dtIdDeh table, and removes
' through delete statements built with QuoteSql.
Imports Fensaro
Imports System.Data.SqlClient

Public Class Frm_EntakhabGozareshDehyari1
    ''' <summary>
    ''' Reassigned by each DbShow call; since DbShow2 always runs second, after any refresh this
    ''' holds GridEX2's table.
    ''' </summary>
    Public dt As New DataTable

    ''' <summary>
    ''' Doubles each single quote so a value can sit inside a '...' SQL literal, e.g. O'Hara becomes
    ''' O''Hara.
    ''' </summary>
    Private Function QuoteSql(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' DbShow1 runs before DbShow2, so the shared dt ends up holding GridEX2's rows.
    ''' </summary>
    Private Sub Frm_EntakhabGozaresh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call DbShow1()
        Call DbShow2()
    End Sub
    ''' <summary>
    ''' Fills GridEX1 and TextBox1 from dehyarishow, keeping only candidates for the current IdDeh
    ''' selection.
    ''' </summary>
    Private Sub DbShow1()
        Try
            ' If the grid cannot be unbound, the refresh is abandoned and the old contents stay.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try


        Dim str As String = ""
        ' Keeps rows whose code_dy has no Sath 5 entry for IdDeh but whose code_a, code_sh, code_b
        ' and code_da already have a Sath 4 entry, so a row is offered only under an already
        ' chosen parent.
        str = " where code_dy not in(select code_dy from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b  and a.code_da=code_da   and a.code_dy=code_dy and Id='" & QuoteSql(IdDeh) & "'  and Sath='5'  ) and code_a  in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b and a.code_da=code_da   and Id='" & QuoteSql(IdDeh) & "'  and Sath='4'  )   "
        ' Each of IdO, IdSh, IdB and IdD narrows the list only when non-empty; an empty value
        ' leaves that level unfiltered.
        If Not IdO = "" Then
            str += "and code_a='" & QuoteSql(IdO) & "' "
        End If
        If Not IdSh = "" Then
            str += "and code_sh='" & QuoteSql(IdSh) & "' "
        End If

        If Not IdB = "" Then
            str += "and code_b='" & QuoteSql(IdB) & "' "
        End If
        If Not IdD = "" Then
            str += "and code_da='" & QuoteSql(IdD) & "' "
        End If
        ' Per-user limit: if UserD holds Sath 5 rows for this user and this hierarchy, only their
        ' code_dy values pass; if it holds none, every code_dy passes.
        str += " and  ( ( code_dy  in  (select code_dy from UserD where  Id='" & QuoteSql(set_data.user_Id) & "'   and Sath=5 and a.code_a=code_a and a.code_sh=code_sh and a.code_b=code_b  and code_da=a.code_da ) or ( not EXISTS (select code_dy from UserD where  Id='" & QuoteSql(set_data.user_Id) & "'   and Sath=5 and a.code_a=code_a and a.code_sh=code_sh  and a.code_b=code_b  and code_da=a.code_da ))))  "

        dt = (objDbfunctions.FunQry_Sys("select * from dehyarishow as a " & str & " order by code_a,code_sh,code_b,code_da ", ClsFunction.DataType.DataTable))
        GridEX1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        GridEX1.DataSource = dt
        ' This index-to-field mapping is what the buttons rely on when they read Cells(0), (2),
        ' (4), (6) and (8) as code_dy, code_da, code_b, code_sh and code_a.
        GridEX1.RootTable.Columns(0).DataMember = "code_dy"
        GridEX1.RootTable.Columns(1).DataMember = "name_dy"
        GridEX1.RootTable.Columns(2).DataMember = "code_da"
        GridEX1.RootTable.Columns(3).DataMember = "name_da"
        GridEX1.RootTable.Columns(4).DataMember = "code_b"
        GridEX1.RootTable.Columns(5).DataMember = "name_b"
        GridEX1.RootTable.Columns(6).DataMember = "code_sh"
        GridEX1.RootTable.Columns(7).DataMember = "name_sh"
        GridEX1.RootTable.Columns(8).DataMember = "code_a"
        GridEX1.RootTable.Columns(9).DataMember = "name_a"

        ' Shows the number of candidate rows.
        TextBox1.Text = dt.Rows.Count

        ' Any error from setting the row position is ignored so the refresh still completes.
        Try
            GridEX1.Row = -3

        Catch ex As Exception
        End Try

    End Sub
    ''' <summary>
    ''' Fills GridEX2 and TextBox2 with rows already recorded at Sath 5 for IdDeh; unlike DbShow1 it
    ''' applies no area or user filter.
    ''' </summary>
    Private Sub DbShow2()

        Try
            GridEX2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try


        GridEX2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Dim str As String = ""


        str = " where code_dy  in(select code_dy from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b  and a.code_da=code_da   and a.code_dy=code_dy and Id='" & QuoteSql(IdDeh) & "'  and Sath='5'  )   "

        dt = (objDbfunctions.FunQry_Sys("select * from dehyarishow as a " & str & " order by code_a,code_sh,code_b,code_da ", ClsFunction.DataType.DataTable))
        GridEX2.DataSource = dt
        GridEX2.RootTable.Columns(0).DataMember = "code_dy"
        GridEX2.RootTable.Columns(1).DataMember = "name_dy"
        GridEX2.RootTable.Columns(2).DataMember = "code_da"
        GridEX2.RootTable.Columns(3).DataMember = "name_da"
        GridEX2.RootTable.Columns(4).DataMember = "code_b"
        GridEX2.RootTable.Columns(5).DataMember = "name_b"
        GridEX2.RootTable.Columns(6).DataMember = "code_sh"
        GridEX2.RootTable.Columns(7).DataMember = "name_sh"
        GridEX2.RootTable.Columns(8).DataMember = "code_a"
        GridEX2.RootTable.Columns(9).DataMember = "name_a"


        TextBox2.Text = dt.Rows.Count

        Try
            GridEX2.Row = -3

        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Records the current GridEX1 row as selected, then refreshes both grids.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        Try
            ' Both tests are evaluated because Or does not short-circuit; if there is no current
            ' row the exception falls into the outer Catch, which shows the same message.
            If Not GridEX1.CurrentRow.Selected = True Or GridEX1.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If

            ' Cleared first so the bulk copy sends only this one row.
            dtIdDeh.Rows.Clear()

            ' Row layout: IdDeh, code_a, code_sh, code_b, code_da, code_dy, five True flags, then
            ' "5" for Sath.
            dtIdDeh.Rows.Add(IdDeh, GridEX1.CurrentRow.Cells(8).Value.ToString.Trim, GridEX1.CurrentRow.Cells(6).Value.ToString.Trim, GridEX1.CurrentRow.Cells(4).Value.ToString.Trim, GridEX1.CurrentRow.Cells(2).Value.ToString.Trim, GridEX1.CurrentRow.Cells(0).Value.ToString.Trim, True, True, True, True, True, "5")

            ' With no column mappings set, SqlBulkCopy matches columns by position, so dtIdDeh's
            ' column order must match dehyarientekab's.
            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                    Exit Sub
                End Try
            End Using

            ' Refreshing moves the row from GridEX1 to GridEX2, because DbShow1 excludes recorded
            ' rows and DbShow2 includes them.
            Call DbShow1()
            Call DbShow2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Records every row currently in GridEX1 in a single bulk copy, then updates the SabtDy flag
    ''' in dehyari.
    ''' </summary>
    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        If GridEX1.RowCount > 0 Then

            dtIdDeh.Rows.Clear()
            For xcont As Integer = 0 To GridEX1.RowCount - 1
                dtIdDeh.Rows.Add(IdDeh, GridEX1.GetRow(xcont).Cells(8).Value.ToString.Trim, GridEX1.GetRow(xcont).Cells(6).Value.ToString.Trim, GridEX1.GetRow(xcont).Cells(4).Value.ToString.Trim, GridEX1.GetRow(xcont).Cells(2).Value.ToString.Trim, GridEX1.GetRow(xcont).Cells(0).Value.ToString.Trim, True, True, True, True, True, "5")
            Next
            Using bulkCopy As New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                    Exit Sub
                End Try
            End Using
            ' Runs only after a successful bulk copy; it sets SabtDy to '1' on every dehyari row
            ' whose other Sabt flags are all '1', not only the rows just added.
            objDbfunctions.FunQry_Sys(" update dehyari set SabtDy='1' where SabtOs='1' and  SabtSh='1'  and  SabtBa='1'  and  SabtSh='1'  and  SabtDa='1' ", ClsFunction.DataType.DataTable)

            Call DbShow1()
            Call DbShow2()
        End If
    End Sub

    ''' <summary>
    ''' Removes the current GridEX2 row from the selection and refreshes both grids.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            If Not GridEX2.CurrentRow.Selected = True Or GridEX2.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                Exit Sub
            End If


            ' Matches on IdDeh and all five codes read from the grid cells, without a Sath
            ' condition.
            objDbfunctions.FunQry_Sys(" delete from dehyarientekab where code_dy='" & QuoteSql(GridEX2.CurrentRow.Cells(0).Value.ToString.Trim) & "' and   code_a='" & QuoteSql(GridEX2.CurrentRow.Cells(8).Value.ToString.Trim) & "' and  code_sh='" & QuoteSql(GridEX2.CurrentRow.Cells(6).Value.ToString.Trim) & "'  and  code_b='" & QuoteSql(GridEX2.CurrentRow.Cells(4).Value.ToString.Trim) & "'    and  code_da='" & QuoteSql(GridEX2.CurrentRow.Cells(2).Value.ToString.Trim) & "'  and Id='" & QuoteSql(IdDeh) & "' ", ClsFunction.DataType.DataTable)

            Call DbShow1()
            Call DbShow2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Clears all Sath 5 entries for IdDeh, but only when GridEX2 shows at least one row.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        If GridEX2.RowCount > 0 Then

            ' Rows whose code_dy is '0' are kept.
            objDbfunctions.FunQry_Sys(" delete from dehyarientekab where code_dy<>'0'  " & " and Id='" & QuoteSql(IdDeh) & "' and   Sath='5'  ", ClsFunction.DataType.DataTable)
            Call DbShow1()
            Call DbShow2()

        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, the same as ToolStripButton1.
    ''' </summary>
    Private Sub Frm_EntakhabGozaresh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

    End Sub
End Class
