' Handles the search and linking steps of a tabbed form built around five grids. Double-clicking a
' row copies its code (and, from the later grids, its name) into the text boxes of the next tab,
' switches to that tab and sets noe, which stops the tab-change handler from clearing TextBoxX8. A
' code typed into TextBoxX8 is looked up in groh_vabaste, and if it has a name, matching rows of
' zirgroh_vabaste are inserted into ertabat_zirgroh_vabaste under the codes held by
' Form_tarif_hasab. TextBoxX3 and TextBoxX4 both write the shared filter fragment s1 that dg1_show
' and dg2_show read, so each one clears the other when it is entered. The Left and Right arrow
' keys move focus between the two boxes and the first grid.
Partial Public Class Form_tarif_hasab_Ertebat_Vabaste1
    Inherits System.Windows.Forms.Form

    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX8.TextChanged
        Dim dt As New DataTable
        ' The name box is emptied first, so a code with no match leaves it blank, and the insert
        ' below is then skipped.
        TextBoxX7.Text = ""
        ' Val turns the typed text into a number, so "12a" gives 12 and an empty box gives 0. The
        ' lookup is also narrowed by the set_data codes.
        dt =
            objdbfunctions.FunQry(
                " select name_m as name from groh_vabaste where salmali='" & set_data.id_salmali & "' and code_m='" &
                Val(TextBoxX8.Text) &
                "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" &
                set_data.code_b & "' and code_da='" & set_data.code_da &
                "' and code_dy='" & set_data.code_dy & "'   order by code_m", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Only the first row's name is used, even if the lookup returns several rows.
            TextBoxX7.Text = Trim(dt.Rows(0).Item(0).ToString)
        End If
        If Trim(TextBoxX7.Text) <> "" Then
            ' Copies rows of zirgroh_vabaste whose code_groh is the typed code, with code_m > 0
            ' and code_m1 = '0'. Each copy gets the five Form_tarif_hasab codes and the code_hasab
            ' result as constant columns. code_v joins code_groh and code_m as text, so 12 and 3
            ' give "123". NOT EXISTS skips rows already linked under the same five codes, so
            ' typing the same code again adds no duplicates.
            objdbfunctions.FunQry(
                "  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " &
                Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " &
                Form_tarif_hasab.code_m &
                " as code_m, " & Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 &
                " as  code_t2, '0' as  ertabat," &
                Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k,
                                                 Form_tarif_hasab.code_m,
                                                 Form_tarif_hasab.code_t,
                                                 Form_tarif_hasab.code_t2)) &
                " as  code_h, code_a, code_sh, code_b, code_da, code_dy,cast(code_groh as nvarchar(10)) +  cast(code_m as nvarchar(10))  as  code_v, code_m1, code_m2, code_m3, sath from  zirgroh_vabaste as  a where code_m>0 and code_m1='0' and  not EXISTS " &
                "  (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" &
                Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" &
                Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t &
                "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) &
                "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" &
                set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy &
                "'    ", ClsFunction.DataType.DataTable)
        End If
        ' Runs whether or not anything was inserted, so the second grid always reflects the
        ' current code.
        dg2_show()
    End Sub

    Private Sub DataGridView1_CellBeginEdit(ByVal sender As System.Object,
                                            ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) _
        Handles DataGridView1.CellBeginEdit, DataGridView2.CellBeginEdit, DataGridView5.CellBeginEdit,
                DataGridView4.CellBeginEdit, DataGridView3.CellBeginEdit
        ' One flag is shared by all five grids. Nothing in this handler clears it.
        biginedit = True
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object,
                                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DataGridView1.CellDoubleClick
        ' Any exception is swallowed, for example when CurrentRow is Nothing or the cell is empty.
        ' In that case the click only changes the tab, or does nothing.
        Try
            TabControl1.SelectedTab = TabItem2
            ' Clearing before assigning makes TextChanged fire even when the same code is already
            ' in the box, so the lookup and insert run again.
            TextBoxX8.Clear()

            TextBoxX8.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)

            ' noe stays True until TabItem1 is selected again, so returning to TabItem2 keeps the
            ' chosen code.
            noe = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object,
                                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DataGridView2.CellDoubleClick
        Try
            ' The jump to TabItem3 happens only when salsalmali() is above 1398 and NoeMali is 1.
            ' Otherwise a double-click on this grid does nothing.
            If salsalmali() > 1398 And NoeMali = 1 Then
                TabControl1.SelectedTab = TabItem3
                TextboxX_fensaro1.Clear()
                ' The code in cell 0 goes through Val, and the name in cell 1 is trimmed.
                TextboxX_fensaro1.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                TextboxX_fensaro2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                noe = True
                dg2_show()
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object,
                                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DataGridView3.CellDoubleClick
        Try
            TabControl1.SelectedTab = TabItem4
            TextboxX_fensaro3.Clear()
            TextboxX_fensaro3.Text = Val(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            TextboxX_fensaro4.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
            noe = True
            dg2_show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object,
                                              ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) _
        Handles DataGridView4.CellDoubleClick
        Try
            TabControl1.SelectedTab = TabItem5
            TextboxX_fensaro5.Clear()
            TextboxX_fensaro5.Text = Val(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            TextboxX_fensaro6.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value.ToString)
            noe = True
            dg2_show()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object,
                                               ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) _
        Handles TabControl1.SelectedTabChanged

        ' While form_shown is True, tab changes are ignored entirely.
        If form_shown = True Then
        Else
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                noe = False
            End If

            If TabControl1.SelectedTab.Name = "TabItem2" Then
                ' Opening TabItem2 directly (noe False) starts with an empty code box. Arriving
                ' through a double-click keeps the copied code.
                If noe = False Then
                    TextBoxX8.Clear()
                End If
            End If
        End If
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX3.TextChanged
        ' The column being filtered depends on the tab: code_groh for TabItem1 (dg1_show), then
        ' code_zirgroh, code_m1, code_m2 and code_m3 for TabItems 2–5 (dg2_show). Typing "12"
        ' gives " and code_groh like '%12%'", which matches 12, 112 and 120. Non-numeric text
        ' gives '%0%'.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            If Trim(TextBoxX3.Text) = "" Then
                s1 = ""
            Else
                s1 = " and code_groh like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            dg1_show()
        End If

        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If Trim(TextBoxX3.Text) = "" Then
                s1 = ""
            Else
                s1 = " and code_zirgroh like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            dg2_show()
        End If

        If TabControl1.SelectedTab.Name = "TabItem3" Then
            If Trim(TextBoxX3.Text) = "" Then
                s1 = ""
            Else
                s1 = " and code_m1 like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            dg2_show()
        End If

        If TabControl1.SelectedTab.Name = "TabItem4" Then
            If Trim(TextBoxX3.Text) = "" Then
                s1 = ""
            Else
                s1 = " and code_m2 like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            dg2_show()
        End If

        If TabControl1.SelectedTab.Name = "TabItem5" Then
            If Trim(TextBoxX3.Text) = "" Then
                s1 = ""
            Else
                s1 = " and code_m3 like '%" & Val(TextBoxX3.Text) & "%'"
            End If
            dg2_show()
        End If
    End Sub

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        TextBoxX4.TextChanged
        ' The name filter doubles any single quotes and is passed through
        ' ClsFunction.toPersianSQL. s1 is set on every tab, but only TabItem1 and TabItem2 redraw
        ' their grid here.
        If Trim(TextBoxX4.Text) = "" Then
            s1 = ""
        Else
            s1 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%'")
        End If

        If TabControl1.SelectedTab.Name = "TabItem1" Then
            dg1_show()
        End If

        If TabControl1.SelectedTab.Name = "TabItem2" Then
            dg2_show()
        End If
    End Sub

    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        ' Both boxes write s1, so emptying the other box leaves only one active filter.
        TextBoxX3.Clear()
    End Sub

    Private Sub TextBoxX3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter
        TextBoxX4.Clear()
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        TextBoxX3.KeyDown
        ' Left arrow moves from the code box to the name box, clearing the code filter on the way.
        If e.KeyCode = Keys.Left Then
            TextBoxX3.Clear()
            TextBoxX4.Focus()
        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _
        TextBoxX4.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Left arrow from the name box selects the first row of DataGridView1. The Try ignores
            ' an empty grid.
            Me.ActiveControl = DataGridView1

            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.CurrentRow.Selected = True
            Catch ex As Exception
            End Try
        End If

        If e.KeyCode = Keys.Right Then
            ' Right arrow goes back to the code box, clearing the name filter.
            TextBoxX4.Clear()
            TextBoxX3.Focus()
        End If
    End Sub
End Class
