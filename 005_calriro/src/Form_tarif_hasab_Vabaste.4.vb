' Runs the search boxes, the code lookup and the level-by-level navigation of a five-tab form.
' Each search box builds a filter fragment in the shared field s1. It then refreshes the grid
' through db_m_show on TabItem1 or through db_zirgroh_show on the other tabs. Double-clicking a
' row in one tab's grid stores that row's code in code_m, code_m1 or code_m2, sets the matching
' entakhab flag and switches to the next tab. The filters and lookups on the deeper tabs then
' reuse those stored codes, so each level must be picked before the one below it. With Option
' Compare Text, string comparisons such as the tab-name checks ignore case.
Option Compare Text
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls
Imports Janus.Windows.GridEX
Imports Microsoft.Office.Interop
Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a code filter for the active tab and refreshes its grid. On TabItem3 to TabItem5 the
    ''' filter pins the parent codes already stored and matches the current level's code by
    ''' substring. Val keeps only the leading number, so "12a" gives code_m like '%12%', and text
    ''' with no leading digits searches for '%0%'. An empty box resets s1 so the grid shows
    ''' everything.
    ''' </summary>
    Private Sub TextBoxX3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged
        If Trim((TextBoxX3.Text)) = "" Then
            s1 = ""
        Else
            If TabControl1.SelectedTab.Name = "TabItem2" Or TabControl1.SelectedTab.Name = "TabItem1" Then
                s1 = " and code_m like '%" & Val((TextBoxX3.Text)) & "%'"
            End If

            If TabControl1.SelectedTab.Name = "TabItem3" Then
                s1 = "  and code_m = '" & (code_m) & "' and code_m1 like '%" & Val((TextBoxX3.Text)) & "%'"

            End If

            If TabControl1.SelectedTab.Name = "TabItem4" Then
                s1 = "  and code_m = '" & (code_m) & "'  and code_m1 = '" & (code_m1) & "' and code_m2 like '%" & Val((TextBoxX3.Text)) & "%'"

            End If

            If TabControl1.SelectedTab.Name = "TabItem5" Then
                s1 = "  and code_m = '" & (code_m) & "'  and code_m1 = '" & (code_m1) & "'  and code_m2 = '" & (code_m2) & "' and code_m3 like '%" & Val((TextBoxX3.Text)) & "%' "

            End If

        End If
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            db_m_show()
        End If

        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            db_zirgroh_show()
        End If

        ' The lookup box is cleared after every search, so a code typed earlier does not stay
        ' paired with a list that has changed.
        TextBox1.Clear()

    End Sub


    ''' <summary>
    ''' Name search. Single quotes are doubled, so O'Neil becomes O''Neil inside the literal. The N
    ''' prefix keeps the pattern Unicode, and the whole fragment passes through
    ''' ClsFunction.toPersianSQL before being stored in s1.
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim((TextBoxX4.Text)) = "" Then
            s1 = ""
        Else
            s1 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & Trim((TextBoxX4.Text)).Replace("'", "''") & "%'")
        End If
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            db_m_show()
        End If

        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            db_zirgroh_show()
        End If

        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Pressing Left in the code search box clears it and hands focus to the name box. Clearing
    ''' sets s1 back to empty and refreshes through the TextChanged handler above.
    ''' </summary>
    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown

        If e.KeyCode = Keys.Left Then
            TextBoxX3.Clear()
            TextBoxX4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Left moves into the grid and selects its first row. With no rows, Rows(0) throws and the
    ''' Catch leaves focus on the grid without a selection. Right clears the name filter and returns
    ''' to the code box.
    ''' </summary>
    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Left Then

            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception

            End Try
        End If
        If e.KeyCode = Keys.Right Then
            TextBoxX4.Clear()
            TextBoxX3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Left in the top-level grid returns focus to the name search box.
    ''' </summary>
    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        If e.KeyCode = Keys.Left Then


            TextBoxX4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Entering either search box clears the other, so s1 only ever holds one of the two filters.
    ''' </summary>
    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        TextBoxX3.Clear()
    End Sub

    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter
        TextBoxX4.Clear()
    End Sub

    ''' <summary>
    ''' Looks up the code typed in TextBox1 for the active tab and fills the detail fields, or
    ''' clears them when no row is found. Every query is limited to the current year and
    ''' organisation keys from set_data.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged

        If TabControl1.SelectedTab.Name = "TabItem1" Then
            Dim dt As DataTable
            ' Columns 2, 3 and 4 are read by position, so the column order of groh_vabaste must
            ' stay as this code expects.
            dt = objDbfunctions.FunQry("SELECT * FROM groh_vabaste  where code_m=" & Val(TextBox1.Text) & "  and salmali=" & Val(set_data.id_salmali) & "and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBox2.Text = Trim(dt.Rows(0)(2).ToString)
                TextBox3.Text = Trim(dt.Rows(0)(3).ToString)
                CheckBoxX1.Checked = Val(dt.Rows(0)(4)) <> 0
                TextBoxX14.Text = Trim(dt.Rows(0).Item("code_boje").ToString)
            Else
                TextBox2.Clear()
                TextBox3.Clear()
                CheckBoxX1.Checked = False
                TextBoxX14.Text = ""
            End If
            ' Top-level codes are limited to three digits. Any value above 999, or one whose Val
            ' is 0 (including non-numeric text), empties the box.
            TextBox1.MaxLength = 3
            If Val(TextBox1.Text) > 999 Or Val(TextBox1.Text) = 0 Then
                TextBox1.Clear()
            End If
        End If
        ' On the deeper tabs the typed value becomes the code for that level. p then adds every
        ' parent code chosen so far. For example, on TabItem4 it pins code_m and code_m1 and
        ' matches code_m2 to the typed value.
        If Not TabControl1.SelectedTab.Name = "TabItem1" Then
            Dim p As String = ""
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                code_m = Val(TextBox1.Text)
                p = "  and code_m ='" & (code_m) & "'  "
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                code_m1 = Val(TextBox1.Text)
                p = "  and code_m ='" & (code_m) & "'  and code_m1 ='" & (code_m1) & "'  "
            End If
            If TabControl1.SelectedTab.Name = "TabItem4" Then
                code_m2 = Val(TextBox1.Text)
                p = "  and code_m ='" & (code_m) & "'  and code_m1 ='" & (code_m1) & "' and code_m2 ='" & (code_m2) & "'   "
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                code_m3 = Val(TextBox1.Text)
                p = "  and code_m ='" & (code_m) & "'  and code_m1 ='" & (code_m1) & "'   and code_m2 ='" & (code_m2) & "'   and code_m3 ='" & (code_m3) & "'  "
            End If
            Dim dt As DataTable
            ' The parent group always comes from TextBoxX8, so that box must already hold the
            ' group picked on TabItem2.
            dt = objDbfunctions.FunQry("SELECT * FROM zirgroh_vabaste  where code_groh=" & Val(TextBoxX8.Text) & "    and salmali=" & Val(set_data.id_salmali) & "and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'" & p, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                TextBox2.Text = Trim(dt.Rows(0)(2).ToString)
                TextBox3.Text = Trim(dt.Rows(0)(3).ToString)
                CheckBoxX1.Checked = Val(dt.Rows(0)(4)) <> 0
                TextBoxX14.Text = Trim(dt.Rows(0).Item("code_boje").ToString)
                CheckBox1.Checked = dt.Rows(0).Item("adamchapgovahi")
            Else
                TextBox2.Clear()
                TextBox3.Clear()
                CheckBoxX1.Checked = False
                TextBoxX14.Text = ""
                CheckBox1.Checked = False
            End If
            ' The address row uses the same keys and the same p fragment. It is copied into the
            ' text boxes of the Form_Address default instance, which the Address button's dialog
            ' can then show.
            dt = objDbfunctions.FunQry(" SELECT *  FROM zirgroh_vabaste_Address  where code_groh=" & Val(TextBoxX8.Text) & "   and salmali=" & Val(set_data.id_salmali.ToString) & "and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "' " & p, ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Form_Address.t1.Text = Trim(dt.Rows(0).Item("ostan").ToString)
                Form_Address.t2.Text = Trim(dt.Rows(0).Item("shahr").ToString)
                Form_Address.t3.Text = Trim(dt.Rows(0).Item("code_posti").ToString)
                Form_Address.t4.Text = Trim(dt.Rows(0).Item("tel").ToString)
                Form_Address.t5.Text = Trim(dt.Rows(0).Item("email").ToString)
                Form_Address.t6.Text = Trim(dt.Rows(0).Item("fax").ToString)
                Form_Address.t7.Text = Trim(dt.Rows(0).Item("shomaretamas").ToString)
                Form_Address.t8.Text = Trim(dt.Rows(0).Item("address").ToString)

            Else
                Form_Address.t1.Clear()
                Form_Address.t2.Clear()
                Form_Address.t3.Clear()
                Form_Address.t4.Clear()
                Form_Address.t5.Clear()
                Form_Address.t6.Clear()
                Form_Address.t7.Clear()
                Form_Address.t8.Clear()
            End If

            ' Codes on the deeper tabs allow up to five digits, from 1 to 99999.
            TextBox1.MaxLength = 5
            If Val(TextBox1.Text) > 99999 Or Val(TextBox1.Text) = 0 Then
                TextBox1.Clear()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens one of two help pages depending on set_narmafzar.NoeMali. Any failure from
    ''' Process.Start, such as a missing file, is ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            If set_narmafzar.NoeMali = 3 Then
                Process.Start(set_data.buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page407.htm")
            Else
                Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page3600.htm")
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' noe is set before the picker opens and tells it which mode to use. Disposing afterwards
    ''' makes the next access to the default instance create a new form.
    ''' </summary>
    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        Form_Entekhabe_groh_vabaste.noe = 1
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Resolves the group name for the code in TextBoxX8. The name is blanked first, so a code with
    ''' no match leaves it empty. The grid and inputs are then refreshed for that group.
    ''' </summary>
    Private Sub TextBoxX8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        Dim DT As New DataTable
        TextBoxX7.Text = ""
        DT = objDbfunctions.FunQry(" select name_m as name from groh_vabaste where code_m='" & (Val(TextBoxX8.Text)) & "' and code_a='" & (set_data.code_a) & "'  and code_sh='" & (set_data.code_sh) & "' and code_b='" & (set_data.code_b) & "' and code_da='" & (set_data.code_da) & "' and code_dy='" & (set_data.code_dy) & "'  order by code_m", ClsFunction.DataType.DataTable)
        If DT.Rows.Count > 0 Then
            TextBoxX7.Text = Trim(DT.Rows(0).Item(0).ToString) 'name zirgroh
        End If
        db_zirgroh_show()
        reset2()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' A single selected row is required. Setting TextBoxX8 runs its TextChanged lookup.
    ''' entakhab_groh is set before the tab switch, so the tab-change handler keeps TextBoxX8
    ''' instead of clearing it.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedRows.Count = 1 Then
            TextBoxX8.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            entakhab_groh = True
            TabControl1.SelectedTab = TabItem2
            reset2()
        End If
    End Sub

    ''' <summary>
    ''' Acts only when sal99 is true. The displayed full code is the group code with the row code
    ''' appended, so group "12" and row "3" give "123". The row code is also stored in code_m for
    ''' the filters on the next tab.
    ''' </summary>
    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            If sal99 Then
                TextboxX_fensaro1.Text = TextBoxX8.Text & Val(DataGridView2.CurrentRow.Cells(0).Value.ToString).ToString
                TextboxX_fensaro2.Text = DataGridView2.CurrentRow.Cells(1).Value.ToString
                code_m = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                entakhab_groh1 = True
                TabControl1.SelectedTab = TabItem3
                reset2()

            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Extends the code in the same way one level down, so "123" and row "7" give "1237". The row
    ''' code is stored in code_m1 before switching to TabItem4.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        Try
            TextboxX_fensaro3.Text = TextboxX_fensaro1.Text & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString).ToString
            TextboxX_fensaro4.Text = DataGridView3.CurrentRow.Cells(1).Value.ToString
            code_m1 = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            entakhab_groh2 = True
            TabControl1.SelectedTab = TabItem4
            reset2()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' For NoeMali 1, or NoeMali 0 with SystemB, the fourth character of column 4 must be below 2,
    ''' otherwise the row is refused with an error message. If the value has fewer than four
    ''' characters, the comparison throws and the Catch drops the double-click.
    ''' </summary>
    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
        Try
            If set_narmafzar.NoeMali = 1 Or (set_narmafzar.NoeMali = 0 And set_narmafzar.SystemB = True) Then
                If Mid(DataGridView4.CurrentRow.Cells(4).Value.ToString.Trim, 4, 1) >= 2 Then
                    Pmsgbox.ShowMessage(1, "برای حساب خدمت وایسته سطح چهار قابل تعریف نیست ", "خطا", System.Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
            End If
            ' On success, the third-level code and name are kept, code_m2 is stored, and the form
            ' moves to TabItem5.
            TextboxX_fensaro5.Text = TextboxX_fensaro3.Text & Val(DataGridView4.CurrentRow.Cells(0).Value.ToString).ToString
            TextboxX_fensaro6.Text = DataGridView4.CurrentRow.Cells(1).Value.ToString
            code_m2 = Val(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            entakhab_groh3 = True
            TabControl1.SelectedTab = TabItem5
            reset2()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Sets satentekhabi to the level number (1 to 4) for TabItem2 to TabItem5 and shows the
    ''' Address button only on those tabs. ToolStripButton3 is hidden first and shown again only on
    ''' TabItem2 when NoeMali is 4.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        Try


            ToolStripButton3.Visible = False
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                reset1()
                Address.Visible = False
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                If set_narmafzar.NoeMali = 4 Then
                    ToolStripButton3.Visible = True
                End If
                satentekhabi = 1
                ' Reaching a tab without a row picked on the tab above clears that level's prefix
                ' boxes. A stale parent code therefore cannot stay on screen.
                If Not entakhab_groh Then
                    TextBoxX8.Clear()
                End If
                Address.Visible = True
                reset2()
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                satentekhabi = 2
                If Not entakhab_groh1 Then
                    TextboxX_fensaro1.Clear()
                    TextboxX_fensaro2.Clear()
                End If
                Address.Visible = True
                reset2()
            End If
            If TabControl1.SelectedTab.Name = "TabItem4" Then
                satentekhabi = 3
                If Not entakhab_groh2 Then
                    TextboxX_fensaro3.Clear()
                    TextboxX_fensaro4.Clear()
                End If
                Address.Visible = True
                reset2()
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                satentekhabi = 4
                If Not entakhab_groh3 Then
                    TextboxX_fensaro5.Clear()
                    TextboxX_fensaro6.Clear()
                End If
                Address.Visible = True
                reset2()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Left in the second grid returns focus to the name search box, the same as in the top-level
    ''' grid.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        If e.KeyCode = Keys.Left Then

            TextBoxX4.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Opens the address dialog modally. The form waits until it closes.
    ''' </summary>
    Private Sub Address_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Address.Click
        Form_AddressAll.ShowDialog()
    End Sub

    ''' <summary>
    ''' Same picker pattern as ButtonX3, with noe set to 3.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form_Entekhabe_groh_vabaste.noe = 3
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Same picker pattern, with noe set to 4.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Form_Entekhabe_groh_vabaste.noe = 4
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()
        TextBox2.Focus()
    End Sub

    ''' <summary>
    ''' Same picker pattern, with noe set to 5. Focus then returns to TextBox2 so the details can be
    ''' typed.
    ''' </summary>
    Private Sub ButtonX4_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX4.Click
        Form_Entekhabe_groh_vabaste.noe = 5
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()
        TextBox2.Focus()
    End Sub


End Class
