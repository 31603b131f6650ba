' Edits the p_sal_mali records that belong to the current code_a, code_sh, code_b, code_da and
' code_dy, with the code typed in TextBoxX1 driving nearly everything. Each change of that code
' reloads the record into the name and two date boxes. For an unknown code it instead proposes
' dates from the last record or from p_pishfarz, and then set_sabt decides which boxes and toolbar
' buttons are enabled. Grid clicks, grid keys and sorting all write into TextBoxX1, so every load
' passes through its TextChanged handler. ComboBox1 picks another record by name, whose code and
' name are kept in code_sale_gabl and name_sale_gabli.
Imports combobox_chekad.combobox_chekad
Imports System.Runtime.InteropServices
Imports Janus.Windows.GridEX
Imports chekad.TextboxX_chekadAll
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the record chosen in ComboBox1 or loaded with the current record; DropDownClosed
    ''' puts it back when the combo is left blank.
    ''' </summary>
    Dim name_sale_gabli As String

    ''' <summary>
    ''' If sabt or flag is true on the current record, every entry box except TextBoxX1 is locked
    ''' and only New and Edit stay on. If both are false, control passes to set_sabt_edit. If there
    ''' is no row, the code is new, so the entry boxes and Save open while Edit and Delete stay off.
    ''' </summary>
    Private Sub set_sabt()
        ' Val turns empty or non-numeric text into 0, so a blank TextBoxX1 looks up code 0.
        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_sal_mali where code ='" & Val(TextBoxX1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            If dt.Rows(0).Item(0) = True Or dt.Rows(0).Item(1) = True Then
                TextBoxX1.Enabled = True
                TextBoxX2.Enabled = False
                TextBoxX3.Enabled = False
                TextBoxX4.Enabled = False
                ComboBox1.Enabled = False


                SaveToolStripButton.Enabled = False
                deleteToolStripButton.Enabled = False
                EditToolStripButton.Enabled = True
                NewToolStripButton.Enabled = True
            Else
                set_sabt_edit()
            End If
        Else
            TextBoxX1.Enabled = True

            SaveToolStripButton.Enabled = True
            deleteToolStripButton.Enabled = False
            EditToolStripButton.Enabled = False
            NewToolStripButton.Enabled = True

            TextBoxX2.Enabled = True
            TextBoxX3.Enabled = True
            TextBoxX4.Enabled = True
            ComboBox1.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Refills ComboBox1 from scratch on each call, so repeated calls never duplicate names.
    ''' </summary>
    Sub add_combo_items()
        ComboBox1.Items.Clear()
        Dim i As Integer

        ' With code 0 every record in scope is listed; otherwise only records whose code compares
        ' below the typed value are offered.
        If Val(TextBoxX1.Text) = 0 Then
            dt = objDbfunctions.FunQry("SELECT name from p_sal_mali  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT name from p_sal_mali where code <'" & Val(TextBoxX1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If

        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ComboBox1.Items.Add(dt.Rows(i).Item(0).ToString())
            Next
        End If

    End Sub
    ''' <summary>
    ''' Main loader: fills the fields from an existing record, or proposes defaults for a new code,
    ''' and always ends in set_sabt so the enabled state matches what was loaded.
    ''' </summary>
    Private Sub TextBoxx1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX1.TextChanged
        add_combo_items()

        ' Keeps TextBoxX1 on Form_salmali showing the same code as this form.
        Form_salmali.TextBoxX1.Text = TextBoxX1.Text
        Dim dt_tak As New DataTable
        ' Reads from p_sale_mali_show rather than p_sal_mali because it also supplies
        ' code_sale_gabl and name_sale_gabl for the linked record.
        dt_tak = objDbfunctions.FunQry("SELECT name, shoro, payan, code_sale_gabl, name_sale_gabl from p_sale_mali_show where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

        If dt_tak.Rows.Count > 0 Then


            TextBoxX2.Text = Trim(dt_tak.Rows(0).Item(0).ToString)
            TextBoxX3.Text = Trim(dt_tak.Rows(0).Item(1).ToString)
            TextBoxX4.Text = Trim(dt_tak.Rows(0).Item(2).ToString)
            code_sale_gabl = Val(dt_tak.Rows(0).Item(3).ToString)
            name_sale_gabli = Trim(dt_tak.Rows(0).Item(4).ToString)
            add_combo_items()
            ' Clearing the selection before setting Text lets the combo show the stored name even
            ' when that name is not among the listed items.
            ComboBox1.SelectedItem = Nothing
            ComboBox1.Text = Trim(dt_tak.Rows(0).Item(4).ToString)

            ' cod holds the loaded code; the new-code branch sets it to 0.
            cod = Val(TextBoxX1.Text)

        Else
            cod = 0
            TextBoxX2.Clear()
            ' Takes payan of the record with the largest code in scope, so the proposed period
            ' follows the newest one.
            dt_tak = objDbfunctions.FunQry("SELECT payan from p_sal_mali where code in (select max(code) as max from p_sal_mali  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)

            If dt_tak.Rows.Count > 0 Then


                ' The year is the first four characters plus one, e.g. a payan of "1399/12/30"
                ' gives a start of "1400/01/01".
                TextBoxX3.Text = Trim((Val(Mid(Trim(dt_tak.Rows(0).Item(0).ToString), 1, 4)) + 1).ToString) & "/01/01"
                ' The end day is 30 when tabdil of "year/12/30" passes IsDate, otherwise 29; in
                ' the example that gives "1400/12/30" or "1400/12/29".
                If IsDate(tabdil(Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30")) = True Then
                    TextBoxX4.Text = Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30"
                Else
                    TextBoxX4.Text = Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/29"
                End If

            Else


                ' Reached only when the scope has no p_sal_mali records at all; the start comes
                ' from sal_system and mah_system in p_pishfarz.
                dt_tak = objDbfunctions.FunQry("SELECT  sal_system, mah_system from p_pishfarz  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)


                If dt_tak.Rows.Count > 0 Then
                    ' Months below 10 are padded, e.g. sal_system 1400 and mah_system 7 give
                    ' "1400/07/01".
                    If (Val(dt_tak.Rows(0).Item(1).ToString)) < 10 Then
                        TextBoxX3.Text = Val(dt_tak.Rows(0).Item(0).ToString) & "/0" & Val(dt_tak.Rows(0).Item(1).ToString) & "/01"


                        ' The end date here uses the year after sal_system, so the example above
                        ' ends on "1401/12/30" or "1401/12/29".
                        If IsDate(tabdil(Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30")) = True Then
                            TextBoxX4.Text = Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30"
                        Else
                            TextBoxX4.Text = Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/29"
                        End If


                    Else
                        ' Months 10 and up need no padding, e.g. mah_system 11 gives "1400/11/01".
                        TextBoxX3.Text = Val(dt_tak.Rows(0).Item(0).ToString) & "/" & Val(dt_tak.Rows(0).Item(1).ToString) & "/01"

                        If IsDate(tabdil(Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30")) = True Then
                            TextBoxX4.Text = Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30"
                        Else
                            TextBoxX4.Text = Trim(Val(Mid(dt_tak.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/29"
                        End If

                    End If

                Else
                    ' With no earlier record and no p_pishfarz row, both dates are left blank for
                    ' the user.
                    TextBoxX3.Text = ""
                    TextBoxX4.Text = ""
                End If
            End If

            ' A new code starts with no linked record until the user picks one in ComboBox1.
            code_sale_gabl = 0
            name_sale_gabli = ""
            ComboBox1.SelectedItem = Nothing
            Dim dat_tak_sale_gabli As New DataTable
            ' Suggests, by text only, the name of the record with the largest code below the typed
            ' one. The items are cleared so that DropDown repopulates the list before use.
            dat_tak_sale_gabli = objDbfunctions.FunQry("SELECT name from p_sal_mali where code in (select  max(code)  from p_sal_mali    where code < " & Val(Trim(TextBoxX1.Text)) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            ComboBox1.Items.Clear()
            If dat_tak_sale_gabli.Rows.Count > 0 Then
                ComboBox1.Text = Trim(dat_tak_sale_gabli.Rows(0).Item(0).ToString)
            End If
        End If
        set_sabt()
    End Sub
    ''' <summary>
    ''' Loads the grid's current row through TextBoxX1, after checking that the row still exists in
    ''' the database.
    ''' </summary>
    Private Sub dg_select()
        ' TextBoxX1 is disabled while a record is being worked on, and the grid must not replace
        ' it then.
        If TextBoxX1.Enabled = False Then Exit Sub
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If
        Try
            ' Re-queries the code because the grid can hold rows that were removed since it was
            ' filled.
            dt = objDbfunctions.FunQry("select code from p_sal_mali where code = '" & Val(DataGridView1.CurrentRow.Cells(0).Value.ToString()) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)

            If dt.Rows.Count < 1 Then
                ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' reset clears the form when the selected row no longer exists.
                reset()
                Exit Sub
            End If
            ' Assigning the text fires TextBoxx1_TextChanged, which does the actual loading.
            TextBoxX1.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString())
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()

    End Sub

    Private Sub TextBoxx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' Enter or Down moves to the name box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBoxX2.Focus()
        End If
    End Sub

    Private Sub TextBoxx2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX1.Focus()
        End If
        ' Moving on from the name box requires a non-blank name; otherwise an error is shown and
        ' focus stays here.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX2.Text) <> "" Then
                TextBoxX3.Focus()
            Else
                ShowMessage(1, "لطفا نام دوره را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX2.Focus() : Exit Sub
            End If

        End If
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        [delete]()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    ''' <summary>
    ''' Closing is refused while TextBoxX1 is disabled, with a message naming the code that is not
    ''' saved.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBoxX1.Enabled = False Then
            ShowMessage(1, "کد " & TextBoxX1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            e.Cancel = True
        End If
    End Sub

    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' Marking F10 handled stops it from reaching the default key handling.
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' F2 honours the New button's enabled state, but F4, F8 and F5 call sabt, edit and delete
        ' directly whatever their buttons show.
        If e.KeyCode = Keys.F2 Then
            If NewToolStripButton.Enabled = False Then Exit Sub
            reset()
        End If

        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            edit()
        End If

        If e.KeyCode = Keys.F5 Then
            [delete]()
        End If
        If e.KeyCode = Keys.F12 Then

            entakhab()
        End If
    End Sub

    ''' <summary>
    ''' Resets the form on first display, then sets alternating grid rows to WhiteSmoke.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()


        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = altRowStyle
    End Sub

    ''' <summary>
    ''' Sorting moves the current row, so the selection is dropped to avoid implying that row is
    ''' loaded.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted

        Try

            DataGridView1.CurrentRow.Selected = False
            If TextBoxX1.Enabled = False Then
                Exit Sub
            Else
                ' Clearing fires TextChanged with code 0, which reloads the form as a new entry;
                ' this is skipped while TextBoxX1 is disabled.
                TextBoxX1.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A second Shown handler; it removes the grid's default row selection and puts focus on the
    ''' name box.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        TextBoxX2.Focus()
    End Sub
    Private Sub ComboBox1_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDown
        ' Rebuilds the list on each opening so it reflects the current code and any records added
        ' since.
        add_combo_items()
    End Sub
    Private Sub ComboBox1_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDownClosed
        ' Closing the list without a choice restores the previously linked name instead of leaving
        ' the combo blank.
        If ComboBox1.Text = "" Then ComboBox1.Text = name_sale_gabli

    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' Enter or Left jumps to the Save button on the BindingNavigator; Right goes back to the
        ' end-date box.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX4.Focus()

        End If
    End Sub

    ''' <summary>
    ''' Both date boxes are checked the same way, by converting with tabdil and testing the result
    ''' with IsDate before focus may move on.
    ''' </summary>
    Private Sub TextBoxX3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If IsDate(tabdil(Trim(TextBoxX3.Text))) = True Then
                TextBoxX4.Focus()
            Else
                ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX3.Focus() : Exit Sub
            End If
        End If
    End Sub

    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If IsDate(tabdil(Trim(TextBoxX4.Text))) = True Then
                ' Handled keeps the Enter from being processed further once focus moves to Save.
                e.Handled = True
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX4.Focus() : Exit Sub
            End If
        End If

    End Sub


    ''' <summary>
    ''' Resolves the chosen name to its code by querying p_sal_mali in the same scope.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        name_sale_gabli = Trim(ComboBox1.Text)
        ' Single quotes in the name are doubled and the literal is N-prefixed, so names with
        ' apostrophes or non-Latin text still match.
        code_sale_gabl = Val(objDbfunctions.FunQry("select code from p_sal_mali where name=N'" & Replace(name_sale_gabli, "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Integer))
    End Sub

    ''' <summary>
    ''' Goes through Me.Close, so the FormClosing check on TextBoxX1 still applies.
    ''' </summary>
    Private Sub closeToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles closeToolStripButton.Click
        Me.Close()
    End Sub
End Class
