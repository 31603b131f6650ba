''' <summary>
''' Events of the payroll-items properties screen that had no handler (shared/unhandled-events.md).
''' The kind list the designer makes is Combobox_fensaro1 (the code's Combobox_chekad1 points at it).
''' </summary>
Partial Public Class Frm_KososoiyatAvamel

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>"نمایش - F9": the properties of the chosen kind for the employment type, year and month.</summary>
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        If SaveToolStripButton.Enabled Then Exit Sub
        Dbshow()
    End Sub

    ''' <summary>"اصلاح - F8": the shown rows become editable until Save; the employment type and kind are held (Save frees them).</summary>
    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        If Not EditToolStripButton.Enabled Or DataGridView1.DataSource Is Nothing Then Exit Sub
        DataGridView1.RootTable.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
        SaveToolStripButton.Enabled = True
        EditToolStripButton.Enabled = False
        te1.Enabled = False
        Combobox_fensaro1.Enabled = False
        DataGridView1.RootTable.Columns(0).EditType = Janus.Windows.GridEX.EditType.NoEdit
        DataGridView1.RootTable.Columns(1).EditType = Janus.Windows.GridEX.EditType.NoEdit
        DataGridView1.RootTable.Columns(16).EditType = Janus.Windows.GridEX.EditType.NoEdit
        DataGridView1.Focus()
    End Sub

    ''' <summary>Another kind of item shows its own properties.</summary>
    Private Sub Combobox_fensaro1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combobox_fensaro1.SelectedIndexChanged
        If SaveToolStripButton.Enabled Then Exit Sub
        Dbshow()
    End Sub

    ''' <summary>The employment type's name (Dbshow needs it) and its properties.</summary>
    Private Sub te1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles te1.TextChanged
        te2.Clear()
        If Val(te1.Text) > 0 Then
            Dim cmd As New SqlClient.SqlCommand("select noe_estekhdam from p_estekhdam where code_estekhdam=@code and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy", ClsFunction.setcon())
            cmd.Parameters.AddWithValue("@code", Val(te1.Text))
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)
            te2.Text = Trim(cmd.ExecuteScalar & "")
        End If
        Dbshow()
    End Sub

    ''' <summary>F1 picks the employment type; Enter/Down goes on to the year.</summary>
    Private Sub te1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles te1.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "Frm_KososoiyatAvamel"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t1.Focus()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then te1.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then c1.Focus()
    End Sub

    ''' <summary>Enter on the month shows the properties and goes to the grid.</summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If Not SaveToolStripButton.Enabled Then Dbshow()
            DataGridView1.Focus()
        End If
    End Sub

    ''' <summary>The definition windows of the four kinds; the list is shown again after one closes.</summary>
    Private Sub تعریفکارکردToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکارکردToolStripMenuItem.Click
        D_Frm_Av_Marefi_karkard.ShowDialog()
        D_Frm_Av_Marefi_karkard.Dispose()
        If Not SaveToolStripButton.Enabled Then Dbshow()
    End Sub

    Private Sub تعریفToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفToolStripMenuItem.Click
        D_Frm_Av_Marefi_Mazaya1.ShowDialog()
        D_Frm_Av_Marefi_Mazaya1.Dispose()
        If Not SaveToolStripButton.Enabled Then Dbshow()
    End Sub

    Private Sub تعریفکسوراتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفکسوراتToolStripMenuItem.Click
        D_Frm_Av_marefi_Kosorat1.ShowDialog()
        D_Frm_Av_marefi_Kosorat1.Dispose()
        If Not SaveToolStripButton.Enabled Then Dbshow()
    End Sub

    Private Sub تعریفتعهداتToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles تعریفتعهداتToolStripMenuItem.Click
        D_Frm_Av_marefi_Taahodat_karfarma11.ShowDialog()
        D_Frm_Av_marefi_Taahodat_karfarma11.Dispose()
        If Not SaveToolStripButton.Enabled Then Dbshow()
    End Sub

    ''' <summary>Another year, or another text in the name filter, shows the list again (Dbshow reads both).</summary>
    Private Sub YearOrName_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged, tn.TextChanged
        If SaveToolStripButton.Enabled Then Exit Sub
        Dbshow()
    End Sub
End Class
