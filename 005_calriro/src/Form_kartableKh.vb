''' <summary>
''' Shows a one-row status grid for the budget record selected by the current code_a, code_sh,
''' code_b, code_da, code_dy and id_salmali values, and lets the user register, delete or print it.
''' dbshow queries sanad2 and rebinds the grid, and it runs on load and again after registering or
''' deleting. Each button reads the Sanad number in cell 1 of the current row, where zero means
''' nothing is registered yet, and branches on it. Any exception while reading the row is reported
''' as a request to select a row.
''' </summary>
Public Class Form_kartableKh

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        Try
            ' A Sanad of 0 allows registration. A value like 1520 means already registered, so the
            ' error is shown and no dialog opens.
            Dim r As String = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            If r > 0 Then
                Pmsgbox.ShowMessage(1, " ردیف مورد نظر ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Form_sabt_sanada.ShowDialog()
                ' Rebinds after the modal dialog closes, so a code_s saved there shows up as the
                ' row's Sanad.
                dbshow()
            End If
        Catch d As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Try
            ' The delete path works only on a registered row, the reverse of the save test.
            Dim r As String = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            If r = 0 Then
                Pmsgbox.ShowMessage(1, " ردیف مورد نظر ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                ' Answering No leaves without touching the database. Yes falls through to the
                ' delete.
                If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                ' The inner handler shows the database's own error text. The outer handler shows
                ' the select-a-row message for failures reading the grid.
                Try
                    ' Removes every sanad2 row of this noe_atf for the full key, including the
                    ' current code_dy. The grid is refreshed only if the delete succeeded.
                    objDbfunctions.FunQry("delete from sanad2 where  noe_atf=N'ثبت بودجه مصوب' and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
                    dbshow()
                Catch dbEx As Exception
                    Pmsgbox.ShowMessage(1, dbEx.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End Try
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Try
            Dim r As String = Val(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            If r = 0 Then
                Pmsgbox.ShowMessage(1, " ردیف مورد نظر ثبت نشده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Else
                Form_sanad_ha1a.ShowDialog()
            End If
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, "لطفا ردیف مورد نظر را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    ''' <summary>
    ''' Doubles each single quote so values can sit inside the quoted SQL literals. For example,
    ''' ab'c becomes ab''c.
    ''' </summary>
    Private Shared Function SqlText(ByVal value As String) As String
        Return Replace(value, "'", "''")
    End Function

    ''' <summary>
    ''' Rebuilds the grid's source table with a description and a Sanad column. The table holds at
    ''' most one row.
    ''' </summary>
    Private Sub dbshow()
        Dim dt As New DataTable
        dt.Columns.Add("sharh", GetType(String))
        dt.Columns.Add("Sanad", GetType(Integer))
        Dim dt2 As New DataTable
        ' A row is shown only if a record exists with code_dy = '0'. If none exists, the grid is
        ' bound to an empty table.
        dt2 = objDbfunctions.FunQry("select noe_atf from sanad2 where  noe_atf=N'ثبت بودجه مصوب' and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='0' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            Dim dt3 As New DataTable
            ' Reads code_s for the current code_dy. If no record is found, the row shows 0, which
            ' the buttons treat as not registered.
            dt3 = objDbfunctions.FunQry("select code_s from sanad2 where  noe_atf=N'ثبت بودجه مصوب' and   code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt3.Rows.Count > 0 Then
                dt.Rows.Add("بودجه مصوب", Val(dt3.Rows(0)(0).ToString))
            Else
                dt.Rows.Add("بودجه مصوب", 0)
            End If
        End If

        ' Clears any filter before rebinding so the new row is not hidden.
        DataGridView1.RootTable.FilterCondition = Nothing
        DataGridView1.DataSource = dt
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
        ' Maps the first two grid columns by position to the table's columns.
        DataGridView1.RootTable.Columns(0).DataMember = "sharh"
        DataGridView1.RootTable.Columns(1).DataMember = "Sanad"
        ' Errors from repositioning the row or clearing sort keys are ignored, so a refresh never
        ' fails at this step.
        Try
            DataGridView1.Row = -3
            DataGridView1.RootTable.SortKeys.Clear()
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Fills the grid as soon as the form loads.
    ''' </summary>
    Private Sub Form_kartableKh_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        dbshow()
    End Sub
End Class
