Option Compare Text

' Handlers of Form_entakhab_hasab_asli_vabaste1 that nothing joined, written after its twin
' Form_entakhab_hasab_asli_vabaste (same controls): search boxes filter the lists, Enter/arrows
' move between boxes and grids, F12/Enter/double click pick through entakab.
Partial Public Class Form_entakhab_hasab_asli_vabaste1

    Private Sub BindingNavigator1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown, ComboBoxEx1.KeyDown
        If e.KeyCode = Keys.F12 Then
            entakab()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        entakab()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        Try
            Form_tarif_hasab.ShowDialog()
        Catch ex As Exception
        End Try
        db_goroh_show()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        Form_tarif_hasab_Vabaste.ShowDialog()
    End Sub

    ''' <summary>
    ''' cm1 (expense/bank or all accounts) narrows the list db_goroh_show loads. Load fills cm1
    ''' before the form is up and Shown loads the list, so only the user's choice reloads here.
    ''' </summary>
    Private Sub cm1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cm1.SelectedIndexChanged
        If cm1.Focused Then db_goroh_show()
    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem7" Then
            reset1()
        Else
            reset2()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' With linked accounts listed, the pick is made in DataGridView2.
        If DataGridView2.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            entakab()
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        If Trim(TextBox1.Text) = "" Then
            s1 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s1 = " and code_h like '%" + Replace(Trim(TextBox1.Text), "'", "''") + "%' "
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s1 = " and code_hk like '%" + Replace(Trim(TextBox1.Text), "'", "''") + "%' "
        End If
        db_goroh_show()
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Trim(TextBox2.Text) = "" Then
            s2 = ""
        Else
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem1.Text) Then s2 = " and " & toPersianSQL("name_h like '%" + Replace(Trim(TextBox2.Text), "'", "''") + "%' ")
            If Trim(ComboBoxEx1.Text) = Trim(ComboItem2.Text) Then s2 = " and " & toPersianSQL("name_k like '%" + Replace(Trim(TextBox2.Text), "'", "''") + "%' ")
        End If
        db_goroh_show()
    End Sub

    ' TextBoxX2 (code) and TextBoxX1 (name) filter the linked accounts dv_show lists from
    ' code_hasabvabaste, by group (ComboItem3) or by account (ComboItem4).
    Private Sub TextBoxX2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX2.TextChanged
        If Trim(TextBoxX2.Text) = "" Then
            s3 = ""
        Else
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem3.Text) Then s3 = " and code_groh like '%" + Replace(Trim(TextBoxX2.Text), "'", "''") + "%' "
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem4.Text) Then s3 = " and code_h like '%" + Replace(Trim(TextBoxX2.Text), "'", "''") + "%' "
        End If
        dv_show()
    End Sub

    Private Sub TextBoxX1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        If Trim(TextBoxX1.Text) = "" Then
            s4 = ""
        Else
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem3.Text) Then s4 = " and " & toPersianSQL("name_groh like '%" + Replace(Trim(TextBoxX1.Text), "'", "''") + "%' ")
            If Trim(ComboBoxEx2.Text) = Trim(ComboItem4.Text) Then s4 = " and " & toPersianSQL("name_h like '%" + Replace(Trim(TextBoxX1.Text), "'", "''") + "%' ")
        End If
        dv_show()
    End Sub

    Private Sub TextBoxX2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Left Then
            Me.ActiveControl = TextBoxX1
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        If e.KeyCode = Keys.Right Then
            Me.ActiveControl = TextBoxX2
        End If
        If e.KeyCode = Keys.Enter Then
            If DataGridView2.Rows.Count > 0 Then
                Me.ActiveControl = DataGridView2
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.CurrentRow.Selected = True
            End If
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        entakab()
    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Enter And DataGridView2.Rows.Count > 0 Then
            e.Handled = True
            entakab()
        End If
        If e.KeyCode = Keys.Right Then
            Try
                TextBoxX1.Focus()
                DataGridView2.CurrentRow.Selected = False
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Left And DataGridView1.Rows.Count > 0 Then
            Try
                e.Handled = True
                DataGridView2.CurrentRow.Selected = False
                Me.ActiveControl = DataGridView1
                DataGridView1.CurrentRow.Selected = True
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Left Then
            t2.Focus()
        End If
        If e.KeyCode = Keys.Enter And DataGridView3.Rows.Count > 0 Then
            Try
                Me.ActiveControl = DataGridView3
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub t2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Right Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter And DataGridView3.Rows.Count > 0 Then
            Try
                Me.ActiveControl = DataGridView3
                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(0)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ' Entering one search box clears the other, so code and name filters are not combined.
    Private Sub t1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Enter
        t2.Clear()
        Try
            DataGridView3.CurrentRow.Selected = False
            DataGridView3.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Enter
        t1.Clear()
        Try
            DataGridView3.CurrentRow.Selected = False
            DataGridView3.CurrentCell = Nothing
        Catch ex As Exception
        End Try
    End Sub

    Private Sub t2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyUp
        If e.KeyCode = Keys.Right Then
            Try
                DataGridView3.CurrentRow.Selected = False
                DataGridView3.CurrentCell = Nothing
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>ComboBox1 picks the level the code typed in t1 is matched on.</summary>
    Private Sub t1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        s1 = ""
        If Not (Trim(t1.Text) = "") Then
            Select Case ComboBox1.SelectedIndex
                Case 0 : s1 = " and code_g='" & Val(t1.Text) & "'"
                Case 1 : s1 = " and code_k='" & Val(t1.Text) & "'"
                Case 2 : s1 = " and code_m='" & Val(t1.Text) & "'"
                Case 3 : s1 = " and code_t1='" & Val(t1.Text) & "'"
                Case 4 : s1 = " and code_t2='" & Val(t1.Text) & "'"
                Case 5 : s1 = " and code_groh='" & Val(t1.Text) & "'"
                Case 6 : s1 = " and code_zirgroh='" & Val(t1.Text) & "'"
                Case 7 : s1 = " and code_hv like '%" & Replace(Trim(t1.Text), "'", "''") & "%'"
            End Select
        End If
        db2_show()
    End Sub

    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        s2 = ""
        If Not (Trim(t2.Text) = "") Then
            Dim n As String = Replace(Trim(t2.Text), "'", "''")
            Select Case ComboBox1.SelectedIndex
                Case 0 : s2 = " and " & toPersianSQL(" name_g like '%" & n & "%'")
                Case 1 : s2 = " and " & toPersianSQL(" name_k like '%" & n & "%'")
                Case 2 : s2 = " and " & toPersianSQL(" name_m like '%" & n & "%'")
                Case 3 : s2 = " and " & toPersianSQL(" name_t1 like '%" & n & "%'")
                Case 4 : s2 = " and " & toPersianSQL(" name_t2 like '%" & n & "%'")
                Case 5 : s2 = " and " & toPersianSQL(" name_groh like '%" & n & "%'")
                Case 6 : s2 = " and " & toPersianSQL(" name_zirgroh like '%" & n & "%'")
                Case 7 : s2 = " and " & toPersianSQL(" name_hv like N'%" & n & "%'")
            End Select
        End If
        db2_show()
    End Sub

    Private Sub DataGridView3_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        Try
            DataGridView3.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyDown
        If e.KeyCode = Keys.Right Then
            Try
                t2.Focus()
            Catch ex As Exception
            End Try
        End If
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            entakab()
        End If
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        entakab()
    End Sub

End Class
