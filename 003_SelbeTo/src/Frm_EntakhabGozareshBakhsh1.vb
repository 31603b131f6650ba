' Lets the user pick, for the current IdDeh, which rows of the bakhshshow view are recorded at
' level 3 in dehyarientekab, using two grids. GridEX1 lists the candidates: rows whose
' code_a/code_sh pair already has a level 2 entry but which have no level 3 entry of their own
' yet. GridEX2 lists the rows that already have a level 3 entry. The add buttons bulk-insert rows
' into dehyarientekab and the remove buttons delete from it. After every change, both grids are
' reloaded in the order DbShow1 then DbShow2, so that an item leaves one list and appears in the
' other.
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports Janus.Windows.GridEX
Imports BADRDB


Public Class Frm_EntakhabGozareshBakhsh1
    ''' <summary>
    ''' Both loaders assign to this field, so after any refresh it holds GridEX2's table because
    ''' DbShow2 runs last. GridEX1 keeps its own reference to the earlier table.
    ''' </summary>
    Public dt As System.Data.DataTable = New Data.DataTable
#Region "ALL SUB"
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()

    End Sub

    Private Sub Frm_EntakhabGozaresh_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        DbShow1()
        DbShow2()

    End Sub

    ''' <summary>
    ''' Doubles each single quote so a value stays inside its quoted SQL literal, e.g. O'Neil
    ''' becomes O''Neil.
    ''' </summary>
    Private Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    Private Sub DbShow1()

        Dim str As String

        Try
            GridEX1.DataSource = Nothing


        Catch ex As Exception
            ' If the old binding cannot be cleared, the whole reload is skipped and the grid keeps
            ' its previous rows.
            Exit Sub

        End Try


        str = ""
        ' A row qualifies when its code_a/code_sh/code_b triple has no Sath '3' row for IdDeh and
        ' its code_a/code_sh pair has at least one Sath '2' row for IdDeh.
        str = " where code_a not in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b   and Id='" & SqlText(IdDeh) & "' " & " and Sath='3' " & " ) and code_a  in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh  " & "  and Id='" & SqlText(IdDeh) & "' " & " and Sath='2' " & " )"

      
        ' Empty IdO or IdSh means no filter on that code, so all matching code_a or code_sh values
        ' are shown.
        If IdO <> "" Then
            str = str & "and code_a='" & SqlText(IdO) & "' "
        End If

        If IdSh <> "" Then
            str = str & "and code_sh='" & SqlText(IdSh) & "' "
        End If
        ' Per-user limit: if the current user has any Sath 3 UserD rows for this code_a/code_sh,
        ' only those code_b values pass. If the user has none for the pair, every code_b of the
        ' pair passes.
        str = str & " and  ( " & _
                    "( code_b  in  " & _
                    "(select code_b from UserD where  " & _
                    "Id='" & SqlText(set_data.user_Id) & "'  " & _
                    " and Sath=3 and a.code_a=code_a and a.code_sh=code_sh )" & _
                    " or ( not EXISTS" & _
                    " (select code_b from UserD where  " & _
                    "Id='" & SqlText(set_data.user_Id) & "'  " & _
                    " and Sath=3 and a.code_a=code_a and a.code_sh=code_sh ))))  "


        dt = objDbfunctions.FunQry_Sys("select * from bakhshshow as a " & str & " order by code_a,code_sh,code_b ", ClsFunction.DataType.DataTable)


        GridEX1.RootTable.AllowEdit = InheritableBoolean.True
        GridEX1.DataSource = dt
        ' Grid columns are fixed by position (0 code_b, 2 code_sh, 4 code_a), and the button
        ' handlers read cells by these same indexes.
        GridEX1.RootTable.Columns(0).DataMember = "code_b"
        GridEX1.RootTable.Columns(1).DataMember = "name_b"
        GridEX1.RootTable.Columns(2).DataMember = "code_sh"
        GridEX1.RootTable.Columns(3).DataMember = "name_sh"
        GridEX1.RootTable.Columns(4).DataMember = "code_a"
        GridEX1.RootTable.Columns(5).DataMember = "name_a"

        ' Shows how many candidate rows were loaded.
        TextBox1.Text = dt.Rows.Count

        ' Any failure while setting the grid position is ignored.
        Try
            GridEX1.Row = -3

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DbShow2()
        Dim str As String
        Try
            GridEX2.DataSource = Nothing

        Catch ex As Exception
            Exit Sub

        End Try

        GridEX2.RootTable.AllowEdit = InheritableBoolean.True

        str = ""

        ' Only rows that have a matching Sath '3' entry for IdDeh on all three codes are shown.
        str = " where code_a  in(select code_a from dehyarientekab where a.code_a=code_a   and a.code_sh=code_sh and a.code_b=code_b   and Id='" & SqlText(IdDeh) & "' " & " and Sath='3' " & " )"


        dt = objDbfunctions.FunQry_Sys("select * from bakhshshow as a " & str & " order by code_a,code_sh,code_b ", ClsFunction.DataType.DataTable)

        GridEX2.DataSource = dt
        GridEX2.RootTable.Columns(0).DataMember = "code_b"
        GridEX2.RootTable.Columns(1).DataMember = "name_b"
        GridEX2.RootTable.Columns(2).DataMember = "code_sh"
        GridEX2.RootTable.Columns(3).DataMember = "name_sh"
        GridEX2.RootTable.Columns(4).DataMember = "code_a"
        GridEX2.RootTable.Columns(5).DataMember = "name_a"


        TextBox2.Text = dt.Rows.Count

        Try
            GridEX2.Row = -3

        Catch ex As Exception

        End Try
    End Sub
#End Region

    

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click

        Try
            ' Any exception in this block, such as no current row, is reported with the same
            ' message as an unselected row.
            If GridEX1.CurrentRow.Selected = False Or GridEX1.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' dtIdDeh is reused across clicks, so it is cleared first to avoid resending rows from
            ' a previous insert.
            dtIdDeh.Rows.Clear()

            ' The column order follows dtIdDeh's layout: IdDeh, code_a (cell 4), code_sh (cell 2),
            ' code_b (cell 0), then fixed values ending with level "3".
            dtIdDeh.Rows.Add(IdDeh, _
                    GridEX1.CurrentRow.Cells(4).Value.ToString.Trim, _
                    GridEX1.CurrentRow.Cells(2).Value.ToString.Trim, _
                    GridEX1.CurrentRow.Cells(0).Value.ToString.Trim, "0", "0", _
                    True, True, True, False, False, "3")

            Using sqlbulk As New SqlClient.SqlBulkCopy(set_data.con_Sys)
                sqlbulk.DestinationTableName = "dbo.dehyarientekab"
                ' A failed write is shown to the user, and the reload then shows both lists unchanged.
                Try
                    sqlbulk.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

            DbShow1()
            DbShow2()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub

        End Try

    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        ' Nothing is written when the candidate grid is empty.
        If GridEX1.RowCount > 0 Then
            dtIdDeh.Rows.Clear()

            ' Every listed candidate becomes one row, and all of them are sent in a single
            ' WriteToServer call.
            For a As Integer = 0 To GridEX1.RowCount - 1
                dtIdDeh.Rows.Add(IdDeh, _
                    GridEX1.GetRow(a).Cells(4).Value.ToString.Trim, _
                    GridEX1.GetRow(a).Cells(2).Value.ToString.Trim, _
                    GridEX1.GetRow(a).Cells(0).Value.ToString.Trim, "0", "0", _
                    True, True, True, False, False, "3")
            Next

            Using sqlbulk As New SqlClient.SqlBulkCopy(set_data.con_Sys)
                sqlbulk.DestinationTableName = "dbo.dehyarientekab"
                Try
                    sqlbulk.WriteToServer(dtIdDeh)
                Catch ex As Exception
                    ' The error is shown, and the lists are still reloaded afterwards to reflect
                    ' what the table now holds.
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End Using

            DbShow1()
            DbShow2()

        End If
    End Sub

    Private Sub ButtonX3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Try
            If GridEX2.CurrentRow.Selected = False Or GridEX2.CurrentRow.RowIndex < 0 Then
                Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            ' Deletes only the entry that matches the selected row's three codes for the current
            ' IdDeh.
            objDbfunctions.FunQry_Sys(" delete from dehyarientekab where " & _
             " code_a='" & SqlText(GridEX2.CurrentRow.Cells(4).Value.ToString.Trim) & "'" & " and " & _
             " code_sh='" & SqlText(GridEX2.CurrentRow.Cells(2).Value.ToString.Trim) & "'" & " and " & _
             " code_b='" & SqlText(GridEX2.CurrentRow.Cells(0).Value.ToString.Trim) & "'" & " and" & _
             " Id='" & SqlText(IdDeh) & "'", ClsFunction.DataType.DataTable)

            DbShow1()
            DbShow2()

        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "ردیف مورد نظر انتخاب نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        ' Runs with no selection check and removes every entry for IdDeh with Sath at or above '3'
        ' and a code_b other than '0'. This empties GridEX2 and returns those rows to the
        ' candidates.
        objDbfunctions.FunQry_Sys(" delete from dehyarientekab where  " & _
         " code_b<>'0' and Id='" & SqlText(IdDeh) & "' " & " and  " & _
         " Sath>='3' " & " ", ClsFunction.DataType.DataTable)

        DbShow1()
        DbShow2()
    End Sub

    Private Sub Frm_EntakhabGozaresh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Escape closes the form, the same as ToolStripButton1.
        If e.KeyCode = Keys.Escape Then

            Me.Close()

        End If
    End Sub
End Class
