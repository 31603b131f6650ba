''' <summary>
''' A lookup form that lists the code_p and name_p columns of the shared table
''' M_Frm_As_Asnad_Riz.dt_r, sorted by code_p and narrowed by text typed in TextBoxX4. Typing
''' rebuilds the RowFilter string s1 and calls dg_show to rebind the grid. Enter and Right arrow
''' move focus between the text box and the grid. The menu item opens
''' F_Frm_Ev_Etelaate_Mahane_Fardi2 as a dialog for the selected row, then calls dg_show again.
''' </summary>
Public Class M_Frm_personel_sabtnashode
    Dim dt As New DataTable
    Dim s1 As String = ""
    Public frm_name As String
    Public Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        DataGridView1.AutoGenerateColumns = False

        ' The filter and sort go on dt_r's own DefaultView, which every other binding to that view
        ' shares, so they stay in force after this form closes. An empty s1 clears the filter.
        M_Frm_As_Asnad_Riz.dt_r.DefaultView.RowFilter = s1
        M_Frm_As_Asnad_Riz.dt_r.DefaultView.Sort = "code_p"

        DataGridView1.DataSource = M_Frm_As_Asnad_Riz.dt_r

        ' With AutoGenerateColumns off, the designer columns are bound by position: the first to
        ' code_p and the second to name_p.
        DataGridView1.Columns(0).DataPropertyName = "code_p"
        DataGridView1.Columns(1).DataPropertyName = "name_p"

        Try
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try

    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' This handler runs on Load. Rows(0) throws when the filtered view is empty, and the Try
    ''' swallows that error.
    ''' </summary>
    Private Sub Form_F1_keshvar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try
        s1 = ""

        Dim altRowStyle As DataGridViewCellStyle

        altRowStyle = New DataGridViewCellStyle()
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle


    End Sub
    ''' <summary>
    ''' Enter moves focus to the grid and selects the first row, or does nothing there when no rows
    ''' match.
    ''' </summary>
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try

            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

        If Trim(TextBoxX4.Text) <> "" Then
            ' Example: input " a'b% " is trimmed and its quote doubled to a''b%, then escaped to
            ' a''b[%], giving name_p like '%a''b[%]%'. Quotes are doubled before escaping so the
            ' bracket wrapping cannot touch them.
            s1 = "   " + ClsFunction.toPersianSQL(" name_p like '%" + EscapeLikeValue(Replace(Trim(TextBoxX4.Text), "'", "''")) + "%' ")

        Else
            s1 = ""
        End If

        dg_show()
    End Sub
    ''' <summary>
    ''' Wraps *, %, [ and ] in brackets so the RowFilter LIKE treats them as literal characters, not
    ''' wildcards.
    ''' </summary>
    Private Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each c As Char In value
            If c = "*"c OrElse c = "%"c OrElse c = "["c OrElse c = "]"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString()
    End Function
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Clears the grid's selection before returning focus, so the menu check below fails until
        ' a row is chosen again.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            TextBoxX4.Focus()
        End If
    End Sub
    ''' <summary>
    ''' A header sort deselects the current row, so the user must pick a row again before using the
    ''' menu.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False

        Catch ex As Exception

        End Try
    End Sub

    Private Sub تعریفمزایاToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفمزایاToolStripMenuItem.Click
        If DataGridView1.Rows.Count > 0 Then

            Try
                ' A Nothing CurrentCell throws here, and the Catch shows the same message as an
                ' unselected cell.
                If DataGridView1.CurrentCell.Selected = False Then
                    Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If

            Catch ex As Exception
                Pmsgbox.ShowMessage(1, "لطفا سطر مورد نظر را انتخاب نماييد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

            F_Frm_Ev_Etelaate_Mahane_Fardi2.ShowDialog()

            ' Rebinds after the modal dialog closes so that changes to dt_r show in the grid.
            dg_show()
        End If


    End Sub
End Class
