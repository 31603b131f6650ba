''' <summary>
''' Shows a pick list of rows from p_kargah_show whose geyre_faal is '0' and whose code_a, code_sh,
''' code_b, code_da and code_dy match the shared values of the same names. Typing in TextBox6 or
''' TextBoxX1 rebuilds the extra condition s1 and reloads the grid through dg_show. Entering either
''' box clears the other, so only one name filter applies at a time. Choosing a row by double-click,
''' Enter, F12 or the select button copies its values into F_Frm_Ev_Ahkam_Sayer and/or
''' B_Frm_Estekhtam, whichever is visible, and then closes the dialog.
''' </summary>
Public Class F1_Frm_taminejtamaiy
    Dim dt As New DataTable
    ''' <summary>
    ''' Extra WHERE fragment placed just before ORDER BY in dg_show, so it must start with " and ";
    ''' an empty string means no name filter.
    ''' </summary>
    Dim s1 As String = ""
    Public frm_name As String

    ''' <summary>
    ''' Unbinds, requeries and rebinds the grid. Columns are mapped by position, so the designer's
    ''' column order must match: column 2 shows name_shobe and column 3 shows shomare_shobe, the
    ''' reverse of the SELECT order.
    ''' </summary>
    Public Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing

        Catch ex As Exception
            Exit Sub
        End Try

        dt = objDbfunctions.FunQry("SELECT code_kargah,name_kargah,shomare_shobe,name_shobe,shomare_kargah from p_kargah_show where  geyre_faal='0'  and code_a='" + code_a + "'  and code_sh='" + code_sh + "' and code_b='" + code_b + "' and code_da='" + code_da + "' and code_dy='" + code_dy + "'  " + s1 + " order by code_kargah", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_kargah"
        DataGridView1.Columns(1).DataPropertyName = "name_kargah"
        DataGridView1.Columns(2).DataPropertyName = "name_shobe"
        DataGridView1.Columns(3).DataPropertyName = "shomare_shobe"
        DataGridView1.Columns(4).DataPropertyName = "shomare_kargah"
        Try
            ' Leaves no row selected after a reload, so selection() does nothing until the user
            ' picks a row again.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is swallowed here, and F12 picks the current row.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F12 Then selection()
    End Sub

    Private Sub Form_F1_Sazeman_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            ' Inside Try because Rows(0) throws when the query returns no rows.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)

        Catch ex As Exception

        End Try
        s1 = ""

        Dim estil As New DataGridViewCellStyle
        estil.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = estil
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()

    End Sub

    Private Sub TextBox6_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter
        ' Clearing the other box fires its TextChanged, which empties s1 and reloads, so the two
        ' filters never combine.
        TextBoxX1.Clear()
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                ' Selecting the first row here lets a following Enter in the grid pick it through
                ' DataGridView1_KeyDown.
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Left Then
            TextBoxX1.Focus()
        End If
    End Sub

    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Trim(TextBox6.Text) <> "" Then
            ' For input ab' this gives " and " + toPersianSQL(" name_shobe like N'%ab''%' ").
            ' Doubling the quote keeps the N'...' literal closed.
            s1 = " and  " + ClsFunction.toPersianSQL(" name_shobe like N'%" + Trim(TextBox6.Text).Replace("'", "''") + "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    Private Sub selection()
        ' The check uses SelectedRows, but the values are read from CurrentRow, so the two must
        ' point to the same row.
        If DataGridView1.SelectedRows.Count <> 0 Then
            Try

                If F_Frm_Ev_Ahkam_Sayer.Visible = True Then
                    ' This form takes cells 0, 4 and 1 (code_kargah, shomare_kargah, name_kargah).
                    ' B_Frm_Estekhtam below takes cells 0, 3 and 2 (code_kargah, shomare_shobe,
                    ' name_shobe). If both forms are visible, both are filled.
                    F_Frm_Ev_Ahkam_Sayer.code_kargah = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    F_Frm_Ev_Ahkam_Sayer.t7.Text = Trim(DataGridView1.CurrentRow.Cells(4).Value.ToString)
                    F_Frm_Ev_Ahkam_Sayer.t8.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)

                End If

                If B_Frm_Estekhtam.Visible = True Then
                    B_Frm_Estekhtam.code_kargah = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)

                    B_Frm_Estekhtam.t7.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                    B_Frm_Estekhtam.t8.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)

                End If
                ' Close sits inside the Try, so any exception while copying a value leaves the
                ' dialog open with no message.
                Me.Close()

            Catch ex As Exception
            End Try
        Else

        End If

    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right arrow in the grid clears the selection and moves focus to TextBox6. That box's
        ' Left key leads on to TextBoxX1, and TextBoxX1's Right key leads back to TextBox6.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            TextBox6.Focus()
        End If


    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.Enter
        TextBox6.Clear()

    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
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
        If e.KeyCode = Keys.Right Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(TextBoxX1.Text) <> "" Then
            s1 = " and  " + ClsFunction.toPersianSQL(" name_kargah like N'%" + Trim(TextBoxX1.Text).Replace("'", "''") + "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' Sorting can leave the current row highlighted; deselecting it makes the user choose
            ' again before selection() will act.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
End Class
