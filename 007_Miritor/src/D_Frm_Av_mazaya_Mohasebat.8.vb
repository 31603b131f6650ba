' Keeps the toolbar buttons, the formula operator buttons and keyboard focus in step with what the
' user enters. A text change in TextBox1 or TextBox3 first sets the delete button from whether
' either box has text. It then looks up a code_makhfi row for the name in TextBoxX16 and the
' set_data codes, and turns off save, edit and delete when nothing matches. While save is enabled,
' RadioButton2 enables or disables the operator buttons through set_enable. Arrow and Enter keys
' move focus from ButtonX2 to the grid and along t1, t2 and the save button, and a grid
' double-click goes to dg_click.
Partial Public Class D_Frm_Av_mazaya_Mohasebat
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        ' Delete stays on if either box has text, but the lookup below can still turn it off.
        If TextBox1.Text = "" And TextBox3.Text = "" Then
            deleteToolStripButton.Enabled = False
        Else
            deleteToolStripButton.Enabled = True
        End If

        ' Three form names read a table named with no separator, e.g. "mazaya" gives
        ' p_max_sal_sodermazaya; any other name, e.g. "X", gives p_max_salsodore_X.
        If frm_name = "mazaya" Or frm_name = "Sanavat" Or frm_name = "Eydi" Then


            ' Quotes in the name and set_data codes are doubled so they fit inside the SQL string
            ' literals.
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_sal_soder" & frm_name & " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  and code_makhfi = '" & code_khososiat & "'", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_salsodore_" & frm_name & " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  and code_makhfi = '" & code_khososiat & "'", ClsFunction.DataType.DataTable)

        End If

        ' An empty result disables all three actions. When rows exist, nothing here re-enables
        ' save or edit, so they keep their earlier state.
        If dt.Rows.Count < 1 Then
            saveToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
        End If


    End Sub

    ''' <summary>
    ''' Works the same as the TextBox1 handler, so a change in either box gives the same button
    ''' state.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged

        If TextBox1.Text = "" And TextBox3.Text = "" Then
            deleteToolStripButton.Enabled = False
        Else
            deleteToolStripButton.Enabled = True
        End If

        If frm_name = "mazaya" Or frm_name = "Sanavat" Or frm_name = "Eydi" Then


            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_sal_soder" & frm_name & " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  and code_makhfi = '" & code_khososiat & "'", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT  code_makhfi  FROM   p_max_salsodore_" & frm_name & " where name_" & frm_name & " = N'" & Replace(Trim(TextBoxX16.Text), "'", "''") & "' and code_estekhdam ='" & code_estakhdam & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  and code_makhfi = '" & code_khososiat & "'", ClsFunction.DataType.DataTable)

        End If

        If dt.Rows.Count < 1 Then
            saveToolStripButton.Enabled = False
            editToolStripButton.Enabled = False
            deleteToolStripButton.Enabled = False
        End If

    End Sub

    Private Sub ButtonX2_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles ButtonX2.PreviewKeyDown
        If e.KeyCode = Keys.Right Then
            Try
                Me.ActiveControl = Me.DataGridView1
                ' If there is no current row, the error is caught and ignored, so focus still
                ' moves to the grid without a selected row.
                Me.DataGridView1.Rows(Me.DataGridView1.CurrentRow.Cells(0).RowIndex).Selected = True
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' set_enable is skipped when save is disabled, so the operator buttons keep their state
        ' outside save mode.
        If Not saveToolStripButton.Enabled Then Exit Sub
        set_enable()
    End Sub
    ''' <summary>
    ''' Each operator button, including ButtonX_mosavi, follows RadioButton2.Checked, so unchecking
    ''' it disables them all together.
    ''' </summary>
    Private Sub set_enable()
        andB.Enabled = RadioButton2.Checked
        orB.Enabled = RadioButton2.Checked
        notB.Enabled = RadioButton2.Checked
        namosaviB.Enabled = RadioButton2.Checked
        bozorgtarB.Enabled = RadioButton2.Checked
        kuchektarB.Enabled = RadioButton2.Checked
        bozorgtarMosaviB.Enabled = RadioButton2.Checked
        kuchektarMosaviB.Enabled = RadioButton2.Checked
        ButtonX_mosavi.Enabled = RadioButton2.Checked
        ' t1 and t2 are enabled only when the trimmed TextBoxX16 text equals one of three fixed
        ' names and edit is disabled. Any other case disables both.
        If (Trim(TextBoxX16.Text) = "بیمه تامین اجتماعی سهم کارگر" Or Trim(TextBoxX16.Text) = "بیمه خدمات درمانی سهم کارمند" Or Trim(TextBoxX16.Text) = "بیمه بازنشستگی سهم کارمند") And Not editToolStripButton.Enabled Then
            t1.Enabled = True
            t2.Enabled = True
        Else
            t1.Enabled = False
            t2.Enabled = False
        End If
    End Sub
    Private Sub TextboxX_chekadAll1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter and Down both move from t1 to t2.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then t2.Focus()
    End Sub
    Private Sub TextboxX_chekadAll3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then t1.Focus()
        ' Focus goes to BindingNavigator2 first and then the save button is selected, so Enter on
        ' t2 lands on save.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator2
            saveToolStripButton.Select()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        dg_click()
    End Sub


    ''' <summary>
    ''' Any error from onvan_select is swallowed, so typing in this box never raises an exception.
    ''' </summary>
    Private Sub TextboxX_chekadAll1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_chekadAll1.TextChanged
        Try
            onvan_select()

        Catch ex As Exception
        End Try
    End Sub

End Class
