' Handles the search, keyboard and selection events of a form with three grids and two tabs. Text
' typed into four search boxes becomes an SQL LIKE fragment kept in the form fields s1 to s4. The
' grid is then reloaded through db_goroh_show or dv_show. Double-clicks, Enter, F12 and a toolbar
' button all end in the same entakab call. Switching tabs or toggling CheckBox22 calls reset1 when
' the tab named "TabItem7" is selected and reset2 otherwise.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine

Partial Public Class Form_entakhab_hasab_asli_vabaste12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' entakab runs only when DataGridView2 is empty. If DataGridView2 has any rows, an error
    ''' message box is shown instead.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            entakab()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' An all-blank box resets s1 to empty. If ComboBoxEx1 matches neither combo item, s1 keeps
        ' whatever value it had before. For example, typing 12 with ComboItem1 chosen gives " and
        ' code_h like '%12%' ", and a quote in O'K is doubled to O''K so the literal stays closed.
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s1 = " and code_h like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s1 = " and code_hk like '%" & Replace(Trim(TextBox1.Text), "'", "''") & "%' "
        End If
        db_goroh_show()

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then
                ' The column test is passed through ClsFunction.toPersianSQL before " and " is put
                ' in front of it. The N prefix marks the pattern as a Unicode literal.
                s2 = " and " & ClsFunction.toPersianSQL("name_h like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")
            End If
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then
                s2 = " and " & ClsFunction.toPersianSQL("name_k like N'%" & Replace(Trim(TextBox2.Text), "'", "''") & "%' ")
            End If
        End If
        db_goroh_show()

    End Sub

    ''' <summary>
    ''' One handler serves both ComboBoxEx1 and BindingNavigator1, so F12 in either control calls
    ''' entakab.
    ''' </summary>
    Private Sub BindingNavigator1_KeyDown(sender As Object, e As KeyEventArgs) Handles ComboBoxEx1.KeyDown, BindingNavigator1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click

        ' Errors from opening the dialog are swallowed. db_goroh_show still runs after the dialog
        ' closes.
        Try
            Form_tarif_hasab.ShowDialog()
        Catch ex As Exception

        End Try

        db_goroh_show()
    End Sub

    Private Sub TextBoxX2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        If Trim(TextBoxX2.Text) = "" Then
            s3 = ""
        Else
            ' Same pattern as the first tab, but the column depends on ComboBoxEx2. It chooses
            ' code_groh for ComboItem3 and code_h for ComboItem4, and the result is stored in s3
            ' for dv_show.
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem3.Text) Then s3 = " and code_groh like '%" & Replace(Trim(TextBoxX2.Text), "'", "''") & "%' "
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem4.Text) Then s3 = " and code_h like '%" & Replace(Trim(TextBoxX2.Text), "'", "''") & "%' "
        End If
        dv_show()
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(TextBoxX1.Text) = "" Then
            s4 = ""
        Else
            ' The name search on this tab uses an N'' literal directly, without going through
            ' ClsFunction.toPersianSQL.
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem3.Text) Then s4 = " and name_groh like N'%" & Replace(Trim(TextBoxX1.Text), "'", "''") & "%' "
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem4.Text) Then s4 = " and name_h like N'%" & Replace(Trim(TextBoxX1.Text), "'", "''") & "%' "
        End If
        dv_show()
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        entakab()
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Enter opens the selection only when the grid has rows.
        If e.KeyCode = Keys.Return And DataGridView2.Rows.Count > 0 Then
            entakab()
        End If
        ' Right arrow sends focus back to the name search box and clears the grid selection.
        ' CurrentRow can be Nothing, so it is checked before being deselected.
        If e.KeyCode = Keys.Right Then
            TextBoxX1.Focus()
            If DataGridView2.CurrentRow IsNot Nothing Then DataGridView2.CurrentRow.Selected = False
            DataGridView2.CurrentCell = Nothing
        End If

        ' Left arrow moves focus to DataGridView1. e.Handled keeps the grid from also handling the
        ' key itself. Any exception from these steps, such as a CurrentRow that is Nothing after
        ' CurrentCell is cleared, is swallowed.
        If e.KeyCode = Keys.Left And DataGridView1.Rows.Count > 0 Then
            Try
                e.Handled = True
                DataGridView2.CurrentRow.Selected = False
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
                DataGridView2.CurrentCell = Nothing
                DataGridView2.CurrentRow.Selected = False

            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        ' Left moves from this box to TextBoxX1, and Right in TextBoxX1 moves back here, which
        ' walks the two boxes in right-to-left order.
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBoxX1
        End If
        ' Enter jumps into DataGridView2 and highlights its current row, but only when it has
        ' rows.
        If e.KeyCode = Keys.Return Then
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBoxX2
        End If
        If e.KeyCode = Keys.Return Then
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentRow.Selected = True
            End If

        End If
    End Sub

    Private Sub DataGridView2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyUp
        If e.KeyCode = Keys.Left Then
            Try
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' The tab is picked by its Name string, so renaming TabItem7 in the designer sends every tab
    ''' to reset2.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            reset1()
        Else
            reset2()
        End If

    End Sub

    Private Sub ToolStripButton3_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton3.Click
        Form_tarif_hasab_Vabaste.ShowDialog()

    End Sub

    ''' <summary>
    ''' DataGridView3 is a Janus GridEX, so it raises RowDoubleClick rather than CellDoubleClick.
    ''' Both the double-click and Enter go to entakab.
    ''' </summary>
    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles DataGridView3.RowDoubleClick
        entakab()

    End Sub

    Private Sub GridEX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Enter Then
            entakab()
        End If

    End Sub

    Private Sub CheckBox22_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox22.CheckedChanged

    End Sub

    ''' <summary>
    ''' Clicking CheckBox22 repeats the same reset1 or reset2 choice as a tab change.
    ''' </summary>
    Private Sub CheckBox22_Click(sender As Object, e As EventArgs) Handles CheckBox22.Click

        If TabControl1.SelectedTab.Name = "TabItem7" Then
            reset1()
        Else
            reset2()
        End If
    End Sub

    Private Sub CheckBox22_KeyUp(sender As Object, e As KeyEventArgs) Handles CheckBox22.KeyUp
        ' Space toggling the checkbox from the keyboard triggers the same reset as a click.
        If e.KeyCode = Keys.Space Then
            If TabControl1.SelectedTab.Name = "TabItem7" Then
                reset1()
            Else
                reset2()
            End If
        End If


    End Sub
End Class
