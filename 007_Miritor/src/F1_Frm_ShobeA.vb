' Lookup form that lists rows of p_shobe matching five key values and lets the user pick one. The
' user can narrow the list by name through TextBox6, and picking a row sends its code and name
' back to the calling form. Every reload goes through dg_show, which appends the name filter held
' in s1 to the query. All selection paths (double-click, Enter, F12, the toolbar button) end in
' selection, which acts only when frm_name is "Form_sazeman".
Imports Fensaro
Partial Public Class F1_Frm_ShobeA
    Private dt As New DataTable
    ''' <summary>
    ''' Extra WHERE text appended after the fixed filters. It is empty when there is no name filter,
    ''' otherwise it starts with " and ".
    ''' </summary>
    Private s1 As String = ""
    Public Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

            Exit Sub
        End Try

        ' Each key value has its single quotes doubled so an apostrophe stays inside its SQL
        ' literal. s1 is inserted just before order by, so it must begin with "and" or be empty.
        dt = objDbfunctions.FunQry("SELECT code_shobe,shomare_shobe,name_shobe from p_shobe       where code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'  " & s1 & " order by code_shobe", ClsFunction.DataType.DataTable)
        ' Only the designer's three columns show, bound by position: 0 is the code, 1 the number,
        ' 2 the name. selection reads cells 0 and 2 by these positions.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "code_shobe"
        DataGridView1.Columns(1).DataPropertyName = "shomare_shobe"
        DataGridView1.Columns(2).DataPropertyName = "name_shobe"
        Try
            ' Clearing the current cell after rebinding leaves no row looking chosen.
            DataGridView1.CurrentCell = Nothing
        Catch ex As Exception

        End Try
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If (e.KeyCode = Keys.F12) Then
            selection()
        End If
    End Sub
    Private Sub Form_Sazeman_Shobe_F1_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        dg_show()
        Me.ActiveControl = Me.DataGridView1
        Try
            ' The Try covers an empty result, where Rows(0) does not exist.
            DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(1)
        Catch ex As Exception

        End Try
        ' The name filter is cleared after the first load.
        s1 = ""
        Dim dgvcs2 As New DataGridViewCellStyle()
        dgvcs2.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvcs2
    End Sub
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub


    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        ' Pressing Enter in the filter box moves focus to the grid's first row, so a second Enter
        ' picks it.
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.ActiveControl = Me.DataGridView1
            Try
                DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Trim(TextBox6.Text) <> "" Then
            ' Typing "ab" makes s1 " and " followed by toPersianSQL applied to " name_shobe like
            ' N'%ab%' ".
            s1 = " and  " & ClsFunction.toPersianSQL(" name_shobe like N'%" & Replace(Trim(TextBox6.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub
    Private Sub selection()
        ' With no selected row nothing happens, yet the values are then read from CurrentRow.
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub

        Try
            If frm_name = "Form_sazeman" Then
                ' Val turns a non-numeric code into 0 before CInt.
                B_Frm_sazeman.code_shobe = CInt(Val(DataGridView1.CurrentRow.Cells(0).Value.ToString))
                B_Frm_sazeman.TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                Me.Close()
            End If

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then
            selection()
        End If
    End Sub
    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' The Right arrow hands focus back to the filter box with nothing selected.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            Me.TextBox6.Focus()
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' The caller sets this before showing the form. Any value other than "Form_sazeman" makes
    ''' selection do nothing.
    ''' </summary>
    Public frm_name As String
End Class
