' Drives a form that browses and edits linked group records across five tabs. TabItem1 lists rows
' of groh_vabaste, and the other tabs list rows of zirgroh_vabaste under the group code held in
' TextBoxX8. Double-clicking a grid row records that row's code (code_m, code_m1, code_m2), writes
' the concatenated code and name into the next tab's textboxes, sets a selection flag and switches
' tab; the tab-change handler keeps or clears those textboxes by that flag. Typing a code in
' TextBox1 looks up the matching row for the current tab, scoped by id_salmali and the code_a,
' code_sh, code_b, code_da and code_dy values, and fills the detail controls and Form_Address. The
' search box and the c1 filter rebuild shared filter strings and refresh the grid of whichever tab
' is selected.
Imports fensaro
Imports Bravara.ClsFunction

Partial Public Class Form_tarif_hasab_Vabaste
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaro3 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro4 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents TextboxX_fensaro2 As fensaro.TextboxX_fensaroAll

    ''' <summary>
    ''' Set to 1, 2, 3 or 4 when TabItem2, TabItem3, TabItem4 or TabItem5 becomes the selected tab.
    ''' </summary>
    Dim satentekhabi As Integer
    ''' <summary>
    ''' Set by a double-click in DataGridView1 just before switching to TabItem2, so the tab-change
    ''' handler keeps TextBoxX8 instead of clearing it.
    ''' </summary>
    Private entakhab_groh As Boolean
    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

        ' Empty search text drops the name filter. Otherwise a LIKE clause on name_m is built with
        ' single quotes doubled, so typing ab'c gives name_m like N'%ab''c%' (passed through
        ' toPersianSQL) and the literal stays well formed.
        If Trim(TextBoxX4.Text) = "" Then
            s1 = ""
        Else
            s1 = " and " & toPersianSQL("name_m like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%'")
        End If
        ' Refreshes only the grid of the tab in view: db_m_show for TabItem1, db_zirgroh_show for
        ' any other tab.
        If (TabControl1.SelectedTab.Name = "TabItem1") Then
            db_m_show()
        End If
        If (TabControl1.SelectedTab.Name <> "TabItem1") Then
            db_zirgroh_show()
        End If


        ' If TextBox1 held text, clearing it raises its TextChanged handler, which repeats the
        ' lookup with code 0.
        TextBox1.Clear()
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' The Enter handlers below clear the other box, so at most one of TextBoxX3 and TextBoxX4
        ' holds text at a time.
        If e.KeyCode = Keys.Left Then
            TextBoxX3.Clear()
            TextBoxX4.Focus()

        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Moves focus into the grid and selects its first row. With an empty grid, Rows(0)
            ' throws, and the empty Catch leaves the focus on the grid with no selection.
            ActiveControl = DataGridView1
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

    Private Sub DataGridView1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyDown
        ' Together with the Left-arrow handler of TextBoxX4, this lets Left toggle between the
        ' search box and the grid.
        If e.KeyCode = Keys.Left Then
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub TextBoxX4_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        TextBoxX3.Clear()
    End Sub

    Private Sub TextBoxX3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter
        TextBoxX4.Clear()
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim dt1 As DataTable
        Dim s As String


        If (TabControl1.SelectedTab.Name = "TabItem1") Then


            ' Val turns empty or non-numeric text into 0, so a code such as "12a" is looked up as
            ' 12.
            dt1 = objDbfunctions.FunQry("SELECT * FROM groh_vabaste  where code_m=" & Val(TextBox1.Text) & "  and salmali=" & Val(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                ' Columns 2 and 3 are read by position. Column 4 becomes the checkbox state, where
                ' any nonzero value means checked.
                TextBox2.Text = Trim(dt1.Rows(0).Item(2).ToString())
                TextBox3.Text = Trim(dt1.Rows(0).Item(3).ToString())
                CheckBoxX1.Checked = IIf(Val(dt1.Rows(0).Item(4)) = 0, False, True)
                TextBoxX14.Text = Trim(dt1.Rows(0).Item("code_boje").ToString())

            Else
                TextBox2.Clear()
                TextBox3.Clear()
                CheckBoxX1.Checked = False
                TextBoxX14.Text = ""
            End If
            ' Caps the group code at three digits. Text that is 0 or out of range is cleared,
            ' which raises this handler again with empty text and blanks the detail fields.
            TextBox1.MaxLength = 3
            If Val(TextBox1.Text) > 999 Or Val(TextBox1.Text) = 0 Then
                TextBox1.Clear()
            End If
        End If

        If (TabControl1.SelectedTab.Name <> "TabItem1") Then


            ' Builds the path filter for the current depth from codes chosen earlier. For example,
            ' on TabItem3 with code_m = 5 and TextBox1 = "12", s becomes " and code_m ='5' and
            ' code_m1 ='12' ".
            s = ""
            If (TabControl1.SelectedTab.Name = "TabItem2") Then
                ' Typing on TabItem2 overwrites code_m, which the TabItem3 to TabItem5 filters
                ' then use.
                code_m = Val(TextBox1.Text)
                s = "  and code_m ='" & code_m & "'  "

            End If
            If (TabControl1.SelectedTab.Name = "TabItem3") Then
                code_m1 = Val(TextBox1.Text)
                s = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'  "

            End If
            If (TabControl1.SelectedTab.Name = "TabItem4") Then
                code_m2 = Val(TextBox1.Text)
                s = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "' and code_m2 ='" & code_m2 & "'   "

            End If

            If (TabControl1.SelectedTab.Name = "TabItem5") Then
                code_m3 = Val(TextBox1.Text)
                s = "  and code_m ='" & code_m & "'  and code_m1 ='" & code_m1 & "'   and code_m2 ='" & code_m2 & "'   and code_m3 ='" & code_m3 & "'  "

            End If

            ' The subgroup lookup is further scoped by the group code in TextBoxX8, then narrowed
            ' by the path filter s.
            dt1 = objDbfunctions.FunQry("SELECT * FROM zirgroh_vabaste  where code_groh=" & Val(TextBoxX8.Text) & "    and salmali=" & Val(id_salmali) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'" & s, DataType.DataTable)
            If dt1.Rows.Count > 0 Then
                TextBox2.Text = Trim(dt1.Rows(0).Item(2).ToString())
                TextBox3.Text = Trim(dt1.Rows(0).Item(3).ToString())
                CheckBoxX1.Checked = IIf(Val(dt1.Rows(0).Item(4)) = 0, False, True)
                TextBoxX14.Text = Trim(dt1.Rows(0).Item("code_boje").ToString())

            Else
                TextBox2.Clear()
                TextBox3.Clear()
                CheckBoxX1.Checked = False
                TextBoxX14.Text = ""
            End If


            Dim dt As DataTable

            ' Uses the same scope and path filter on the address table, so the address shown
            ' matches the record loaded above.
            dt = objDbfunctions.FunQry(" SELECT *  FROM zirgroh_vabaste_Address  where code_groh=" & Val(TextBoxX8.Text) & "   and salmali=" & Val(id_salmali.ToString) & "and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' " & s, DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ' Copies the eight address columns into Form_Address textboxes t1 to t8 in a fixed
                ' order.
                Form_Address.t1.Text = Trim(dt.Rows(0).Item("ostan").ToString)
                Form_Address.t2.Text = Trim(dt.Rows(0).Item("shahr").ToString())
                Form_Address.t3.Text = Trim(dt.Rows(0).Item("code_posti").ToString)
                Form_Address.t4.Text = Trim(dt.Rows(0).Item("tel").ToString)
                Form_Address.t5.Text = Trim(dt.Rows(0).Item("email").ToString)
                Form_Address.t6.Text = Trim(dt.Rows(0).Item("fax").ToString)
                Form_Address.t7.Text = Trim(dt.Rows(0).Item("shomaretamas").ToString)
                Form_Address.t8.Text = Trim(dt.Rows(0).Item("address").ToString)

            Else

                ' With no address row, the fields are cleared so the previous record's address
                ' does not remain on Form_Address.
                Form_Address.t1.Clear()
                Form_Address.t2.Clear()
                Form_Address.t3.Clear()
                Form_Address.t4.Clear()
                Form_Address.t5.Clear()
                Form_Address.t6.Clear()
                Form_Address.t7.Clear()
                Form_Address.t8.Clear()


            End If
            ' Subgroup codes allow up to five digits, 1 to 99999. Any other value clears the box,
            ' as on TabItem1.
            TextBox1.MaxLength = 5
            If Val(TextBox1.Text) > 99999 Or Val(TextBox1.Text) = 0 Then
                TextBox1.Clear()
            End If

        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click


    End Sub

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX3.Click
        ' noe is set before the modal dialog opens. Disposing the default instance afterwards
        ' makes the next access create a fresh form, so each button starts with its own noe (1
        ' here, and 3, 4 or 5 on the other buttons).
        Form_Entekhabe_groh_vabaste.noe = 1
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()

        TextBox2.Focus()


    End Sub

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        Dim dt1 As DataTable = New DataTable
        ' Cleared first so that a code with no matching group leaves the name blank instead of
        ' stale.
        TextBoxX7.Text = ""

        dt1 = objDbfunctions.FunQry(" select name_m as name from groh_vabaste where code_m='" & Val(TextBoxX8.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  order by code_m", DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            TextBoxX7.Text = Trim(dt1.Rows(0).Item(0).ToString())
        End If
        ' After the name lookup, the subgroup grid is refreshed for the new group and reset2 is
        ' called.
        db_zirgroh_show()
        reset2()
        TextBox2.Focus()
    End Sub


    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Acts only when exactly one row is selected. Assigning TextBoxX8 raises its TextChanged
        ' handler, which loads the group name and subgroups before the tab switch.
        If DataGridView1.SelectedRows.Count = 1 Then
            TextBoxX8.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            entakhab_groh = True
            TabControl1.SelectedTab = TabItem2
            reset2()
        End If
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            ' The double-click does anything only when salsalmali() exceeds 1398 and NoeMali is 1.
            If salsalmali() > 1398 And NoeMali = 1 Then
                ' The next-level code is the parent code followed by the row code without leading
                ' zeros. For example, "3" and cell "05" give "35". Errors such as a missing
                ' current row are swallowed.
                TextboxX_fensaro1.Text = TextBoxX8.Text & Val((DataGridView2.CurrentRow.Cells(0).Value.ToString)).ToString()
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
    ''' Same step one level deeper, with no year or NoeMali condition: TextboxX_fensaro1 plus this
    ''' row's code goes into TextboxX_fensaro3, and code_m1 is recorded.
    ''' </summary>
    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
        Try
            TextboxX_fensaro3.Text = TextboxX_fensaro1.Text & Val((DataGridView3.CurrentRow.Cells(0).Value.ToString)).ToString()
            TextboxX_fensaro4.Text = DataGridView3.CurrentRow.Cells(1).Value.ToString
            code_m1 = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            entakhab_groh2 = True
            TabControl1.SelectedTab = TabItem4
            reset2()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
        Try
            If NoeMali = 1 Then
                Try
                    ' When NoeMali is 1, the fourth character of the trimmed cell 4 is compared
                    ' numerically. For example, "1132" gives 2, so the message is shown and the
                    ' step stops. A short or non-numeric value makes the comparison throw, the
                    ' inner Catch ignores it, and the step continues.
                    If Mid(DataGridView4.CurrentRow.Cells(4).Value.ToString.Trim, 4, 1) >= 2 Then
                        Pmsgbox.ShowMessage(1, "برای حساب خدمت وایسته سطح چهار قابل تعریف نیست ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try


            End If
            ' Builds the last-level code from TextboxX_fensaro3, records code_m2 and moves to
            ' TabItem5.
            TextboxX_fensaro5.Text = TextboxX_fensaro3.Text & Val((DataGridView4.CurrentRow.Cells(0).Value.ToString)).ToString()
            TextboxX_fensaro6.Text = DataGridView4.CurrentRow.Cells(1).Value.ToString
            code_m2 = Val(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            entakhab_groh3 = True
            TabControl1.SelectedTab = TabItem5
            reset2()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        Try


            ' The top-level tab calls reset1 and hides the Address button, because addresses are
            ' kept only for subgroups.
            If TabControl1.SelectedTab.Name = "TabItem1" Then


                reset1()

                Address.Visible = False

            End If


            If TabControl1.SelectedTab.Name = "TabItem2" Then
                satentekhabi = 1
                ' Each deeper tab keeps its code and name boxes only when it was reached by a
                ' double-click that set its flag. Otherwise the boxes are cleared before reset2 is
                ' called.
                If entakhab_groh = False Then
                    TextBoxX8.Clear()
                End If
                Address.Visible = True

                reset2()
            End If

            If TabControl1.SelectedTab.Name = "TabItem3" Then
                satentekhabi = 2
                If entakhab_groh1 = False Then

                    TextboxX_fensaro1.Clear()
                    TextboxX_fensaro2.Clear()

                End If
                Address.Visible = True

                reset2()

            End If

            If TabControl1.SelectedTab.Name = "TabItem4" Then
                satentekhabi = 3
                If entakhab_groh2 = False Then

                    TextboxX_fensaro3.Clear()
                    TextboxX_fensaro4.Clear()

                End If
                Address.Visible = True

                reset2()

            End If

            If TabControl1.SelectedTab.Name = "TabItem5" Then
                satentekhabi = 4
                If entakhab_groh3 = False Then

                    TextboxX_fensaro5.Clear()
                    TextboxX_fensaro6.Clear()

                End If

                Address.Visible = True

                reset2()

            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView2.KeyDown
        ' Left arrow returns focus from the subgroup grid to the search box, as it does from
        ' DataGridView1.
        If e.KeyCode = Keys.Left Then
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub Address_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Address.Click
        ' Shows the shared Form_Address instance without disposing it, so it keeps the fields last
        ' filled by the TextBox1 lookup.
        Form_Address.ShowDialog()
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX1.Click
        Form_Entekhabe_groh_vabaste.noe = 3
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()

        TextBox2.Focus()


    End Sub

    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Form_Entekhabe_groh_vabaste.noe = 4
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()

        TextBox2.Focus()
    End Sub

    Private Sub ButtonX4_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles ButtonX4.Click
        Form_Entekhabe_groh_vabaste.noe = 5
        Form_Entekhabe_groh_vabaste.ShowDialog()
        Form_Entekhabe_groh_vabaste.Dispose()

        TextBox2.Focus()
    End Sub

    Private Sub c1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.SelectedIndexChanged

        ' Index 0 excludes rows whose gofl is '1', and index 1 keeps only those rows. Any other
        ' index leaves gofl empty, so no gofl filter applies.
        gofl = ""

        If c1.SelectedIndex = 0 Then

            gofl = " and gofl <> '1' "


        End If
        If c1.SelectedIndex = 1 Then


            gofl = " and gofl = '1' "

        End If

        ' The grid is refreshed the same way as for the search box, so the new filter takes effect
        ' at once.
        If (TabControl1.SelectedTab.Name = "TabItem1") Then
            db_m_show()
        Else
            db_zirgroh_show()

        End If
    End Sub
End Class
