' Maintains which code_a/code_sh pairs from shahrastanShow are stored in dehyarientekab at Sath 2
' for the current IdDeh. GridEX1 lists the pairs that can still be added and GridEX2 lists the
' stored ones. DbShow1 and DbShow2 each rebuild one grid from a fresh query. Both run when the
' form is shown and after every add or remove, so a pair moves between grids only through that
' refresh. Adds go through SqlBulkCopy from the shared dtIdDeh table, and removals are DELETE
' statements built as strings.
Imports System.Data.SqlClient

Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX.EditControls
Imports Janus.Windows.GridEX
Imports Janus.Windows
Imports System.Runtime.InteropServices

Public Class Frm_EntakhabGozareshSharstan
    ''' <summary>
    ''' Each DbShow call reassigns this field, so after a refresh it holds the second grid's table,
    ''' not the first grid's.
    ''' </summary>
    Public dt As New DataTable

    ''' <summary>
    ''' Doubles every single quote so a value can sit inside a '...' literal in the built SQL; for
    ''' example a'b becomes a''b.
    ''' </summary>
    Private Shared Function SqlQuote(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Lists pairs whose code_a is already stored at Sath 1 for IdDeh, minus pairs already stored
    ''' at Sath 2, narrowed to IdO when it is not empty.
    ''' </summary>
    Private Sub DbShow1()
        Try
            ' If the grid cannot drop its data source, the whole refresh is abandoned without a
            ' message.
            GridEX1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        Dim Sql As String = ""

        Sql = " where code_a not in(select code_a from dehyarientekab where  a.code_a=code_a   and a.code_sh=code_sh   and Id='" & SqlQuote(IdDeh) & "'  and Sath='2'  ) and  code_a  in(select code_a from dehyarientekab where  a.code_a=code_a      and Id='" & SqlQuote(IdDeh) & "'  and Sath='1'  )"

        If IdO <> "" Then
            Sql = Sql & " and code_a='" & SqlQuote(IdO) & "' "
        End If

        ' A user who has Sath 2 rows in UserD for an area sees only those code_sh values, while a
        ' user with no such rows for that area sees all of its pairs.
        Sql = Sql & " and  ( ( code_sh  in  (select code_sh from UserD where  Id='" & SqlQuote(set_data.user_Id) & "'   and Sath=2 and a.code_a=code_a ) or ( not EXISTS (select code_sh from UserD where  Id='" & SqlQuote(set_data.user_Id) & "'   and Sath=2 and a.code_a=code_a ))))  "

        dt = objDbfunctions.FunQry_Sys("select * from shahrastanShow as a " & Sql & " order by code_a,code_sh ", ClsFunction.DataType.DataTable)

        GridEX1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True

        GridEX1.DataSource = dt

        ' Columns are bound by position, so the order must stay code_sh, name_sh, code_a, name_a;
        ' the buttons read cell 0 as code_sh and cell 2 as code_a.
        GridEX1.RootTable.Columns(0).DataMember = "code_sh"
        GridEX1.RootTable.Columns(1).DataMember = "name_sh"
        GridEX1.RootTable.Columns(2).DataMember = "code_a"
        GridEX1.RootTable.Columns(3).DataMember = "name_a"
        TextBox1.Text = dt.Rows.Count
        Try
            GridEX1.Row = -3
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub DbShow2()
        Try
            GridEX2.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        GridEX2.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        Dim Sql As String = ""

        ' Lists exactly the pairs stored at Sath 2 for IdDeh, which are the ones the first grid's
        ' query excludes.
        Sql = " where code_a  in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh   and Id='" & SqlQuote(IdDeh) & "'  and Sath='2'  )"

        dt = objDbfunctions.FunQry_Sys("select * from shahrastanShow as a " & Sql & " order by code_a,code_sh ", ClsFunction.DataType.DataTable)

        GridEX2.DataSource = dt
        GridEX2.RootTable.Columns(0).DataMember = "code_sh"
        GridEX2.RootTable.Columns(1).DataMember = "name_sh"
        GridEX2.RootTable.Columns(2).DataMember = "code_a"
        GridEX2.RootTable.Columns(3).DataMember = "name_a"
        TextBox2.Text = dt.Rows.Count
        Try
            GridEX2.Row = -3
        Catch ex As Exception
            Exit Sub
        End Try
    End Sub

    Private Sub Frm_EntakhabGozaresh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DbShow1()
        DbShow2()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        Try

            ' Or evaluates both sides, so a missing current row throws here and the outer Catch
            ' shows the same "row not selected" message.
            If GridEX1.CurrentRow.Selected = False Or GridEX1.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Cleared first so rows from an earlier add are not written again.
            dtIdDeh.Rows.Clear()
            ' Builds one row in dtIdDeh's column order: IdDeh, code_a from cell 2, code_sh from
            ' cell 0, then fixed values ending in "2".
            dtIdDeh.Rows.Add(IdDeh, GridEX1.CurrentRow.Cells(2).Value.ToString().Trim(), GridEX1.CurrentRow.Cells(0).Value.ToString().Trim(), "0", "0", "0", True, True, False, False, False, "2")
            Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(set_data.con_Sys)
                bulkCopy.DestinationTableName = "dbo.dehyarientekab"
                Try
                    ' If the write fails, the server's message is shown and neither grid is
                    ' refreshed.
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            End Using
            DbShow1()
            DbShow2()
        Catch ex As Exception
            ' Any other exception, such as a null cell value, is reported as an unselected row.
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' An empty first grid does nothing. Otherwise every listed row goes in one bulk write, so
        ' 5 rows become 5 inserted records.
        If GridEX1.RowCount > 0 Then
            dtIdDeh.Rows.Clear()
            For i As Integer = 0 To GridEX1.RowCount - 1
                dtIdDeh.Rows.Add(IdDeh, GridEX1.GetRow(i).Cells(2).Value.ToString().Trim(), GridEX1.GetRow(i).Cells(0).Value.ToString().Trim(), "0", "0", "0", True, True, False, False, False, "2")
            Next
            Using bulkCopy As SqlBulkCopy = New SqlBulkCopy(set_data.con_Sys)

                bulkCopy.DestinationTableName = "dbo.dehyarientekab"

                Try
                    bulkCopy.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            End Using
            DbShow1()
            DbShow2()
        End If

    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try

            If GridEX2.CurrentRow.Selected = False Or GridEX2.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If


            ' Deletes every dehyarientekab row with this pair and IdDeh, whatever its Sath. The
            ' returned table is ignored.
            objDbfunctions.FunQry_Sys(" delete from dehyarientekab where  code_a='" & SqlQuote(GridEX2.CurrentRow.Cells(2).Value.ToString().Trim()) & "' and  code_sh='" & SqlQuote(GridEX2.CurrentRow.Cells(0).Value.ToString().Trim()) & "' and Id='" & SqlQuote(IdDeh) & "'", ClsFunction.DataType.DataTable)
            DbShow1()
            DbShow2()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try


    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click

        ' Removes all of IdDeh's rows at Sath '2' or above in one statement, without asking for
        ' confirmation, but keeps rows whose code_sh is '0'.
        objDbfunctions.FunQry_Sys(" delete from dehyarientekab where    code_sh<>'0' and Id='" & SqlQuote(IdDeh) & "'  and   Sath>='2'  ", ClsFunction.DataType.DataTable)
        DbShow1()
        DbShow2()
    End Sub
    Private Sub Frm_EntakhabGozaresh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, the same as ToolStripButton1.
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
End Class
