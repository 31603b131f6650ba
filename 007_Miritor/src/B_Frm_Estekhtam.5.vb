' Edits records keyed by the numeric code in TextBox1. Typing or picking a code loads its row from
' p_estekhdamShow into text, check and combo boxes, then reads two more fields from p_estekhdam
' before set_sabt_estekhdam runs. Every query is also filtered by the five codes in set_data, so
' the same code can name different rows under different set_data values. Toolbar buttons and the
' F2, F4, F8 and F5 keys lead to reset_estekhdam, sabt_estekhdam, edit_estekhdam and
' delete_estekhdam. Check boxes c1–c6 each gate a group of fields, and KeyDown handlers move focus
' along a fixed order that skips unchecked groups. While TextBox1 is disabled, grid picks and
' searches are ignored and closing is refused.
Imports Miritor.modPublic
Partial Public Class B_Frm_Estekhtam
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Val turns the typed text into a number, so "12a" looks up 12 and empty text looks up 0. Most
    ''' columns are read by position in the SELECT list, so adding or reordering columns there
    ''' shifts every Item(n) below. Position 0 goes to sh_parvande, 5 to code_kargah, and 9, 13, 17
    ''' and 21 to the code_sazman fields.
    ''' </summary>
    Private Sub Textbox1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        Dim dt As New DataTable
        ' The set_data conditions limit the match to the current set_data codes, so a code that
        ' exists only under other set_data values is treated as not found.
        dt = objDbfunctions.FunQry("SELECT shomare_parvande, shomare_shobe_daraye, name_shobe_daraye, code_gorohe_maliati, name_gorohe_maliati, code_kargah, " & _
                                   "  shomare_shobe_taminajtamai, name_shobe_taminajtamai, shomare_bimetaminejtemai, code_bimedarmani, code_shobe_bimedarmani, " & _
                                   " name_shobe_bimedarmani, shomare_bimedarmani, code_bimebazneshastagi, shomare_shobe_bimebazneshastagi, " & _
                                   " name_shobe_bimebazneshastagi, shomare_bimebazneshastagi, code_bimedana, shomare_shobe_bimedana, name_shobe_bimedana, " & _
                                   " shomare_bimedana, code_bimealborz, shomare_shobe_bimealborz, name_shobe_bimealborz, shomare_bimealborz, sabt, flag,chek_taminejtemai, chek_bimedarmani, chek_bimebazneshastagi, chek_darayi,chek_takmili,chek_omr,mafiattakmili,mafiatomr,noe_estekhdam,mabnaye_mohasebe,NoeEstekhdamAsli" & _
                                   " from p_estekhdamShow" & _
                                   " where code_estekhdam ='" & Val(TextBox1.Text) & "'" & _
                                    "  and code_a='" & set_data.code_a & "' " & _
                                       " and code_sh='" & set_data.code_sh & "'" & _
                                       " and code_b='" & set_data.code_b & "'" & _
                                       " and code_da='" & set_data.code_da & "'" & _
                                       " and code_dy='" & set_data.code_dy & "'   " _
                                       , ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            TextBox2.Text = Trim(dt.Rows.Item(0).Item("noe_estekhdam").ToString)
            ' Each check box is set before its group's fields are filled. If it becomes unchecked,
            ' its CheckedChanged handler clears the group first, and the values read next still
            ' land in the boxes.
            c1.Checked = dt.Rows.Item(0).Item("chek_darayi")
            sh_parvande = Trim(dt.Rows.Item(0).Item(0).ToString)
            t3.Text = Trim(dt.Rows.Item(0).Item(1).ToString)
            t4.Text = Trim(dt.Rows.Item(0).Item(2).ToString)
            t5.Text = Trim(dt.Rows.Item(0).Item(3).ToString)
            t6.Text = Trim(dt.Rows.Item(0).Item(4).ToString)
            c2.Checked = dt.Rows.Item(0).Item("chek_taminejtemai")
            code_kargah = Trim(dt.Rows.Item(0).Item(5).ToString)
            t7.Text = Trim(dt.Rows.Item(0).Item(6).ToString)
            t8.Text = Trim(dt.Rows.Item(0).Item(7).ToString)
            t9.Text = Trim(dt.Rows.Item(0).Item(8).ToString)
            c3.Checked = dt.Rows.Item(0).Item("chek_bimedarmani")
            ' Val gives 0 for an empty or non-numeric column, the same value the c3 handler stores
            ' when the box is unchecked.
            code_sazman_bimedarmani = Val(dt.Rows.Item(0).Item(9).ToString)
            t10.Text = Trim(dt.Rows.Item(0).Item(10).ToString)
            t11.Text = Trim(dt.Rows.Item(0).Item(11).ToString)
            t12.Text = Trim(dt.Rows.Item(0).Item(12).ToString)
            c4.Checked = dt.Rows.Item(0).Item("chek_bimebazneshastagi")
            code_sazman_bimebazneshastagi = Val(dt.Rows.Item(0).Item(13).ToString)
            t13.Text = Trim(dt.Rows.Item(0).Item(14).ToString)
            t14.Text = Trim(dt.Rows.Item(0).Item(15).ToString)
            t15.Text = Trim(dt.Rows.Item(0).Item(16).ToString)
            c5.Checked = dt.Rows.Item(0).Item("chek_takmili")
            code_sazman_bimedana = Val(dt.Rows.Item(0).Item(17).ToString)
            t18.Text = Trim(dt.Rows.Item(0).Item(20).ToString)
            ' The combo index comes from the stored number through Val, so an empty field selects
            ' index 0. A number past the item count makes the combo box throw.
            Co1.SelectedIndex = Val(dt.Rows.Item(0).Item("mafiattakmili").ToString)
            c6.Checked = dt.Rows.Item(0).Item("chek_omr")
            code_sazman_bimealborz = Val(dt.Rows.Item(0).Item(21).ToString)
            t21.Text = Trim(dt.Rows.Item(0).Item(24).ToString)
            Co2.SelectedIndex = Val(dt.Rows.Item(0).Item("mafiatomr").ToString)
            ' Co3 and c10 are filled from the stored text, not from an index.
            Co3.Text = Trim(dt.Rows.Item(0).Item("mabnaye_mohasebe").ToString)
            c10.Text = Trim(dt.Rows.Item(0).Item("NoeEstekhdamAsli").ToString)
       
        Else
            ' No row matched, so the form falls back to defaults for a new record.
            c10.Text = ""
            C11.SelectedIndex = 0
            TextBox2.Clear()
            ' Setting every box to True and then c1–c4 to False makes the c1–c4 CheckedChanged
            ' handlers run whatever their earlier state was, so those groups end cleared and
            ' disabled. c5 and c6 end checked, and their handlers run only if they were unchecked
            ' before.
            c1.Checked = True
            c2.Checked = True
            c3.Checked = True
            c4.Checked = True
            c5.Checked = True
            c6.Checked = True
            c1.Checked = False
            c2.Checked = False
            c3.Checked = False
            c4.Checked = False
            c5.Checked = True
            c6.Checked = True
            Co1.SelectedIndex = 0
            Co2.SelectedIndex = 0
            Co3.SelectedIndex = 0

            ' A code above max_code_estekhdam() shows an error and returns before the second query
            ' and set_sabt_estekhdam run. Past code 999 max_code_estekhdam() is 0 and a typed code is
            ' looked up as it is.
            Dim max_c As Integer = max_code_estekhdam()
            ' With max_c at 40, typing 41 shows the error and clears the box, while 40 or lower
            ' goes on with the defaults. When max_c is 0, no code is rejected.
            If max_c > 0 And Val(TextBox1.Text) > max_c Then
                Pmsgbox.ShowMessage(1, "کد  " & max_code_estekhdam() & " هنوز ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox1.Clear()
                TextBox1.Focus()
                Exit Sub
            End If
        End If
        ' This query reads the table p_estekhdam rather than the view. It runs both for a found
        ' row and for a new code that passed the range check.
        dt = objDbfunctions.FunQry(" SELECT SabtSanad,NoeEstekhdamPakna from p_estekhdam" & _
                                   " where code_estekhdam ='" & Val(TextBox1.Text) & "'" & _
                                        "  and code_a='" & set_data.code_a & "' " & _
                                               " and code_sh='" & set_data.code_sh & "'" & _
                                               " and code_b='" & set_data.code_b & "'" & _
                                               " and code_da='" & set_data.code_da & "'" & _
                                               " and code_dy='" & set_data.code_dy & "'   " _
                                               , ClsFunction.DataType.DataTable)
        ' When no row is found, CheckBx1 is unchecked and C11 keeps its current index: 0 if the
        ' first lookup also missed, otherwise whatever it held.
        If dt.Rows.Count > 0 Then
            CheckBx1.Checked = dt.Rows.Item(0).Item(0)
            C11.SelectedIndex = Val(dt.Rows.Item(0).Item("NoeEstekhdamPakna").ToString)
        Else
            CheckBx1.Checked = False
        End If
        ' Runs on every path that did not exit early, after all loaded values are in place.
        set_sabt_estekhdam()
        ' Codes below 1 clear the box. Clearing a non-empty value such as "0" raises TextChanged
        ' once more with empty text, which looks up code 0 again and then stops, because clearing
        ' an already empty box raises no event.
        If Val(TextBox1.Text) < 1 Then
            TextBox1.Clear()
        Else
        End If

    End Sub
    ''' <summary>
    ''' Copies the current grid row's code into TextBox1, whose TextChanged handler then loads the
    ''' row. It does nothing while an edit has TextBox1 disabled or when no row is selected.
    ''' </summary>
    Private Sub dg_select()
        If TextBox1.Enabled = False Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        Try
            ' Checks again that the row still exists under the current set_data codes before
            ' loading it.
            dt = objDbfunctions.FunQry("select code_estekhdam FROM p_estekhdam where code_estekhdam  = '" _
            & Val(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString) & "'" & _
                                  "  and code_a='" & set_data.code_a & "' " & _
                                   " and code_sh='" & set_data.code_sh & "'" & _
                                   " and code_b='" & set_data.code_b & "'" & _
                                   " and code_da='" & set_data.code_da & "'" & _
                                   " and code_dy='" & set_data.code_dy & "'  " _
                                    , ClsFunction.DataType.DataTable)
            ' The row is gone from the table: an error is shown and the form is reset instead of
            ' loading.
            If dt.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_estekhdam()
                Exit Sub
            End If
            ' Assigning the text raises Textbox1_TextChanged, which does the actual load.
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells.Item(0).Value.ToString)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
            ' A failed query, or an empty first cell whose Value is Nothing, ends here as a
            ' message instead of propagating.
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' KeyUp also fires after arrow keys move the current row, so the loaded record follows
    ''' keyboard navigation. The Right key then moves focus to the search box.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right Then
            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Builds the filter string s1 that dg_show_estekhdam uses. Single quotes are doubled, so o'x
    ''' becomes o''x inside the LIKE literal. An empty box clears the filter.
    ''' </summary>
    Private Sub Textbox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        If TextBox1.Enabled = False Then Exit Sub
        If Trim(TextBox3.Text) <> "" Then
            s1 = " and  " & ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Replace(Trim(TextBox3.Text), "'", "''") & "%' ")
        Else : s1 = ""
        End If
        dg_show_estekhdam()
        ' Clearing the code keeps the fields from showing a record that the new filter may hide.
        TextBox1.Clear()
    End Sub

    ''' <summary>
    ''' Enter moves into the grid and selects its first row. The Try blocks absorb the errors thrown
    ''' when there is no current row or the grid is empty.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView1.CurrentRow.Selected = False
            Catch ex As Exception

            End Try
            Me.ActiveControl = DataGridView1
            Try
                DataGridView1.CurrentCell = DataGridView1.Rows(0).Cells(0)
                DataGridView1.Rows(0).Selected = True
            Catch ex As Exception

            End Try

        End If
    End Sub

    Private Sub Textbox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox2.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter refuses to leave c10 while it is blank. Left goes back to the code box.
    ''' </summary>
    Private Sub c10_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles c10.KeyDown
        If e.KeyCode = Keys.Left Then
            TextBox1.Focus()
        End If
        If e.KeyCode = 13 Then
            If c10.Text.Trim = "" Then
                Pmsgbox.ShowMessage(1, "لطفا نوع استخدام اصلی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                c10.Focus()
                Exit Sub
            End If
            TextBox2.Focus()
        End If
    End Sub

    Private Sub Textbox2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            c10.Focus()
        End If
        ' TextBox2 must be non-empty before Enter or Down moves on to the second tab and its first
        ' check box.
        If e.KeyCode = 13 Or e.KeyCode = Keys.Down Then
            If Trim(TextBox2.Text) <> "" Then
                TabControl1.SelectedTabIndex = 1
                c1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نوع استخدام فرعی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox2.Focus()
            End If
        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_estekhdam()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_estekhdam()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_estekhdam()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_estekhdam()
    End Sub

    ''' <summary>
    ''' A disabled TextBox1 marks an unsaved edit, so the close is cancelled until it is saved or
    ''' reset.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBox1.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & TextBox1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        Else
        End If
    End Sub

    ''' <summary>
    ''' F2 obeys the New button's enabled state, but F4, F8 and F5 call their routines regardless of
    ''' their buttons' state.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset_estekhdam()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_estekhdam()
        End If
        If e.KeyCode = Keys.F8 Then
            edit_estekhdam()
        End If
        If e.KeyCode = Keys.F5 Then
            delete_estekhdam()
        End If
    End Sub

    ''' <summary>
    ''' Runs on Load. codeestekhdamcopy is zeroed before the first reset.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        codeestekhdamcopy = 0
        reset_estekhdam()

        Dim dgvCellStyle1 As New DataGridViewCellStyle
        dgvCellStyle1.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = dgvCellStyle1
        جایگذاریخصوصیاتToolStripMenuItem.Visible = True
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Close()
    End Sub

 
    ''' <summary>
    ''' Sorting moves rows, so the selection and the code box are cleared unless an edit is in
    ''' progress. The Try absorbs the case of no current row.
    ''' </summary>
    Private Sub DataGridView1_Sorted(sender As Object, e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
            If TextBox1.Enabled = False Then Exit Sub
            TextBox1.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Shown comes after Load, so focus lands on c10 once the reset is done.
    ''' </summary>
    Private Sub Frm_Estekhtam_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        c10.Focus()
    End Sub

    ''' <summary>
    ''' The group's inputs are enabled only while the box is checked and saving is allowed. t4 and
    ''' t6 are never enabled here.
    ''' </summary>
    Private Sub c1_CheckedChanged(sender As Object, e As EventArgs) Handles c1.CheckedChanged
        If c1.Checked = True And SaveToolStripButton.Enabled = True Then
            t3.Enabled = True
            t5.Enabled = True
        Else
            t3.Enabled = False
            t5.Enabled = False
        End If
        ' Unchecking clears the whole group, including the read-only boxes, and sh_parvande.
        If c1.Checked = False Then
            sh_parvande = ""
            t3.Clear()
            t4.Clear()
            t5.Clear()
            t6.Clear()
        End If
    End Sub

  
    ''' <summary>
    ''' Same pattern as c1: t7 and t9 are editable, t8 is only cleared, and code_kargah is emptied
    ''' when unchecked.
    ''' </summary>
    Private Sub c2_CheckedChanged(sender As Object, e As EventArgs) Handles c2.CheckedChanged
        If c2.Checked = True And SaveToolStripButton.Enabled = True Then
            t7.Enabled = True
            t9.Enabled = True
        Else
            t7.Enabled = False
            t9.Enabled = False
        End If
       
        If c2.Checked = False Then
            t7.Clear()
            t8.Clear()
            t9.Clear()
            code_kargah = ""
        End If
    End Sub


    ''' <summary>
    ''' Same pattern for t10–t12. code_sazman_bimedarmani is set to 0 when unchecked.
    ''' </summary>
    Private Sub c3_CheckedChanged(sender As Object, e As EventArgs) Handles c3.CheckedChanged
        If c3.Checked = True And SaveToolStripButton.Enabled = True Then
            t10.Enabled = True
            t12.Enabled = True
        Else
            t10.Enabled = False
            t12.Enabled = False
        End If
        If c3.Checked = False Then
            t10.Clear()
            t11.Clear()
            t12.Clear()
            code_sazman_bimedarmani = 0
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for t13–t15. code_sazman_bimebazneshastagi is set to 0 when unchecked.
    ''' </summary>
    Private Sub c4_CheckedChanged(sender As Object, e As EventArgs) Handles c4.CheckedChanged
        If c4.Checked = True And SaveToolStripButton.Enabled = True Then
            t13.Enabled = True
            t15.Enabled = True
        Else
            t13.Enabled = False
            t15.Enabled = False
        End If
        If c4.Checked = False Then
            t13.Clear()
            t14.Clear()
            t15.Clear()
            code_sazman_bimebazneshastagi = 0
        End If
    End Sub

    ''' <summary>
    ''' Also drives Co1. Unchecking resets it to index 0 and sets code_sazman_bimedana to 0.
    ''' </summary>
    Private Sub c5_CheckedChanged(sender As Object, e As EventArgs) Handles c5.CheckedChanged
        If c5.Checked = True And SaveToolStripButton.Enabled = True Then
            t18.Enabled = True
            Co1.Enabled = True
        Else
            t18.Enabled = False
            Co1.Enabled = False
        End If
        If c5.Checked = False Then
            t18.Clear()
            code_sazman_bimedana = 0
            Co1.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Also drives Co2. Unchecking resets it to index 0 and sets code_sazman_bimealborz to 0.
    ''' </summary>
    Private Sub c6_CheckedChanged(sender As Object, e As EventArgs) Handles c6.CheckedChanged
        If c6.Checked = True And SaveToolStripButton.Enabled = True Then
            t21.Enabled = True
            Co2.Enabled = True
        Else
            t21.Enabled = False
            Co2.Enabled = False
        End If
        If c6.Checked = False Then
            code_sazman_bimealborz = 0
            t21.Clear()
            Co2.SelectedIndex = 0

        End If
    End Sub

 
    ''' <summary>
    ''' Up returns to the first tab. Enter or Down enters this group, or skips to the next group
    ''' when unchecked. There the second Focus call wins, leaving focus on t7.
    ''' </summary>
    Private Sub c1_KeyDown(sender As Object, e As KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Up Then
            TabControl1.SelectedTabIndex = 0
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If c1.Checked = True Then
                t3.Focus()
            Else
                c2.Focus()
                t7.Focus()
            End If
            
        End If
    End Sub

    ''' <summary>
    ''' Up goes back to the previous group's last field, or to its check box when that group is off.
    ''' </summary>
    Private Sub c2_KeyDown(sender As Object, e As KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Up Then
            If c1.Checked = True Then
                t5.Focus()
            Else
                c1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If c2.Checked = True Then
                t7.Focus()
            Else

                c3.Focus()
                t10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same chain one group further on: an unchecked c3 skips ahead to t13.
    ''' </summary>
    Private Sub c3_KeyDown(sender As Object, e As KeyEventArgs) Handles c3.KeyDown
        If e.KeyCode = Keys.Up Then
            If c2.Checked = True Then
                t9.Focus()
            Else
                c2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If c3.Checked = True Then
                t10.Focus()
            Else
                c4.Focus()
                t13.Focus()
            End If
        End If
    End Sub

    Private Sub c4_KeyDown(sender As Object, e As KeyEventArgs) Handles c4.KeyDown
        If e.KeyCode = Keys.Up Then
            If c3.Checked = True Then
                t12.Focus()
            Else
                c3.Focus()
            End If
        End If
        ' When c4 is unchecked, the chain ends on the Save button of BindingNavigator1.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If c4.Checked = True Then
                t13.Focus()
            Else
                Me.ActiveControl = Me.BindingNavigator1
                SaveToolStripButton.Select()
            End If
        End If
    End Sub
 
    Private Sub c5_KeyDown(sender As Object, e As KeyEventArgs) Handles c5.KeyDown
        If e.KeyCode = Keys.Up Then
            If c4.Checked = True Then
                t15.Focus()
            Else
                c4.Focus()
            End If
        End If
        ' An unchecked c5 skips past c6 and leaves focus on Co2.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If c5.Checked = True Then
                Co1.Focus()
            Else
                c6.Focus()

                Co2.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Left returns to c5. Enter or Right moves to t18.
    ''' </summary>
    Private Sub Co1_KeyDown(sender As Object, e As KeyEventArgs) Handles Co1.KeyDown
        If e.KeyCode = Keys.Left Then
            c5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Right Then
            t18.Focus()
        End If
    End Sub
End Class
