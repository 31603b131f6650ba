' Edits records shown in five grids through one shared set of edit fields: TextBoxX1, TextBoxX2,
' TextBoxX13, TextBoxX14, ComboBoxEx3 and CheckBoxX7. Entering a grid cell copies that row's
' columns into these fields. Changing tab clears the fields and reloads the tab's data through its
' db_*_show and reset_* pair. It also sets per-tab input limits and decides which extra controls
' and buttons are shown, based on the shared state NoeMali, code_g, code_k, code_m and
' salsalmali(). NoeMali = 3 routes the tab setup through SelectDeh, any other value through
' SelectSh, and the tab handler then adjusts controls that depend only on the tab index.
Partial Public Class Form_tarif_hasab
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cells 0, 1 and 3 fill TextBoxX1, TextBoxX2 and TextBoxX13, while cell 2 goes to ComboBoxEx1
    ''' rather than to ComboBoxEx3 as in the other grids.
    ''' </summary>
    Private Sub DataGridView1_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEnter
        Try
            ' Selecting the current row highlights the whole row and not just the entered cell. If
            ' the row is Nothing, the fields keep their earlier values. A missing cell value is
            ' shown as an empty string.
            DataGridView1.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(0).Value))
            TextBoxX2.Text = Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value))

            TextBoxX13.Text = Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(3).Value))
            ComboBoxEx1.Text = Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(2).Value))
        Catch ex As Exception

        End Try
    End Sub



    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX4.TextChanged

    End Sub
    ''' <summary>
    ''' Prepares the newly selected tab by setting visibility, clearing the edit fields, reloading
    ''' the tab's data and setting field limits. Later blocks can overturn earlier choices for
    ''' ButtonX4, so the order of the blocks decides its final state.
    ''' </summary>
    Private Sub SelectDeh()

        If TabControl1.SelectedTab.Name = "TabItem22" Then
            Me.PrintToolStripButton.Visible = True
        Else
            PrintToolStripButton.Visible = True
        End If

        ' CheckBox1 is hidden only on TabItem1 and is always left unchecked, so a checked state
        ' never carries over from one tab to the next.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            CheckBox1.Visible = False
        Else

            CheckBox1.Visible = True
        End If
        CheckBox1.Checked = False
        ' On the other tabs there are three cases. If code_g = 1 and code_k equals code_k_bank,
        ' ButtonX4 is hidden and LabelX11 and TextBoxX14 keep their previous visibility. If code_g
        ' is 6 or 7, the pair is shown unless NoeMali is 4, and ButtonX4 is hidden. Any other
        ' code_g shows ButtonX4 and hides the pair.
        If TabControl1.SelectedTab.Name = "TabItem1" Or TabControl1.SelectedTab.Name = "TabItem2" Then
            LabelX11.Visible = False
            TextBoxX14.Visible = False
            ButtonX4.Visible = False
        Else
            If code_g = 1 And code_k = code_k_bank Then
                ButtonX4.Visible = False
            ElseIf code_g = 6 Or code_g = 7 Then
                If NoeMali <> 4 Then
                    LabelX11.Visible = True
                    TextBoxX14.Visible = True
                Else
                    LabelX11.Visible = False
                    TextBoxX14.Visible = False
                End If
                ButtonX4.Visible = False
            Else
                ButtonX4.Visible = True
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        End If


        ' Looks in samat for an h_v = '1' row matching the current code_a, code_sh, code_b,
        ' code_da and code_dy. Each value has its single quotes doubled so it stays inside its SQL
        ' literal (a'b is sent as 'a''b'). If no row matches, ButtonX4 is hidden whatever the
        ' branches above chose, though the TabItem22 check at the end can show it again.
        Dim tbl1 As New DataTable
        tbl1 = objDbfunctions.FunQry(" select h_v from samat where h_v='1' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count < 1 Then
            ButtonX4.Visible = False
        End If
        Try
            ' The inner Try swallows any failure while clearing, so the tab still gets loaded; s1
            ' and s2 are emptied along with the fields.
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

            ' Unchecking CheckBoxX7 again outside the inner Try keeps it unchecked even if the
            ' clearing block threw before reaching it.
            CheckBoxX7.Checked = False
            ' Each tab reloads through its db_*_show and reset_* pair. A failure is shown in a
            ' message box, and the control setup for that tab still runs. TabItem1 disables
            ' TextBoxX2, ComboBoxEx3 and CheckBoxX7.
            If TabControl1.SelectedTab.Name = "TabItem1" Then
                Try
                    db_goroh_show()
                    reset_groh()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                TextBoxX2.Enabled = False
                ComboBoxEx3.Enabled = False

                CheckBoxX7.Enabled = False

                ' TextBoxX1 and TextBoxX6 always get the same MaxLength. The fixed 2 here becomes
                ' TedadKol, TedadMoein, TedadT1 or TedadT2 on the other tabs.
                TextBoxX1.MaxLength = 2

                TextBoxX6.MaxLength = 2
                ComboBoxEx3.Text = ""

            End If

            ' TabItem2 re-enables TextBoxX2 and ComboBoxEx3, keeps CheckBoxX7 disabled, prefills
            ' ComboBoxEx3 from ComboItem9 and moves focus to TextBoxX2.
            If TabControl1.SelectedTab.Name = "TabItem2" Then
                Try
                    db_kol_show()
                    reset_kol()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True

                CheckBoxX7.Enabled = False
                TextBoxX1.MaxLength = TedadKol

                TextBoxX6.MaxLength = TedadKol
                ComboBoxEx3.Text = Trim(ComboItem9.Text)
                TextBoxX2.Focus()
            End If

            ' TabItem3, TabItem5 and TabItem22 enable CheckBoxX7, and TextBoxX14 is editable only
            ' when code_g is 6 or 7.
            If TabControl1.SelectedTab.Name = "TabItem3" Then

                Try
                    db_moein_show()
                    reset_moein()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try

                CheckBoxX7.Enabled = True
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
                Try
                    db_tafsli_show()
                    reset_tafsili()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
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
                Try
                    db_tafsli2_show()
                    reset_tafsili2()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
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
        Catch ex As Exception
        End Try
        ' ButtonX2 is shown only on TabItem22 or TabItem5 when code_g is 1 and code_k equals
        ' code_k_bank; every other case hides it.
        If ((TabControl1.SelectedTab.Name = "TabItem22") Or (TabControl1.SelectedTab.Name = "TabItem5")) And code_g = 1 And code_k = code_k_bank Then
            ButtonX2.Visible = True
        Else
            ButtonX2.Visible = False
        End If

        ' Runs after the samat check, so it can show ButtonX4 again. For example, on TabItem22
        ' with code_g = 8 the right side of the Or is true whatever NoeMali is, so ButtonX4
        ' becomes visible even when no matching samat row was found.
        If TabControl1.SelectedTab.Name = "TabItem22" Then
            If (NoeMali = 3 And (code_g = 6 Or code_g = 7)) Or ((code_g = 8) Or (code_g = 7)) Then ButtonX4.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Follows the same steps as SelectDeh but with different visibility rules. CheckBox1 is always
    ''' hidden and unchecked, and TextBoxX14 is never enabled or disabled here. ButtonX4 and
    ''' ButtonX2 are settled by a final block that also looks at code_m.
    ''' </summary>
    Private Sub SelectSh()
        CheckBox1.Checked = False
        CheckBox1.Visible = False
        ' On TabItem1 and TabItem2, LabelX11, TextBoxX14 and ButtonX4 start hidden. Only TabItem2
        ' can show the pair again, when code_g is 7 or 8, salsalmali() is at least 1399 and
        ' NoeMali is 1. Because VB And does not short-circuit, salsalmali() is called every time
        ' this test runs.
        If TabControl1.SelectedTab.Name = "TabItem1" Or TabControl1.SelectedTab.Name = "TabItem2" Then
            LabelX11.Visible = False
            TextBoxX14.Visible = False
            ButtonX4.Visible = False
            If (TabControl1.SelectedTab.Name = "TabItem2") And (code_g = 7 Or code_g = 8) And salsalmali() >= 1399 And NoeMali = 1 Then

                LabelX11.Visible = True
                TextBoxX14.Visible = True

            End If
        Else
            ' Other tabs show ButtonX4 first. When NoeMali is neither -1 nor 3, the pair is shown
            ' for code_g 7 or 8 (unless NoeMali is 4) and hidden for any other code_g. NoeMali 3
            ' hides the pair, and NoeMali -1 leaves it as the previous tab set it.
            ButtonX4.Visible = True
            If NoeMali <> -1 And NoeMali <> 3 Then
                If code_g = 7 Or code_g = 8 Then
                    If NoeMali <> 4 Then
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
            If NoeMali = 3 Then
                LabelX11.Visible = False
                TextBoxX14.Visible = False
            End If
        End If
        ' Same samat lookup as in SelectDeh; a missing row hides ButtonX4 here, but the final
        ' block may show it again.
        Dim tbl1 As New DataTable
        tbl1 = objDbfunctions.FunQry(" select h_v from samat where h_v='1' and code_a='" & Replace(code_a, "'", "''") & "'  and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "' and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        If tbl1.Rows.Count < 1 Then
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
                Try
                    db_goroh_show()
                    reset_groh()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                TextBoxX2.Enabled = False
                ComboBoxEx3.Enabled = False

                CheckBoxX7.Enabled = False

                TextBoxX1.MaxLength = 2

                TextBoxX6.MaxLength = 2
                ComboBoxEx3.Text = ""

            End If

            If TabControl1.SelectedTab.Name = "TabItem2" Then
                Try
                    db_kol_show()
                    reset_kol()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True

                CheckBoxX7.Enabled = False
                TextBoxX1.MaxLength = TedadKol

                TextBoxX6.MaxLength = TedadKol
                ComboBoxEx3.Text = Trim(ComboItem9.Text)
                TextBoxX2.Focus()
            End If

            If TabControl1.SelectedTab.Name = "TabItem3" Then

                Try
                    db_moein_show()
                    reset_moein()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                CheckBoxX7.Enabled = True
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                TextBoxX1.MaxLength = TedadMoein
                TextBoxX6.MaxLength = TedadMoein
                ComboBoxEx3.Text = Trim(ComboItem9.Text)
                ' On TabItem3 with code_g = 7, TextBoxX14 accepts 5 characters when NoeMali is 5
                ' and 4 otherwise. For any other code_g its limit stays as it was.
                If code_g = 7 Then
                    If NoeMali = 5 Then
                        TextBoxX14.MaxLength = 5
                    Else
                        TextBoxX14.MaxLength = 4
                    End If
                End If

            End If
            If TabControl1.SelectedTab.Name = "TabItem5" Then
                Try
                    db_tafsli_show()
                    reset_tafsili()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                CheckBoxX7.Enabled = True
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                TextBoxX1.MaxLength = TedadT1
                TextBoxX6.MaxLength = TedadT1

                ComboBoxEx3.Text = Trim(ComboItem9.Text)



            End If
            If TabControl1.SelectedTab.Name = "TabItem22" Then
                Try
                    db_tafsli2_show()
                    reset_tafsili2()
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                CheckBoxX7.Enabled = True
                TextBoxX2.Enabled = True
                ComboBoxEx3.Enabled = True
                TextBoxX1.MaxLength = TedadT2
                TextBoxX6.MaxLength = TedadT2
                ComboBoxEx3.Text = Trim(ComboItem9.Text)

            End If
        Catch ex As Exception
        End Try
        ' Final rules for ButtonX4 and ButtonX2. With NoeMali other than 4, ButtonX4 is hidden for
        ' code_g 7 or 8, or for code_g 1 when code_k and code_m both equal their _bank values.
        ' With NoeMali 4, the code_m match is not needed.
        If NoeMali <> 4 Then
            If code_g = 7 Or code_g = 8 Or (code_g = 1 And code_k = code_k_bank And code_m = code_m_bank) Then
                ButtonX4.Visible = False


            End If
            ' Example: NoeMali = 1, code_g = 8, salsalmali() = 1399 and tab index 2. The line
            ' above hides ButtonX4 and this line shows it again, even if the samat lookup hid it;
            ' tab indexes 0 and 1 never pass this test.
            If salsalmali() > 1398 And NoeMali = 1 And code_g = 8 And TabControl1.SelectedTabIndex > 1 Then ButtonX4.Visible = True
            ' ButtonX2 needs TabItem22 or TabItem5, code_g = 1 and code_k = code_k_bank, and in
            ' this branch code_m must also equal code_m_bank.
            If ((TabControl1.SelectedTab.Name = "TabItem22") Or (TabControl1.SelectedTab.Name = "TabItem5")) And code_g = 1 And code_k = code_k_bank And code_m = code_m_bank Then
                ButtonX2.Visible = True
            Else
                ButtonX2.Visible = False
            End If
        Else
            If code_g = 7 Or code_g = 8 Or (code_g = 1 And code_k = code_k_bank) Then
                ButtonX4.Visible = False

            End If

            If ((TabControl1.SelectedTab.Name = "TabItem22") Or (TabControl1.SelectedTab.Name = "TabItem5")) And code_g = 1 And code_k = code_k_bank Then
                ButtonX2.Visible = True
            Else
                ButtonX2.Visible = False
            End If
        End If
        If Not system_daryaft Then

        End If

    End Sub

    ''' <summary>
    ''' LabelX12 and TextboxX_chekad1 are hidden first. They end up visible only when the last block
    ''' below shows them for NoeMali = 3 on a tab other than index 0.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        LabelX12.Visible = False
        TextboxX_chekad1.Visible = False
        ' NoeMali = 3 picks SelectDeh, which sets CheckBox1 itself; any other value hides
        ' CheckBox1 before SelectSh runs.
        If NoeMali = 3 Then
            SelectDeh()
        Else
            CheckBox1.Visible = False

            SelectSh()
        End If

        ' Index 0 hides LabelX13, ComboBoxEx4, LabelX14 and ComboBoxEx5. On other tabs they are
        ' shown when salsalmali() is above 1398, NoeMali is 1 and code_g is 7 or 8; otherwise
        ' their visibility is left as it was.
        If TabControl1.SelectedTabIndex = 0 Then
            LabelX13.Visible = False
            ComboBoxEx4.Visible = False

            LabelX14.Visible = False
            ComboBoxEx5.Visible = False

        Else
            If salsalmali() > 1398 And NoeMali = 1 And (code_g = 7 Or code_g = 8) Then
                LabelX13.Visible = True
                ComboBoxEx4.Visible = True

                LabelX14.Visible = True
                ComboBoxEx5.Visible = True
            End If
        End If

        ' Address is shown only from tab index 2 upward.
        If TabControl1.SelectedTabIndex = 0 Or TabControl1.SelectedTabIndex = 1 Then
            Address.Visible = False
        Else
            Address.Visible = True
        End If
        ' Index 0 hides LabelX8, ComboBoxEx3 and the LabelX12 pair; other indexes show LabelX8 and
        ' ComboBoxEx3.
        If TabControl1.SelectedTabIndex = 0 Then
            LabelX8.Visible = False
            ComboBoxEx3.Visible = False

            LabelX12.Visible = False
            TextboxX_chekad1.Visible = False
        Else
            LabelX8.Visible = True
            ComboBoxEx3.Visible = True

            If NoeMali = 3 Then
                LabelX12.Visible = True
                TextboxX_chekad1.Visible = True


            End If


        End If

    End Sub

    ''' <summary>
    ''' Every text change in TextBoxX9 runs db_moein_show again.
    ''' </summary>
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        db_moein_show()
    End Sub


    ''' <summary>
    ''' Every text change in TextBoxX8 runs db_tafsli_show again.
    ''' </summary>
    Private Sub TextBoxX8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX8.TextChanged
        db_tafsli_show()
    End Sub

    ''' <summary>
    ''' Here .Value.ToString throws when a cell value is Nothing, and the empty Catch then stops the
    ''' copy, so that field and every later one keep their earlier text. Cell 2 goes to ComboBoxEx3
    ''' in this grid.
    ''' </summary>
    Private Sub DataGridView2_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellEnter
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
    ''' Cells 0, 1 and 2 go to TextBoxX1, TextBoxX2 and TextBoxX14, cell 6 to TextBoxX13 and cell 3
    ''' to ComboBoxEx3; cell 4 is not read.
    ''' </summary>
    Private Sub DataGridView3_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellEnter
        Try
            DataGridView3.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView3.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString)
            TextBoxX14.Text = Trim(DataGridView3.CurrentRow.Cells(2).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView3.CurrentRow.Cells(6).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView3.CurrentRow.Cells(3).Value.ToString)
            ' Val reads the leading number of cell 5: "1" checks CheckBoxX7, while "0" or text
            ' with no leading digits gives 0 and clears it.
            CheckBoxX7.Checked = (Val(DataGridView3.CurrentRow.Cells(5).Value) <> 0)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same column mapping and the same handling of Nothing values as
    ''' DataGridView3_CellEnter.
    ''' </summary>
    Private Sub DataGridView4_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView4.CellEnter
        Try
            DataGridView4.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView4.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView4.CurrentRow.Cells(1).Value.ToString)
            TextBoxX14.Text = Trim(DataGridView4.CurrentRow.Cells(2).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView4.CurrentRow.Cells(6).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView4.CurrentRow.Cells(3).Value.ToString)
            CheckBoxX7.Checked = (Val(DataGridView4.CurrentRow.Cells(5).Value) <> 0)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same column mapping as DataGridView3_CellEnter, with CheckBoxX7 driven by Val of
    ''' cell 5.
    ''' </summary>
    Private Sub DataGridView5_CellEnter(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView5.CellEnter
        Try
            DataGridView5.CurrentRow.Selected = True
            TextBoxX1.Text = Trim(DataGridView5.CurrentRow.Cells(0).Value.ToString)
            TextBoxX2.Text = Trim(DataGridView5.CurrentRow.Cells(1).Value.ToString)
            TextBoxX14.Text = Trim(DataGridView5.CurrentRow.Cells(2).Value.ToString)
            TextBoxX13.Text = Trim(DataGridView5.CurrentRow.Cells(6).Value.ToString)
            ComboBoxEx3.Text = Trim(DataGridView5.CurrentRow.Cells(3).Value.ToString)
            CheckBoxX7.Checked = (Val(DataGridView5.CurrentRow.Cells(5).Value) <> 0)

        Catch ex As Exception

        End Try
    End Sub


End Class
