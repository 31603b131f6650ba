''' <summary>
''' Shows a pick list of rows from a stored procedure for the current Shamsi year and month,
''' narrowed to the council codes held in set_data. Typing in TextBoxx4 rebuilds the LIKE clause
''' kept in s1 and reloads the grid through dg_show, which refetches the whole table each time.
''' Double-click, Enter in the grid, F12 and the toolbar button all go through selection, which
''' copies the current row into D_Frm_Av_Morakhasi when frm_name is "morakhasi". Enter in the search
''' box and Right arrow in the grid move focus between the two controls.
''' </summary>
Public Class F1_Frm_Av_karkard
    Dim dt As New DataTable
    Dim s1 As String = ""
    Public frm_name As String

    Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Year and month are cut by position from the converted date string, taking characters 1
        ' to 4 and 6 to 7, so "1402/05/17" gives "1402" and 5.
        dt = objDbfunctions.Exec_SP(2,"karkard_Ev_Etelaate_Mahane","@sal_rooz", Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 1, 4), _
                                                                   "@mah_rooz", CInt(Mid(MiladiToShamsi.tabdil(dRemoteDate.Year, dRemoteDate.Month, dRemoteDate.Day), 6, 2)), _
                                                                   "", 0, _
                                                                   "", "")

       
        ' The table is fetched again on every call, so the filter in s1 has to be reapplied each
        ' time, after the council in session (the procedure gives every council's items).
        dt.DefaultView.RowFilter = "code_a='" & set_data.code_a & "' and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'" & If(s1 = "", "", " and " & s1)
        ' With column generation off, only the designer's columns show, and they are bound by
        ' index, so reordering them in the designer would put the wrong fields under each header.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns(0).DataPropertyName = "name_karkard"
        DataGridView1.Columns(1).DataPropertyName = "noe_estekhdam"
        DataGridView1.Columns(2).DataPropertyName = "code_estekhdam"
        DataGridView1.Columns(3).DataPropertyName = "code_makhfi"
        Try
            ' Clearing the current cell after a reload means no row looks chosen until the user
            ' moves into the grid.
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

    Private Sub Form_F1_keshvar_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Marking F10 as handled stops further processing of that key.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F12 Then selection()
    End Sub

    Private Sub Form_F1_keshvar_Shown(sender As Object, e As EventArgs) Handles Me.Load
        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            ' This throws when the filtered view is empty, and the exception is ignored.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception
        End Try
        s1 = ""
        Dim dgvrowCellStyle As New DataGridViewCellStyle
        dgvrowCellStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvrowCellStyle
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub


    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxx4.KeyDown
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
    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxx4.TextChanged
        If Trim(TextBoxx4.Text) <> "" Then
            ' Quotes are doubled first and then LIKE wildcards are bracketed, so typing 50% yields
            ' name_karkard like '%50[%]%' and matches a literal percent sign.
            s1 = ClsFunction.toPersianSQL(" name_karkard like '%" & EscapeLike(Replace(Trim(TextBoxx4.Text), "'", "''")) & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    ''' <summary>
    ''' Wraps each *, %, [ and ] in brackets so a DataView filter reads it literally, while other
    ''' characters pass through unchanged, for example a[b becomes a[[]b.
    ''' </summary>
    Private Function EscapeLike(ByVal s As String) As String
        Dim sb As New System.Text.StringBuilder
        For Each c As Char In s
            If c = "*"c OrElse c = "%"c OrElse c = "["c OrElse c = "]"c Then
                sb.Append("[").Append(c).Append("]")
            Else
                sb.Append(c)
            End If
        Next
        Return sb.ToString
    End Function

    Private Sub selection()
        ' A selected row is needed, not just a current cell, so clearing the selection after a
        ' load or sort blocks picking until a row is highlighted again.
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Try
            If frm_name = "morakhasi" Then
                D_Frm_Av_Morakhasi.TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
                ' Val returns 0 for text that is not numeric, so a blank code cell passes 0 on.
                D_Frm_Av_Morakhasi.code_estekhdam = Val(DataGridView1.CurrentRow.Cells(2).Value.ToString)
                D_Frm_Av_Morakhasi.code_makhfi_karkard = Val(DataGridView1.CurrentRow.Cells(3).Value.ToString)
                Me.Close()
            End If
        Catch ex As Exception

        End Try
       
    End Sub
    Private Sub DataGridView1_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Enter Then selection()
    End Sub

    Private Sub SelectToolStripButton_Click(sender As Object, e As EventArgs) Handles SelectToolStripButton.Click
        selection()
    End Sub

    Private Sub DataGridView1_KeyUp(sender As Object, e As KeyEventArgs) Handles DataGridView1.KeyUp
        ' Right arrow clears the grid's selection and returns focus to the search box, mirroring
        ' Enter in the box, which moves focus into the grid.
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception
            End Try
            TextBoxx4.Focus()
        End If
    End Sub

    Private Sub DataGridView1_Sorted(sender As Object, e As EventArgs) Handles DataGridView1.Sorted
        Try
            ' Sorting leaves the old row highlighted at its new position, so it is deselected
            ' here.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

End Class
