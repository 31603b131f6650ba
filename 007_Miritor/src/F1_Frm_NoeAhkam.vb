''' <summary>
''' Shows a pick list of rows from p_Ev_Anvae_Hokm, restricted by the code_a, code_sh, code_b,
''' code_da and code_dy values plus optional text filters, and passes the chosen row's first cell
''' back to F_Frm_Ev_Ahkam_Moshakhasat. Typing in t1, t2 or t3 rebuilds s1, s2 or s3 and calls
''' dg_show, which reruns the query with all three fragments appended. Entering one filter box
''' clears the other two, which normally leaves only one filter active. The toolbar button, F12,
''' Enter and double-click all end in entakhab, which writes tt1 and closes the form.
''' </summary>
Public Class F1_Frm_NoeAhkam

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' An empty grid is ignored silently, while a grid with rows but no selected row shows an
        ' error asking the user to choose one.
        If DataGridView1.Rows.Count < 1 Then Exit Sub
        If DataGridView1.SelectedRows.Count = 0 Then
            PmsgBox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        Else
            entakhab()
        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form, and F12 runs the same checks as the toolbar select button.
    ''' </summary>
    Private Sub Frm_Ev_Anvae_Hokm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.KeyCode = Keys.F12 Then
            If DataGridView1.Rows.Count < 1 Then Exit Sub
            If DataGridView1.SelectedRows.Count = 0 Then
                PmsgBox.ShowMessage(1, "لطفا حکم مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                entakhab()
            End If
        End If
    End Sub

    Private Sub dg_show()
        Dim dt_mos As New DataTable
        Try
            ' If detaching the old source throws, the whole refresh is abandoned and the grid
            ' keeps its previous rows.
            Me.DataGridView1.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try

        ' Each of s1, s2 and s3 is either empty or starts with " and ", so they join directly. For
        ' example, with only t2 holding x, the query ends "... and noe like N'%x%' order by
        ' olaviat".
        dt_mos = objDbfunctions.FunQry("SELECT anvan,noe,zaman,vaziat,olaviat from p_Ev_Anvae_Hokm " & _
                                      "      where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & _
                                      "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & s1 & s2 & s3 & " order by olaviat ", ClsFunction.DataType.DataTable)
        ' Auto-generation is off so the grid's own five columns are kept. Their order must match
        ' the five selected fields, because they are mapped by index.
        DataGridView1.AutoGenerateColumns = False
        DataGridView1.DataSource = dt_mos
        DataGridView1.Columns(0).DataPropertyName = "anvan"
        DataGridView1.Columns(1).DataPropertyName = "noe"
        DataGridView1.Columns(2).DataPropertyName = "zaman"
        DataGridView1.Columns(3).DataPropertyName = "vaziat"
        DataGridView1.Columns(4).DataPropertyName = "olaviat"
        Try
            ' Clears the automatic first-row selection so that entakhab needs an explicit pick. On
            ' an empty result CurrentRow is Nothing and the error is swallowed.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub
    Private Sub Frm_Ev_F1_NoeAhkam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim objdatagridviewcellstyle As New DataGridViewCellStyle
        objdatagridviewcellstyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = objdatagridviewcellstyle
        dg_show()
        Try
            Me.ActiveControl = DataGridView1
            ' Selects the first row so that Enter picks it at once. An empty result makes Rows(0)
            ' throw, which is ignored.
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
            Me.DataGridView1.CurrentRow.Selected = True

        Catch ex As Exception

        End Try

    End Sub
    Private Sub t1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter
        ' Clearing the other boxes fires their TextChanged handlers, which empty their fragments
        ' and requery.
        Me.t2.Clear()
        Me.t3.Clear()
    End Sub
    Private Sub t2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Enter
        Me.t1.Clear()
        Me.t3.Clear()
    End Sub
    Private Sub t3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Enter
        Me.t2.Clear()
        Me.t1.Clear()
    End Sub

    Private Sub entakhab()
        ' The guard is repeated because the double-click and grid Enter paths reach here without
        ' the callers' check.
        If DataGridView1.SelectedRows.Count = 0 Then
            Exit Sub
        Else
            If F_Frm_Ev_Ahkam_Moshakhasat.Visible Then
                ' The value comes from CurrentRow, not from the selected row, and is the trimmed
                ' anvan cell. It is written only if the target form is visible, but this form
                ' closes either way.
                F_Frm_Ev_Ahkam_Moshakhasat.tt1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            End If
            Me.Close()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        entakhab()
    End Sub

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        Try
            If e.KeyCode = Keys.Right Then
                ' Right arrow leaves the grid for t1 and drops the selection, so nothing stays
                ' picked.
                DataGridView1.CurrentRow.Selected = False
                t1.Focus()
            End If

            If e.KeyCode = Keys.Enter Then
                entakhab()
            End If
        Catch ex As Exception

        End Try

    End Sub


    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                ' Enter in a filter box moves to the grid's first row and selects it, so a second
                ' Enter chooses it.
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            End If

            ' The arrow keys step along t1, t2 and t3 in that order, Left forward and Right back.
            If e.KeyCode = Keys.Left Then
                t2.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            End If

            If e.KeyCode = Keys.Left Then
                t3.Focus()
            End If

            If e.KeyCode = Keys.Right Then
                t1.Focus()
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        Try
            If e.KeyCode = Keys.Enter Then
                Me.ActiveControl = DataGridView1
                Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(0).Cells(0)
                Me.DataGridView1.CurrentRow.Selected = True
            End If

            If e.KeyCode = Keys.Right Then
                t2.Focus()
            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            ' Sorting can leave a row selected, so the selection is cleared and the user must
            ' choose again.
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' These filter fragments persist between dg_show calls, so each requery applies all three
    ''' together.
    ''' </summary>
    Dim s1, s2, s3 As String
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        If Trim(t1.Text) <> "" Then
            ' Single quotes are doubled before the text goes inside the N'...' literal, so O'x
            ' becomes O''x. The text is trimmed, and a blank box removes the filter.
            s1 = " and  " + ClsFunction.toPersianSQL(" anvan like N'%" + Replace(Trim(t1.Text), "'", "''") + "%' ")
        Else : s1 = ""
        End If
        dg_show()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        If Trim(t2.Text) <> "" Then
            s2 = " and  " + ClsFunction.toPersianSQL(" noe like N'%" + Replace(Trim(t2.Text), "'", "''") + "%' ")
        Else : s2 = ""
        End If
        dg_show()
    End Sub

    Private Sub t3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        If Trim(t3.Text) <> "" Then
            s3 = " and  " + ClsFunction.toPersianSQL(" zaman like N'%" + Replace(Trim(t3.Text), "'", "''") + "%' ")
        Else : s3 = ""
        End If
        dg_show()
    End Sub

End Class
