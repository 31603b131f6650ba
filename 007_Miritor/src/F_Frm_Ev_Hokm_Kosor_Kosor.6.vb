' Part of a form with two search-and-grid pairs: t3 with DataGridView1 and BindingNavigator1, and
' t5 with DataGridView2 and BindingNavigator2. Typing in a search box builds a name filter in the
' shared fields s and s1 and then calls dg_show1 or dg_show2. Because both boxes write to the same
' two fields, entering either box clears the other. Keyboard handlers move focus from a search box
' into its grid, and from the grid's last row to its toolbar. delete2 removes the selected
' second-grid entry after the user confirms, along with its FrmFlag row.
Imports fensaro
Imports JanusPersianMonthCalendar
Imports System
Imports System.Data
Imports System.Transactions

Imports Janus
Imports Janus.Windows.GridEX.JanusGridEX
Imports Janus.Windows.EditControls
Imports Janus.Windows.UI.Dock
Imports Janus.Windows.Ribbon


Partial Public Class F_Frm_Ev_Hokm_Kosor_Kosor
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Starts with the ToolStripButton4 check, so a call from anywhere other than that button still
    ''' does nothing while the button is disabled.
    ''' </summary>
    Private Sub delete2()
        If ToolStripButton4.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The entry is found by sh_hokm, the code in t1 and the five set_data codes; apostrophes
        ' in t1 are doubled so that a text such as a'b goes into the literal as a''b.
        objDbfunctions.FunQry("delete from p_Ev_taahodat_hokm_kosor  where  shomare='" & sh_hokm & "'and code_p='" & Replace(Trim(t1.Text), "'", "''") & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'      ", ClsFunction.DataType.DataTable)
        ' The flag row uses the form name with _2 appended, the current user and sh_hokm as its
        ' code, and goes through FunQry_sys rather than FunQry.
        objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Me.Name.Trim & "_2'  and   CodeKarbar =" & set_data.code_karbar & " and code =" & sh_hokm & " and salmali='0' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' After both deletes, t6 is cleared, dg_show2 is called, and set_sabt_taahodat runs last.
        t6.Clear()
        dg_show2()
        set_sabt_taahodat()
    End Sub
    ''' <summary>
    ''' Setting ActiveControl to the navigator first makes the control that had focus raise its
    ''' Leave and validation events before delete1 runs; the other toolbar handlers follow the same
    ''' pattern.
    ''' </summary>
    Private Sub ToolStripButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton20.Click
        ActiveControl = BindingNavigator1
        delete1()
    End Sub
    Private Sub t4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t4.TextChanged
        ' A lone zero, even with spaces around it, is cleared so the box shows empty; 00 or 0.0
        ' stays as typed.
        If Trim(t4.Text) = "0" Then t4.Clear()
    End Sub
    Private Sub t6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.TextChanged
        If Trim(t6.Text) = "0" Then t6.Clear()
    End Sub
    Private Sub t3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Enter
        ' The two search boxes share s and s1, so entering t3 empties t5. If t5 had text, its
        ' TextChanged handler resets s and s1 and calls dg_show2, and the old filter does not
        ' carry over.
        t5.Clear()
    End Sub
    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(t3.Text) <> "" Then
            ' s holds a plain LIKE clause. s1 holds the same clause with an N-prefixed literal,
            ' passed through ClsFunction.toPersianSQL. Searching for ali gives name_kosorat like
            ' '%ali%'.
            s = "  and  name_kosorat  like '%" & Replace(Trim(t3.Text), "'", "''") & "%' "
            s1 = "  and " & ClsFunction.toPersianSQL("  name_kosorat  like N'%" & Replace(Trim(t3.Text), "'", "''") & "%' ")
        Else
            ' An empty or blank box clears both filter fields, so dg_show1 is called with no name
            ' condition.
            s = ""
            s1 = ""
        End If
        dg_show1()
    End Sub
    Private Sub t5_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.Enter
        t3.Clear()
    End Sub
    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        If Trim(t5.Text) <> "" Then
            ' Same filter scheme as t3, but on name_taahodat and refreshing through dg_show2.
            s = "  and  name_taahodat  like '%" & Replace(Trim(t5.Text), "'", "''") & "%' "
            s1 = "  and " & ClsFunction.toPersianSQL("  name_taahodat  like N'%" & Replace(Trim(t5.Text), "'", "''") & "%' ")
        Else
            s = ""
            s1 = ""
        End If
        dg_show2()
    End Sub
    Private Sub t3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ActiveControl = DataGridView1
                ' Enter moves to the first row's second cell. An empty grid throws here, the
                ' exception is swallowed, and focus stays in the grid.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(1)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub t5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(1)
            Catch ex As Exception
            End Try
        End If
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If e.KeyCode = Keys.Enter Then
                Try

                    ' Enter leaves the grid only from the last row; on other rows the handler
                    ' exits and the grid's own Enter behaviour runs. A Nothing CurrentCell throws
                    ' and also exits.
                    If DataGridView1.CurrentCell.RowIndex <> DataGridView1.Rows.Count - 1 Then Exit Sub
                Catch ex As Exception
                    Exit Sub
                End Try
                ' Marking the key handled stops the grid from acting on this Enter after focus has
                ' moved.
                e.Handled = True
                Try
                    DataGridView1.CurrentRow.Selected = False
                    DataGridView1.CurrentCell = Nothing
                Catch ex As Exception

                End Try
                ActiveControl = BindingNavigator1
                ' Focus goes to ToolStripButton18 when it is enabled, otherwise to
                ' ToolStripButton19.
                If ToolStripButton18.Enabled = True Then ToolStripButton18.Select() Else ToolStripButton19.Select()


            ElseIf e.KeyCode = Keys.Right And DataGridView1.CurrentCell.ColumnIndex = 0 Then
                e.Handled = True
                Try
                    DataGridView1.CurrentRow.Selected = False
                    DataGridView1.CurrentCell = Nothing
                Catch ex As Exception

                End Try
                t3.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        Try
            If DataGridView2.Rows.Count < 1 Then Exit Sub

            If e.KeyCode = Keys.Enter Then
                Try
                    ' Mirrors DataGridView1_KeyDown: only the last row hands focus on, here to
                    ' BindingNavigator2.
                    If DataGridView2.CurrentCell.RowIndex <> DataGridView2.Rows.Count - 1 Then Exit Sub
                Catch ex As Exception
                    Exit Sub
                End Try
                e.Handled = True
                Try
                    DataGridView2.CurrentRow.Selected = False
                    DataGridView2.CurrentCell = Nothing
                Catch ex As Exception

                End Try
                ActiveControl = BindingNavigator2
                ' Focus goes to ToolStripButton2 when it is enabled, otherwise to
                ' ToolStripButton3.
                If ToolStripButton2.Enabled = True Then ToolStripButton2.Select() Else ToolStripButton3.Select()

            ElseIf e.KeyCode = Keys.Right And DataGridView2.CurrentCell.ColumnIndex = 0 Then
                e.Handled = True
                Try
                    DataGridView2.CurrentRow.Selected = False
                    DataGridView2.CurrentCell = Nothing
                Catch ex As Exception

                End Try
                t5.Focus()
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        ' Every cell entry or mouse press in either grid empties the system clipboard.
        Clipboard.Clear()
        Try
            ' Clearing the other grid's current cell leaves at most one grid showing a current
            ' cell at a time; any failure in doing so is ignored.
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseClick
        Clipboard.Clear()
    End Sub
    Private Sub DataGridView1_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView1.CellMouseDown
        Clipboard.Clear()
    End Sub
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
        Clipboard.Clear()
        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView2_CellMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.CellMouseClick
        Clipboard.Clear()
    End Sub
    Private Sub DataGridView2_CellMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.CellMouseDown
        Clipboard.Clear()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        ActiveControl = BindingNavigator2
        sabt2()
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        ActiveControl = BindingNavigator2
        edite2()
    End Sub
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ActiveControl = BindingNavigator2
        delete2()
    End Sub

    Private Sub F_Frm_Ev_Hokm_Kosor_Kosor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            ' Hides the default instance of F_Frm_Ev_Hokm_Kosor_moshakhasat once this form is
            ' displayed; any error while doing so is ignored.
            My.Forms.F_Frm_Ev_Hokm_Kosor_moshakhasat.Visible = False
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Any attempt to focus t4 or t6 is redirected to BindingNavigator1, so the user cannot type
    ''' into either box.
    ''' </summary>
    Private Sub t6_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t6.Enter, t4.Enter

        ActiveControl = BindingNavigator1
    End Sub

End Class
