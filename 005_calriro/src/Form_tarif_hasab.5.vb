' Sets up the edit area each time a different tab of TabControl1 is chosen, and fills that area
' from the row the user enters in a grid. The tab-change handler runs SelectDeh when
' Fensaro.set_narmafzar.NoeMali is 3 and SelectSh otherwise. Each routine clears the shared edit
' controls and the fields s1 and s2, reloads the selected tab's grid through its db_*_show and
' reset_* routines, and sets the code length for that tab. It also decides which of ButtonX4,
' ButtonX2, LabelX11 and TextBoxX14 show, based on code_g, code_k, code_m and the settings. The
' CellEnter handlers copy the current grid row back into those same controls, and text changes in
' TextBoxX8 or TextBoxX9 reload a grid.
Option Compare Text
Option Explicit On
Imports Janus.Windows.GridEX
Imports System
Imports DevComponents.DotNetBar

Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies cells 0, 1, 3 and 2 of the current row into TextBoxX1, TextBoxX2, TextBoxX13 and
    ''' ComboBoxEx1, in that order. A missing row or an empty cell makes ToString throw, and the
    ''' exception is swallowed. For example, if cell 3 holds Nothing, TextBoxX1 and TextBoxX2 are
    ''' already updated while TextBoxX13 and ComboBoxEx1 keep their old text.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            DataGridView1.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView1.CurrentRow.Cells(3).Value.ToString)
            ComboBoxEx1.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub
    Private Sub TextBoxX4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged
    End Sub

    ''' <summary>
    ''' Tab setup used when NoeMali is 3. It sets visibility first, then checks the samat table,
    ''' then clears and loads the tab, and finally applies the ButtonX2 and TabItem22 overrides.
    ''' Each later step can undo an earlier visibility choice, so the order matters.
    ''' </summary>
    Private Sub SelectDeh()
        Dim Tbl_chek As New DataTable
        ' Both branches show the print button, so it ends up visible whichever tab is selected.
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            PrintToolStripButton.Visible = True

        Else
            PrintToolStripButton.Visible = True
        End If

        ' CheckBox1 is hidden only on TabItem1, and it is unchecked on every tab change.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            CheckBox1.Visible = False
        Else
            CheckBox1.Visible = True
        End If
        CheckBox1.Checked = False
        ' On the first two tabs the LabelX11/TextBoxX14 pair and ButtonX4 are hidden. On later
        ' tabs, ButtonX4 is hidden when code_g is 1 and code_k equals code_k_bank, and the pair
        ' then keeps its previous visibility.
        If TabControl1.SelectedTab.Name = "TabItem1" Or TabControl1.SelectedTab.Name = "TabItem2" Then
            LabelX11.Visible = False
            TextBoxX14.Visible = False
            ButtonX4.Visible = False

        Else

            If code_g = 1 And code_k = code_k_bank Then

                ButtonX4.Visible = False

            Else
                If code_g = 6 Or code_g = 7 Then

                    ' NoeMali is already 3 on this path, so the first test always passes. The
                    ' pair's visibility therefore depends only on NoeVorod being other than 1.
                    If Fensaro.set_narmafzar.NoeMali <> 4 And Fensaro.set_narmafzar.NoeVorod <> 1 Then

                        LabelX11.Visible = True
                        TextBoxX14.Visible = True

                    Else
                        LabelX11.Visible = False
                        TextBoxX14.Visible = False

                    End If
                    ButtonX4.Visible = True
                Else
                    ButtonX4.Visible = True
                    LabelX11.Visible = False
                    TextBoxX14.Visible = False


                End If


            End If
        End If
        ' Looks for a samat row with h_v '1' that matches the five set_data codes, doubling single
        ' quotes so each value stays inside its SQL literal. When no row is found, ButtonX4 is
        ' hidden whatever was decided above, although the TabItem22 rule at the end can show it
        ' again.
        Tbl_chek = objDbfunctions.FunQry(" select h_v from samat where h_v='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If Tbl_chek.Rows.Count < 1 Then
            ButtonX4.Visible = False

        End If
        ' The inner Try lets the tab setup below run even if clearing a control fails. The outer
        ' Try swallows any error from loading the grids.
        Try
            Try

                s1 = ""
                s2 = ""
                TextBoxX1.Clear()
                TextBoxX13.Clear()
                TextBoxX5.Clear()
                TextBoxX6.Clear()
                TextBoxX2.Clear()
                CheckBoxX7.Checked = False
                ComboBoxEx1.Text = ""
                ComboBoxEx3.Text = ""
            Catch ex As Exception

            End Try
            CheckBoxX7.Checked = False
            ' TabItem1 allows 2-character codes and disables the name box, the ComboBoxEx3
            ' selector and CheckBoxX7.
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                db_goroh_show()
                reset_groh()
                TextBoxX2.Enabled = False
                ComboBoxEx3.Enabled = False
                CheckBoxX7.Enabled = False
                TextBoxX1.MaxLength = 2
                TextBoxX6.MaxLength = 2
                ComboBoxEx3.Text = ""
            End If
            ' The other tabs take their code length from TedadKol, TedadMoein, TedadT1 or TedadT2,
            ' and default ComboBoxEx3 to ComboItem9's text.
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                db_kol_show()
                reset_kol()
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                CheckBoxX7.Enabled = False
                TextBoxX1.MaxLength = TedadKol
                TextBoxX6.MaxLength = TedadKol
                ComboBoxEx3.Text = Trim(ComboItem9.Text)
                TextBoxX2.Focus()
            End If

            If TabControl1.SelectedTab.Name = "TabItem3" Then
                db_moein_show()
                reset_moein()
                CheckBoxX7.Enabled = True
                ' TextBoxX14 can be edited only when code_g is 6 or 7. On other groups it may
                ' still be visible but is read-only.
                If code_g = 6 Or code_g = 7 Then
                    TextBoxX14.Enabled = True
                Else
                    TextBoxX14.Enabled = False
                End If
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True

                TextBoxX1.MaxLength = TedadMoein
                TextBoxX6.MaxLength = TedadMoein
                ComboBoxEx3.Text = Trim(ComboItem9.Text)

            End If

            If TabControl1.SelectedTab.Name = "TabItem5" Then
                db_tafsli_show()
                reset_tafsili()
                CheckBoxX7.Enabled = True
                If code_g = 6 Or code_g = 7 Then
                    TextBoxX14.Enabled = True
                Else
                    TextBoxX14.Enabled = False
                End If
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True

                TextBoxX1.MaxLength = TedadT1
                TextBoxX6.MaxLength = TedadT1
                ComboBoxEx3.Text = Trim(ComboItem9.Text)


            End If
            If TabControl1.SelectedTab.Name = "TabItem22" Then

                db_tafsli2_show()
                reset_tafsili2()
                CheckBoxX7.Enabled = True
                If code_g = 6 Or code_g = 7 Then
                    TextBoxX14.Enabled = True
                Else
                    TextBoxX14.Enabled = False
                End If
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True

                TextBoxX1.MaxLength = TedadT2
                TextBoxX6.MaxLength = TedadT2
                ComboBoxEx3.Text = Trim(ComboItem9.Text)

            End If
        Catch ex1 As Exception

        End Try
        ' The bank caption on ButtonX2 wins for code_g 1 with the bank code_k. Because And binds
        ' tighter than Or, the next test reads (code_g 7 And NoeMali<>3) Or (code_g 6 And
        ' NoeMali=3), and it also needs SystemMoadiyan. With NoeMali 3 this reduces to code_g 6,
        ' so code_g 7 hides the button.
        If (TabControl1.SelectedTab.Name = "TabItem22" Or TabControl1.SelectedTab.Name = "TabItem5") And code_g = 1 And code_k = code_k_bank Then

            ButtonX2.Visible = True
            ButtonX2.Text = "مشخصات بانک"
        Else

            If Fensaro.set_narmafzar.SystemMoadiyan = True And (TabControl1.SelectedTab.Name = "TabItem22" Or TabControl1.SelectedTab.Name = "TabItem5") And (code_g = 7 And Fensaro.set_narmafzar.NoeMali <> 3 Or code_g = 6 And Fensaro.set_narmafzar.NoeMali = 3) Then
                ButtonX2.Text = "مشخصات کالا"
                ButtonX2.Visible = True
            Else
                ButtonX2.Visible = False
            End If

        End If
        ' This runs after the samat check, so on TabItem22 ButtonX4 is shown again even when no
        ' samat row was found. With NoeMali 3 the condition means code_g 6, 7 or 8; for example,
        ' code_g 8 shows it.
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            If ((Fensaro.set_narmafzar.NoeMali = 3) And (code_g = 6 Or code_g = 7)) Or (code_g = 8 Or code_g = 7) Then
                ButtonX4.Visible = True
            End If
        End If

    End Sub
    ''' <summary>
    ''' Tab setup used when NoeMali is not 3. CheckBox1 is always hidden and unchecked here. Unlike
    ''' SelectDeh, it also uses code_m, sal99 and the fiscal year stored in set_data.salmali.
    ''' </summary>
    Private Sub SelectSh()
        CheckBox1.Checked = False
        CheckBox1.Visible = False
        Dim Tbl_chek As New DataTable
        If TabControl1.SelectedTab.Name = "TabItem1" Or TabControl1.SelectedTab.Name = "TabItem2" Then
            LabelX11.Visible = False
            TextBoxX14.Visible = False
            ButtonX4.Visible = False

            ' TabItem2 is the one early tab that can show TextBoxX14. That needs NoeVorod other
            ' than 1, code_g 7 or 8, salmali of at least 1399, and NoeMali 1, or NoeMali 0 with
            ' SystemB. With salmali 1398 the pair stays hidden.
            If TabControl1.SelectedTab.Name = "TabItem2" And Fensaro.set_narmafzar.NoeVorod <> 1 And (code_g = 7 Or code_g = 8) And set_data.salmali >= 1399 And (Fensaro.set_narmafzar.NoeMali = 1 Or (Fensaro.set_narmafzar.NoeMali = 0 And Fensaro.set_narmafzar.SystemB = True)) Then
                LabelX11.Visible = True
                TextBoxX14.Visible = True
            End If
        Else

            ' On later tabs ButtonX4 starts visible. The pair shows for code_g 7 or 8 only when
            ' NoeMali is not -1, 3 or 4 and NoeVorod is not 1. When NoeMali is -1 the pair keeps
            ' its previous state.
            ButtonX4.Visible = True
            If (Fensaro.set_narmafzar.NoeMali <> -1 And Fensaro.set_narmafzar.NoeMali <> 3) Then
                If code_g = 7 Or code_g = 8 Then
                    If Fensaro.set_narmafzar.NoeMali <> 4 And Fensaro.set_narmafzar.NoeVorod <> 1 Then

                        LabelX11.Visible = True
                        TextBoxX14.Visible = True
                    Else
                        LabelX11.Visible = False
                        TextBoxX14.Visible = False

                    End If
                Else

                    LabelX11.Visible = False
                    TextBoxX14.Visible = False
                End If

            End If
            If Fensaro.set_narmafzar.NoeMali = 3 Then
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        End If
        ' Same samat lookup as in SelectDeh. An empty result hides ButtonX4, but the sal99 rule
        ' below can bring it back.
        Tbl_chek = objDbfunctions.FunQry(" select h_v from samat where h_v='1' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If Tbl_chek.Rows.Count < 1 Then
            ButtonX4.Visible = False

        End If
        Try
            Try
                s1 = ""
                s2 = ""
                TextBoxX1.Clear()
                TextBoxX13.Clear()
                TextBoxX5.Clear()
                TextBoxX6.Clear()
                TextBoxX2.Clear()
                CheckBoxX7.Checked = False
                ComboBoxEx1.Text = ""
                ComboBoxEx3.Text = ""
            Catch ex As Exception

            End Try
            CheckBoxX7.Checked = False
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                db_goroh_show()
                reset_groh()
                TextBoxX2.Enabled = False
                ComboBoxEx3.Enabled = False
                CheckBoxX7.Enabled = False
                TextBoxX1.MaxLength = 2
                TextBoxX6.MaxLength = 2
                ComboBoxEx3.Text = ""
            End If
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                db_kol_show()
                reset_kol()
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                CheckBoxX7.Enabled = False
                TextBoxX1.MaxLength = TedadKol
                TextBoxX6.MaxLength = TedadKol
                ComboBoxEx3.Text = Trim(ComboItem9.Text)
                TextBoxX2.Focus()
            End If
            If TabControl1.SelectedTab.Name = "TabItem3" Then
                db_moein_show()
                reset_moein()
                CheckBoxX7.Enabled = True
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                TextBoxX1.MaxLength = TedadMoein
                TextBoxX6.MaxLength = TedadMoein
                ComboBoxEx3.Text = Trim(ComboItem9.Text)
                ' On TabItem3 with code_g 7, TextBoxX14 takes 5 characters when NoeMali is 5 and 4
                ' characters otherwise.
                If code_g = 7 Then
                    If (Fensaro.set_narmafzar.NoeMali = 5) Then
                        TextBoxX14.MaxLength = 5
                    Else
                        TextBoxX14.MaxLength = 4
                    End If
                End If
            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                db_tafsli_show()
                reset_tafsili()
                CheckBoxX7.Enabled = True
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                TextBoxX1.MaxLength = TedadT1
                TextBoxX6.MaxLength = TedadT1
                ComboBoxEx3.Text = Trim(ComboItem9.Text)

            End If
            If TabControl1.SelectedTab.Name = "TabItem22" Then

                db_tafsli2_show()
                reset_tafsili2()
                CheckBoxX7.Enabled = True

                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True

                TextBoxX1.MaxLength = TedadT2
                TextBoxX6.MaxLength = TedadT2
                ComboBoxEx3.Text = Trim(ComboItem9.Text)

            End If
        Catch ex1 As Exception

        End Try
        ' When NoeMali is not 4 and NoeVorod is not 1, the bank test needs code_g 1 plus both
        ' code_k and code_m to match their bank values. Otherwise code_g 1 and code_k alone are
        ' enough.
        If (Fensaro.set_narmafzar.NoeMali <> 4 And Fensaro.set_narmafzar.NoeVorod <> 1) Then
            If code_g = 1 And code_k = code_k_bank And code_m = code_m_bank Then
                ButtonX4.Visible = False

            End If
            ' For sal99 with code_g 8, any tab after the second shows ButtonX4, even if the samat
            ' lookup found nothing.
            If sal99 And code_g = 8 And TabControl1.SelectedTabIndex > 1 Then ButtonX4.Visible = True

            If (TabControl1.SelectedTab.Name = "TabItem22" Or TabControl1.SelectedTab.Name = "TabItem5") And code_g = 1 And code_k = code_k_bank And code_m = code_m_bank Then


                ButtonX2.Visible = True
                ButtonX2.Text = "مشخصات بانک"
            Else

                ' Same precedence as in SelectDeh: (code_g 7 And NoeMali<>3) Or (code_g 6 And
                ' NoeMali=3). This path does not check SystemMoadiyan.
                If (TabControl1.SelectedTab.Name = "TabItem22" Or TabControl1.SelectedTab.Name = "TabItem5") And (code_g = 7 And Fensaro.set_narmafzar.NoeMali <> 3 Or code_g = 6 And Fensaro.set_narmafzar.NoeMali = 3) Then
                    ButtonX2.Text = "مشخصات کالا"
                    ButtonX2.Visible = True
                Else
                    ButtonX2.Visible = False
                End If

            End If
        Else
            If code_g = 1 And code_k = code_k_bank Then


                ButtonX4.Visible = False

            End If

            If (TabControl1.SelectedTab.Name = "TabItem22" Or TabControl1.SelectedTab.Name = "TabItem5") And code_g = 1 And code_k = code_k_bank Then

                ButtonX2.Visible = True
                ButtonX2.Text = "مشخصات بانک"
            Else

                If (TabControl1.SelectedTab.Name = "TabItem22" Or TabControl1.SelectedTab.Name = "TabItem5") And (code_g = 7 And Fensaro.set_narmafzar.NoeMali <> 3 Or code_g = 6 And Fensaro.set_narmafzar.NoeMali = 3) Then
                    ButtonX2.Text = "مشخصات کالا"
                    ButtonX2.Visible = True
                Else
                    ButtonX2.Visible = False
                End If

            End If

        End If

        If Fensaro.set_narmafzar.system_daryaft = False Then

        End If
        ' The TextBoxX14 value column in each grid follows TextBoxX14's visibility: column 4 in
        ' DataGridView2 and column 2 in the others. The Try covers grids that have fewer columns.
        Try
            If TextBoxX14.Visible = False Then
                DataGridView2.Columns(4).Visible = False
                DataGridView3.Columns(2).Visible = False
                DataGridView4.Columns(2).Visible = False
                DataGridView5.Columns(2).Visible = False
            Else
                DataGridView2.Columns(4).Visible = True
                DataGridView3.Columns(2).Visible = True
                DataGridView4.Columns(2).Visible = True
                DataGridView5.Columns(2).Visible = True
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' LabelX12 and TextboxX_fensaro1 are hidden before the setup routine runs and shown again at
    ''' the end only for NoeMali 3. The checks after the call use the tab index rather than the tab
    ''' name.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        LabelX12.Visible = False
        TextboxX_fensaro1.Visible = False
        If Fensaro.set_narmafzar.NoeMali = 3 Then
            SelectDeh()
        Else
            CheckBox1.Visible = False
            SelectSh()
        End If
        If TabControl1.SelectedTabIndex = 0 Then
            LabelX13.Visible = False
            ComboBoxEx4.Visible = False
            LabelX14.Visible = False
            ComboBoxEx5.Visible = False
        Else
            ' The two extra selectors appear for sal99 with code_g 7 or 8 on every tab after the
            ' first.
            If sal99 And (code_g = 7 Or code_g = 8) Then
                LabelX13.Visible = True
                ComboBoxEx4.Visible = True
                LabelX14.Visible = True
                ComboBoxEx5.Visible = True

            End If

            ' On tab index 4 with NoeMali 3 and code_g 6, LabelX13 is relabelled and ComboBoxEx4
            ' is refilled with two fixed entries. The list is cleared first, so returning to the
            ' tab does not duplicate them.
            If Fensaro.set_narmafzar.NoeMali = 3 And TabControl1.SelectedTabIndex = 4 And code_g = 6 Then
                LabelX13.Visible = True
                LabelX13.Text = "نوع درآمد"
                ComboBoxEx4.Visible = True
                ComboBoxEx4.Items.Clear()
                ComboBoxEx4.Items.Add("محلی")
                ComboBoxEx4.Items.Add("اختصاصی")

            End If

        End If
        ' Address is hidden on the first two tabs (index 0 and 1) and shown on the rest.
        If TabControl1.SelectedTabIndex = 0 Or TabControl1.SelectedTabIndex = 1 Then
            Address.Visible = False
        Else
            Address.Visible = True
        End If

        ' Index 0 hides the ComboBoxEx3 selector and its label, matching the disabled selector
        ' that SelectDeh and SelectSh set up for TabItem1.
        If TabControl1.SelectedTabIndex = 0 Then
            LabelX8.Visible = False
            ComboBoxEx3.Visible = False

            LabelX12.Visible = False
            TextboxX_fensaro1.Visible = False
        Else
            LabelX8.Visible = True
            ComboBoxEx3.Visible = True
            If Fensaro.set_narmafzar.NoeMali = 3 Then
                LabelX12.Visible = True
                TextboxX_fensaro1.Visible = True
            End If

        End If

    End Sub
    ''' <summary>
    ''' Reloads the grid that db_moein_show fills on every text change, so each keystroke runs a new
    ''' load.
    ''' </summary>
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged

        db_moein_show()
    End Sub

    ''' <summary>
    ''' Reloads the grid that db_tafsli_show fills on every change to TextBoxX8.
    ''' </summary>
    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged

        db_tafsli_show()

    End Sub

    ''' <summary>
    ''' Same as DataGridView1's handler, except that cell 2 goes to ComboBoxEx3 instead of
    ''' ComboBoxEx1. Any failure part-way leaves the later controls unchanged.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter

        Try
            DataGridView2.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView2.CurrentRow.Cells(1).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView2.CurrentRow.Cells(3).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView2.CurrentRow.Cells(2).Value.ToString)
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' DataGridView3's column 2 feeds TextBoxX14, and the name moves to cell 6 for TextBoxX13. Val
    ''' reads cell 5 as a number, so "1" checks CheckBoxX7 and "0" clears it.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        Try
            DataGridView3.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
            TextBoxX14.Text = Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString)
            CheckBoxX7.Checked = Val(DataGridView3.CurrentRow.Cells(5).Value()) <> 0

        Catch ex As Exception

        End Try
    End Sub

End Class
