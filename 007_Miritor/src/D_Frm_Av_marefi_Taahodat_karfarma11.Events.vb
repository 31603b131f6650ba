''' <summary>
''' Events of the employer-contribution definitions that had no handler (shared/unhandled-events.md),
''' as its siblings D_Frm_Av_marefi_Kosorat1 and D_Frm_Av_Marefi_Mazaya1 handle them.
''' </summary>
Partial Public Class D_Frm_Av_marefi_Taahodat_karfarma11

    Private Sub D_Frm_Av_marefi_Taahodat_karfarma11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The validity-month list the designer makes is the one the code names Combobox_fensaro1
        ' (and its Combobox_fensaro1_KeyDown handler).
        Combobox_fensaro1 = Combobox_chekad1
        TabControl2.SelectedTab = TabItem1
        reset_taahodat()
        Dim DG_sc As DataGridViewCellStyle = New DataGridViewCellStyle()
        DG_sc.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = DG_sc
        DataGridView3.AlternatingRowsDefaultCellStyle = DG_sc
        DataGridView4.AlternatingRowsDefaultCellStyle = DG_sc
    End Sub

    Private Sub D_Frm_Av_marefi_Taahodat_karfarma11_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox2.Focus()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        B_Frm_sazeman.ShowDialog()
        B_Frm_sazeman.Dispose()
    End Sub

    Private Sub ButtonX4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        sabt_jozi_1()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabt_jozi_2()
    End Sub

    ''' <summary>Tab 2 and 3 need a chosen contribution, tab 3 an employment type; the chosen row is flagged open while away from tab 1.</summary>
    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        If Not Me.Visible Then Exit Sub
        If allow_tabChenge = False And TabControl2.SelectedTab.Name <> "TabItem1" And TabControl2.SelectedTab.Name <> Nothing And Trim(TextBox2.Tag) = "" Then
            TabControl2.SelectedTab = TabItem1
            Pmsgbox.ShowMessage(1, "لطفا تعهدات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf allow_tabChenge = False And TabControl2.SelectedTab.Name = "TabItem3" And (DataGridView3.SelectedRows.Count = 0 Or Trim(TextboxX_chekadAll2.Text) = "") Then
            TabControl2.SelectedTab = TabItem2
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        objDbfunctions.FunQry("update p_av_moarefi_taahodat set flag='" & If(TabControl2.SelectedTab Is TabItem1, "0", "1") & "' where name_taahodat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' " & _
                "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        Try
            reset_kol()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Unsaved work keeps the user on the tab being left; a row deleted or opened by another user is told.</summary>
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_taahodat where name_taahodat =N'" & Trim(TextBox2.Tag).Replace("'", "''") & "' " & _
                    "    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 And Not TextBox2.Enabled Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_taahodat()
                    e.Cancel = True
                    Exit Sub
                End If
                If dt.Rows.Count > 0 And Not TextBox2.Enabled Then
                    If Val(dt.Rows(0).Item(0).ToString) <> 0 Or dt.Rows(0).Item(0).ToString = "True" Then
                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    End If
                End If
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                End If
            Case "TabItem2"
                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
                Try
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_estekhdam()
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch ex As Exception
                End Try
                Try
                    If DataGridView3.CurrentRow.Selected Then
                        TextboxX_chekadAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
                    End If
                    TextBoxX7.Text = Trim(TextBoxX5.Text)
                Catch ex As Exception
                    TextboxX_chekadAll2.Clear()
                End Try
            Case "TabItem3"
                If Not TextboxX_chekadAll1.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                End If
        End Select
    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try
        Try
            If SaveToolStripButton.Enabled Then Exit Sub
            reset_taahodat()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

    ''' <summary>F1 in edit mode opens the account picker for the employment type's accounts.</summary>
    Private Sub DataGridView3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView3.KeyUp
        If e.KeyCode = Keys.Escape Then Exit Sub
        If e.KeyCode = Keys.F1 And SaveToolStripButton.Enabled And SaveToolStripButton.Visible And DataGridView3.CurrentRow IsNot Nothing Then
            dt = objDbfunctions.FunQry("SELECT code_estekhdam FROM p_estekhdam where code_estekhdam ='" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "کد استخدام فوق توسط کاربر دیگری حذف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Form_entakhab_hasab_asli_vabaste12.active_form = "taahodat_Estekhdam"
            Form_entakhab_hasab_asli_vabaste12.ShowDialog()
            Form_entakhab_hasab_asli_vabaste12.Dispose()
        End If
        dg_select()
        If e.KeyCode = Keys.Right Then TextBoxX4.Focus()
    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            DataGridView3.CurrentRow.Selected = False
            TextboxX_chekadAll2.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>The kind filter (ComboBox3) and the name search (TextBox3) exclude each other.</summary>
    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        TextBox3.Clear()
    End Sub

    Private Sub TextBox3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.Enter
        ComboBox3.SelectedItem = Nothing
    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        e.KeyChar = ""
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            If ComboBox3.DroppedDown Then ComboBox3.DroppedDown = False : Exit Sub
            FocusFirstRow()
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then FocusFirstRow()
        If e.KeyCode = Keys.Left Then
            e.Handled = True
            ComboBox3.Focus()
        End If
    End Sub

    Private Sub FocusFirstRow()
        Try
            DataGridView2.CurrentCell = Nothing
        Catch ex As Exception
        End Try
        Me.ActiveControl = DataGridView2
        Try
            DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
            DataGridView2.Rows(0).Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub
        If Trim(ComboBox3.Text) <> "" Then
            s1 = " and noe_taahodat like N'%" & Trim(ComboBox3.Text).Replace("'", "''") & "%' "
        Else
            s1 = ""
        End If
        ShowFiltered()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox2.Tag <> "" And TextBox2.Enabled = True Then Exit Sub
        If Trim(TextBox3.Text) <> "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" name_taahodat like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ")
        Else
            s1 = ""
        End If
        ShowFiltered()
    End Sub

    ''' <summary>The list under the new filter; the chosen contribution and its account are dropped.</summary>
    Private Sub ShowFiltered()
        dg_show_taahodat()
        TextBox2.Clear()
        TextBox2.Tag = ""
        ComboBox6.SelectedItem = Nothing
        TextBoxX3.Clear()
        TextBoxX9.Clear()
        code_t = 0 : code_m = 0 : code_k = 0 : code_g = 0 : code_t2 = 0
        code_v1 = 0 : code_v2 = 0 : code_m1 = 0 : code_m2 = 0 : code_m3 = 0
        set_sabt_taahodat()
    End Sub
End Class
