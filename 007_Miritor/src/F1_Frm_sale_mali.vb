''' <summary>
''' A lookup window lists rows from p_sal_mali whose code is below id_salmali, narrows them by name
''' as the user types, and passes the chosen code back to another form. dg_show rebuilds the grid
''' from a query that appends the shared filter string s1; the filter box rewrites s1 and calls
''' dg_show. Double-click, Enter in the grid, F12 and the select button all call selection, which
''' writes the code only when frm_name is "morakhasie_Entegal" and then closes. Enter and the Right
''' arrow move focus between the filter box and the grid.
''' </summary>
Public Class F1_Frm_sale_mali
    Dim dt As New DataTable
    Dim s1 As String = ""
    Public frm_name As String
    Sub dg_show()
        Try
            DataGridView1.DataSource = Nothing
        Catch ex As Exception

            Exit Sub
        End Try
        ' s1 goes before the order by clause, so it must be empty or begin with " and". For
        ' example, typing ab gives " and name like N'%ab%'" after toPersianSQL.
        dt = objDbfunctions.FunQry("SELECT code, name, shoro, payan from p_sal_mali where code < '" & id_salmali & "' " & s1 & " order by code", ClsFunction.DataType.DataTable)
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt
        DataGridView1.Columns.Item(0).DataPropertyName = "code"
        DataGridView1.Columns.Item(1).DataPropertyName = "name"
        DataGridView1.Columns.Item(2).DataPropertyName = "shoro"
        DataGridView1.Columns.Item(3).DataPropertyName = "payan"
        Try
            ' The refresh leaves no current cell, so selection does nothing until a row is chosen
            ' again.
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

    Private Sub Form_F1_keshvar_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F12 Then
            selection()
        End If
    End Sub
    Private Sub Form_F1_keshvar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        dg_show()
        Me.ActiveControl = DataGridView1
        Try
            ' An empty result has no Rows(0), and the Try absorbs that.
            DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
        Catch ex As Exception

        End Try
        s1 = ""
        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        selection()
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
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
            ' Quotes are doubled so the typed text stays inside the SQL literal.
            s1 = " and  " & ClsFunction.toPersianSQL(" name like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub selection()
        ' A selected row is required, not just a current cell.
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        Try
            ' Val turns the first cell into a number. If this line throws, Close is skipped and
            ' the window stays open.
            If frm_name = "morakhasie_Entegal" Then My.Forms.D_Frm_Av_Morakhasi_Entegal.code_sal_gabl.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            Me.Close()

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

    Private Sub DataGridView1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Keys.Right Then
            Try
                ' The selection is cleared before focus returns to the filter box.
                DataGridView1.CurrentRow.Selected = False
                DataGridView1.CurrentCell = Nothing
            Catch ex As Exception

            End Try
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' After a sort, the user must pick a row again before selection acts.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
    End Sub

End Class
