' Option Compare Text makes string comparisons such as the tab-name checks below case-insensitive.
' The code drives a tabbed lookup: double-clicking a row in one grid copies its code into the next
' tab's text boxes and moves to that tab, the two filter boxes build a shared WHERE fragment in s1
' for dg1_show or dg2_show, and typing a code in TextBoxX8 looks up its name and inserts the
' matching linking rows. The flag noe ties the double-click handlers to the tab-change handler, so
' that a code copied by a double-click is not cleared when its tab opens.
Option Compare Text

Imports DevComponents.DotNetBar

Partial Public Class Form_tarif_hasab_Ertebat_Vabaste
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' TextBoxX7 is blanked first, so a code with no matching group leaves it empty and the insert
    ''' is skipped. Val turns text such as "12a" into 12 and blank text into 0.
    ''' </summary>
    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        Dim dt_temp As New DataTable
        TextBoxX7.Text = ""

        dt_temp = objDbfunctions.FunQry(" select name_m as name from groh_vabaste where salmali='" & set_data.id_salmali & "' and code_m='" & Val(TextBoxX8.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   order by code_m", ClsFunction.DataType.DataTable)
        If dt_temp.Rows.Count > 0 Then
            TextBoxX7.Text = Trim(dt_temp.Rows(0).Item(0).ToString)
        End If
        ' This copies sub-rows of the typed group into ertabat_zirgroh_vabaste under the current
        ' Form_tarif_hasab codes. Only rows with code_m > 0 and code_m1 = '0' are taken. NOT
        ' EXISTS skips rows already linked, so retyping the same code adds no duplicates. code_v
        ' joins the two codes as text, for example code_groh 12 and code_m 3 give "123".
        If Not (Trim(TextBoxX7.Text) = "") Then
            objDbfunctions.FunQry("  insert into ertabat_zirgroh_vabaste select salmali, code_groh as code_groh, code_m as code_zirgroh, " & Form_tarif_hasab.code_g & " as   code_g," & Form_tarif_hasab.code_k & " as  code_k, " & Form_tarif_hasab.code_m & " as code_m, " & Form_tarif_hasab.code_t & " as code_t," & Form_tarif_hasab.code_t2 & " as  code_t2, '0' as  ertabat," & Trim(Form_tarif_hasab.code_hasab(Form_tarif_hasab.code_g, Form_tarif_hasab.code_k, Form_tarif_hasab.code_m, Form_tarif_hasab.code_t, Form_tarif_hasab.code_t2)) & " as  code_h, code_a, code_sh, code_b, code_da, code_dy,cast(code_groh as nvarchar(10)) +  cast(code_m as nvarchar(10))  as  code_v, code_m1, code_m2, code_m3, sath, 100 as DarsadMoharekat, 0 as ShomareGroh,0 as AdamJarime from  zirgroh_vabaste as  a where code_m>0 and code_m1='0' and  not EXISTS   (select top(1)code_groh from ertabat_zirgroh_vabaste as b where a.code_groh=code_groh and a.code_m=code_zirgroh and a.code_m1=code_m1 and a.code_m2=code_m2 and a.code_m3=code_m3 and a.code_dy=code_dy and a.code_da=code_da and a.salmali=salmali and  code_g='" & Form_tarif_hasab.code_g & "'  and    code_k='" & Form_tarif_hasab.code_k & "'  and    code_m='" & Form_tarif_hasab.code_m & "'  and    code_t='" & Form_tarif_hasab.code_t & "'  and    code_t2='" & Form_tarif_hasab.code_t2 & "'  )  and code_groh=" & Val(TextBoxX8.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    ", ClsFunction.DataType.DataTable)
        End If

        ' The grid is reloaded even when no name was found, so it always reflects the current
        ' table.
        dg2_show()
    End Sub



    ''' <summary>
    ''' This one handler serves all five grids and only records that an edit has started.
    ''' </summary>
    Private Sub DataGridView1_CellBeginEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles DataGridView1.CellBeginEdit, DataGridView2.CellBeginEdit, DataGridView5.CellBeginEdit, DataGridView4.CellBeginEdit, DataGridView3.CellBeginEdit
        biginedit = True
    End Sub


    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        ' Any failure here, such as a grid with no current row, is ignored and the tab may already
        ' have changed.
        Try
            ' Changing the tab fires SelectedTabChanged before noe is set, so TextBoxX8 is cleared
            ' there unless an earlier drill-down left noe True.
            TabControl1.SelectedTab = TabItem2
            TextBoxX8.Clear()
            TextBoxX8.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            ' noe stays True until TabItem1 is selected again, which keeps the code when the user
            ' returns to TabItem2.
            noe = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView2_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellDoubleClick
        Try
            ' This drill-down works only while sal99 is True, and otherwise the double-click does
            ' nothing.
            If sal99 = True Then
                TabControl1.SelectedTab = TabItem3
                TextboxX_fensaro1.Clear()
                TextboxX_fensaro1.Text = Val(DataGridView2.CurrentRow.Cells(0).Value.ToString)
                TextboxX_fensaro2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
                noe = True
                dg2_show()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView3_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellDoubleClick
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

    Private Sub DataGridView4_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellDoubleClick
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


    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        ' While form_shown is True, tab changes neither reset noe nor clear TextBoxX8.
        If form_shown = True Then Exit Sub
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            noe = False
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If Not noe = True Then
                TextBoxX8.Clear()
            End If
        End If
    End Sub

    Private Sub TextBoxX3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.TextChanged

        ' The tab decides which column the numeric filter targets. TabItem2 to TabItem5 all reload
        ' through dg2_show.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            If Trim(TextBoxX3.Text) = "" Then
                s1 = ""
            Else
                ' Val makes the pattern numeric, so "12" gives like '%12%' and non-numeric text
                ' such as "ab" gives '%0%'.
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

    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) = "" Then
            s1 = ""
        Else
            ' Single quotes are doubled before the text is placed inside the N'...' literal, and
            ' the whole condition then goes through ClsFunction.toPersianSQL.
            s1 = " and " & ClsFunction.toPersianSQL("name_m like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%'")
        End If
        ' s1 is set on every tab but the grid is reloaded only on TabItem1 or TabItem2, so on
        ' other tabs the new filter takes effect at the next reload.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            dg1_show()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            dg2_show()
        End If
    End Sub


    ''' <summary>
    ''' Both filter boxes write the same s1, so entering one clears the other. If the cleared box
    ''' had text, its TextChanged handler runs with empty text, resets s1 and reloads the grid.
    ''' </summary>
    Private Sub TextBoxX4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.Enter
        TextBoxX3.Clear()
    End Sub

    Private Sub TextBoxX3_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX3.Enter
        TextBoxX4.Clear()
    End Sub

    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        ' The Left key moves from the code filter to the name filter, clearing the code filter on
        ' the way.
        If e.KeyCode = Keys.Left Then
            TextBoxX3.Clear()
            TextBoxX4.Focus()

        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Left Then
            ' Left moves focus to the first row of DataGridView1. The Try covers an empty grid,
            ' where Rows(0) throws, so focus moves but no row is selected.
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
End Class
