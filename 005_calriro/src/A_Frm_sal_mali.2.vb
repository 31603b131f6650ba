' Edits numbered records in table p_sal_mali. Each record has a name, a start date, an end date
' and a link to an earlier record, and every query is filtered by the five scope values code_a,
' code_sh, code_b, code_da and code_dy. The code in TextBoxX1 drives the form: its TextChanged
' handler either loads the record through the p_sale_mali_show view or proposes dates for a new
' one. It then calls set_sabt, which switches the form between browse, edit and new modes by
' enabling controls and toolbar buttons. edit() sets flag=1 on a stored record and opens it, and
' the form will not close while TextBoxX1 is disabled. Option Compare Text makes the string
' comparisons here case-insensitive.
Option Compare Text
Partial Public Class A_Frm_sal_mali
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents deleteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComboBox1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextBoxX4 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX2 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents TextBoxX3 As fensaroTexbox.TextboxX_fensaro
    Friend WithEvents EditToolStripButton As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Shared scratch table that most methods overwrite with their latest query, so read it
    ''' straight after the query that fills it.
    ''' </summary>
    Dim dt As DataTable

    ''' <summary>
    ''' Code of the earlier record linked to the loaded one, read from the view, and reset to 0 when
    ''' the entered code has no record.
    ''' </summary>
    Public code_sale_gabl As Integer

    ''' <summary>
    ''' Code of the loaded record, or 0 when TextBoxX1 names no stored record.
    ''' </summary>
    Public cod As Integer
    ''' <summary>
    ''' Name of the linked earlier record. DropDownClosed puts it back into the combo when the user
    ''' leaves the combo empty.
    ''' </summary>
    Dim name_sale_gabli As String
    ''' <summary>
    ''' Stops when the Delete button is disabled, when the code is empty (focus goes back to it) or
    ''' when delete_t_chek returns False. Both F5 and the toolbar come here, so the enabled check
    ''' also guards the shortcut.
    ''' </summary>
    Sub delete()

        If Me.deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If

        If Trim(TextBoxX1.Text) = "" Then
            TextBoxX1.Focus()
            Exit Sub
        End If
        If delete_t_chek() = False Then
            Exit Sub
        End If
    End Sub
    Private Sub edit()

        If Me.EditToolStripButton.Enabled = False Then
            Exit Sub
        End If

        ' Edit is refused whenever p_M_Mohasebe_Hogog has any row whose sal_jari equals the first
        ' four characters of the start date. For example, start "1402/01/01" checks sal_jari
        ' '1402'. Quotes in that text are doubled before use.
        dt = objDbfunctions.FunQry("select  sal_jari from  p_M_Mohasebe_Hogog where sal_jari ='" & Replace(Mid(Trim(TextBoxX3.Text), 1, 4), "'", "''") & "' and code_a='" & code_a & "' " & _
                        " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        If Trim(TextBoxX1.Text) = "" Then
            TextBoxX1.Focus()
            Exit Sub
        End If


        ' A code that is not stored in the current scope cannot be edited, so the form is reset
        ' instead.
        dt = objDbfunctions.FunQry("SELECT code FROM p_sal_mali where code ='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "' " & _
                        " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            reset()
            Exit Sub
        End If



        ' A record whose flag bit is already set is left alone.
        dt = objDbfunctions.FunQry("SELECT flag from p_sal_mali where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "' " & _
                          " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    and code_a='" & code_a & "' " & _
                          " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Exit Sub
            End If
        End If

        dt = objDbfunctions.FunQry("SELECT flag from p_sal_mali where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "' " & _
                                 " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " _
                         , ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If dt.Rows(0).Item(0) = True Then
                Exit Sub
            End If
        End If
        ' Clearing sabt and setting flag before the mode switch means a repeated edit() on the
        ' same record stops at the flag check above. The value FunQry returns is not used here.
        objDbfunctions.FunQry("update p_sal_mali set sabt='0',flag='1' where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "' " & _
                    " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        set_sabt_edit()
        TextBoxX2.Focus()
    End Sub
    ''' <summary>
    ''' Edit mode: the code box is locked, the name and date boxes and Save are enabled, and Edit
    ''' and New are disabled.
    ''' </summary>
    Private Sub set_sabt_edit()

        TextBoxX1.Enabled = False

        SaveToolStripButton.Enabled = True

        ' Only the record with the highest code in the scope can be deleted. With codes 1, 2 and
        ' 3, opening 3 enables Delete, while opening 2 disables it.
        If Val(TextBoxX1.Text) <> Val(objDbfunctions.FunQry("SELECT max(code) as [max] FROM p_sal_mali  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.Integer)) Then


            Me.deleteToolStripButton.Enabled = False
        Else

            Me.deleteToolStripButton.Enabled = True
        End If
        EditToolStripButton.Enabled = False

        NewToolStripButton.Enabled = False
        TextBoxX2.Enabled = True
        TextBoxX3.Enabled = True
        TextBoxX4.Enabled = True
        ' The link to the earlier record stays fixed while editing. set_sabt enables the combo
        ' only for a new record.
        ComboBox1.Enabled = False
    End Sub
    ''' <summary>
    ''' Chooses the mode from the stored sabt and flag bits of the record whose code is in
    ''' TextBoxX1.
    ''' </summary>
    Private Sub set_sabt()

        dt = objDbfunctions.FunQry("SELECT sabt,flag FROM p_sal_mali where code ='" & Val(TextBoxX1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            ' If either bit is set, the form is in browse mode: only the code box, Edit and New
            ' can be used.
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
                Exit Sub
            Else
                ' If both bits are clear, the record is stored but still open, so it goes straight
                ' into edit mode.
                set_sabt_edit()

            End If
        Else

            ' If no row is stored, the form is in new-record mode: everything can be used except
            ' Delete and Edit.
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
    ''' Fills the combo with candidate names. When the code is empty or non-numeric, Val gives 0 and
    ''' every name in the scope is listed. Otherwise only names whose code is below the entered one
    ''' are listed, so code 4 lists codes 1 to 3.
    ''' </summary>
    Private Sub add_combo_items()
        ComboBox1.Items.Clear()
        If Val(TextBoxX1.Text) = 0 Then
            dt = objDbfunctions.FunQry("SELECT name from p_sal_mali  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        Else
            dt = objDbfunctions.FunQry("SELECT name from p_sal_mali where code <'" & Val(TextBoxX1.Text) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        If dt.Rows.Count > 0 Then
            For i = 0 To dt.Rows.Count - 1
                ComboBox1.Items.Add(dt.Rows(i).Item(0).ToString)
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Runs on every change to TextBoxX1, including changes made by dg_select and
    ''' DataGridView1_Sorted. It always ends in set_sabt, so the mode matches the code now shown.
    ''' </summary>
    Private Sub TextBoxx1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxx1.TextChanged
        Dim dt_tem As New DataTable

        add_combo_items()
        dt_tem = objDbfunctions.FunQry("SELECT name, shoro, payan, code_sale_gabl, name_sale_gabl from p_sale_mali_show where code='" & Val(TextBoxX1.Text) & "' and code_a='" & code_a & "' " & _
                                " and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
        If dt_tem.Rows.Count > 0 Then
            TextBoxX2.Text = Trim(dt_tem.Rows(0).Item(0).ToString)
            TextBoxX3.Text = Trim(dt_tem.Rows(0).Item(1).ToString)
            TextBoxX4.Text = Trim(dt_tem.Rows(0).Item(2).ToString)

            ' Keeps the linked code and name so they can be restored later.
            code_sale_gabl = Val(dt_tem.Rows(0).Item(3).ToString)
            name_sale_gabli = Trim(dt_tem.Rows(0).Item(4).ToString)

            ' Refills the list and clears the selection, then sets the text so the linked name
            ' shows even if it is not among the items.
            add_combo_items()
            Me.ComboBox1.SelectedItem = Nothing
            ComboBox1.Text = Trim(dt_tem.Rows(0).Item(4).ToString)
            cod = Val(TextBoxX1.Text)
        Else
            cod = 0
            TextBoxX2.Clear()

            ' For a new code, the start date comes from the end date of the highest-coded record,
            ' using its first four characters plus 1 as the year. For example, end "1402/12/29"
            ' gives start "1403/01/01".
            dt_tem = objDbfunctions.FunQry("SELECT payan from p_sal_mali where code in (select max(code) as max from p_sal_mali  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt_tem.Rows.Count > 0 Then
                TextBoxX3.Text = Trim(Val(Mid((Trim(dt_tem.Rows(0).Item(0).ToString)), 1, 4)) + 1) & "/01/01"

                ' The end day is 30 when IsDate accepts tabdil's result for "year/12/30", and 29
                ' otherwise.
                If IsDate(tabdil(Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30")) Then
                    TextBoxX4.Text = Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30"
                Else
                    TextBoxX4.Text = Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/29"
                End If
            Else

                ' With no stored records, the start date is built from the default year sal_system
                ' and month mah_system in p_pishfarz.
                dt_tem = objDbfunctions.FunQry("SELECT  sal_system, mah_system from p_pishfarz  where code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
                If dt_tem.Rows.Count > 0 Then
                    ' Months below 10 are zero-padded, so year 1402 with month 7 gives
                    ' "1402/07/01", and the end date stays in 1402.
                    If Val(dt_tem.Rows(0).Item(1).ToString) < 10 Then
                        TextBoxX3.Text = Val(dt_tem.Rows(0).Item(0).ToString) & "/0" & Val(dt_tem.Rows(0).Item(1).ToString) & "/01"

                        If IsDate(tabdil(Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4))) & "/12/30")) Then
                            TextBoxX4.Text = Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4))) & "/12/30"
                        Else
                            TextBoxX4.Text = Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4))) & "/12/29"
                        End If
                    Else
                        ' From month 10 on, no padding is needed: month 11 gives "1402/11/01". The
                        ' end date then takes the following year, giving "1403/12/30" or
                        ' "1403/12/29".
                        TextBoxX3.Text = Val(dt_tem.Rows(0).Item(0).ToString) & "/" & Val(dt_tem.Rows(0).Item(1).ToString) & "/01"

                        If IsDate(tabdil(Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30")) Then
                            TextBoxX4.Text = Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/30"
                        Else
                            TextBoxX4.Text = Trim(Val(Mid(dt_tem.Rows(0).Item(0).ToString, 1, 4)) + 1) & "/12/29"
                        End If
                    End If
                Else
                    ' With no defaults stored either, both dates are left blank.
                    TextBoxX3.Text = ""
                    TextBoxX4.Text = ""
                End If
            End If
            code_sale_gabl = 0
            name_sale_gabli = ""
            Me.ComboBox1.SelectedItem = Nothing


            Dim dt1 As New DataTable

            ' The proposed link is the name of the record with the highest code below the entered
            ' one. It is shown as the combo text while the list is cleared, and the DropDown
            ' handler refills the list.
            dt1 = objDbfunctions.FunQry("SELECT name from p_sal_mali where code in (select  max(code)  from p_sal_mali " & _
                                        "   where code < " & Val(TextBoxX1.Text) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            Me.ComboBox1.Items.Clear()
            If dt1.Rows.Count > 0 Then
                Me.ComboBox1.Text = Trim(dt1.Rows(0).Item(0).ToString)
            End If
        End If
        set_sabt()

    End Sub
    ''' <summary>
    ''' Loads the grid's current row into the form, but only when the form is not in edit mode and a
    ''' row is selected.
    ''' </summary>
    Private Sub dg_select()
        If TextBoxX1.Enabled = False Then
            Exit Sub
        End If
        If DataGridView1.SelectedRows.Count < 1 Then
            Exit Sub
        End If

        ' Any exception is ignored and the form stays as it was, for example when there is no
        ' current row or the first cell is empty.
        Try

            dt = objDbfunctions.FunQry("select code from p_sal_mali where code = '" & Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count < 1 Then
                reset()
                Exit Sub
            End If


            ' Setting TextBoxX1 raises TextChanged, and that handler does the actual loading.
            Me.TextBoxX1.Text = Val(Me.DataGridView1.CurrentRow.Cells(0).Value.ToString)

            Me.DataGridView1.CurrentRow.Selected = True

        Catch ex As Exception
        End Try
    End Sub
    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' Moving through the grid with the keyboard loads rows the same way a click does.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        dg_select()
    End Sub
    Private Sub TextBoxx1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxx1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBoxX2.Focus()
        End If
    End Sub
    ''' <summary>
    ''' The name cannot be skipped: Enter or Down stays on the name box until it holds text.
    ''' </summary>
    Private Sub TextBoxx2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxx2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(TextBoxX2.Text) <> "" Then
                TextBoxX3.Focus()
            Else
                TextBoxX2.Focus()
            End If
        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub
    ''' <summary>
    ''' Closing is cancelled while TextBoxX1 is disabled, which set_sabt_edit does. The user must
    ''' leave edit mode first, and this also blocks Escape.
    ''' </summary>
    Private Sub Form_Estekhtam_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextBoxX1.Enabled = False Then
            e.Cancel = True
            Exit Sub
        Else
        End If
    End Sub
    ''' <summary>
    ''' Keyboard shortcuts that mirror the toolbar buttons.
    ''' </summary>
    Private Sub Form_Estekhtam_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        ' F10 is marked handled so it is not processed any further.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F2 Then
            ' F2 honours the New button's state, while F8 and F5 rely on the enabled checks inside
            ' edit and delete.
            If Me.NewToolStripButton.Enabled = False Then
                Exit Sub
            End If
            reset()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt()
        End If
        If e.KeyCode = Keys.F8 Then
            edit()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If
        If e.KeyCode = Keys.F12 Then
            entakhab()
        End If

    End Sub
    ''' <summary>
    ''' The form starts in the state reset produces, with alternating grid rows shaded.
    ''' </summary>
    Private Sub Form_Estekhtam_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        Me.DataGridView1.AlternatingRowsDefaultCellStyle = style
    End Sub
    ''' <summary>
    ''' Sorting clears the row selection. Unless the form is in edit mode, it also empties the code
    ''' box, whose TextChanged then proposes a new record. A missing current row is ignored.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            Me.DataGridView1.CurrentRow.Selected = False
            If Me.TextBoxX1.Enabled = False Then
                Exit Sub
            Else
                Me.TextBoxX1.Text = ""
            End If
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Clears the grid selection, ignoring the case where there is no current row, then puts focus
    ''' on the name box.
    ''' </summary>
    Private Sub Form_Shown(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Me.TextBoxX2.Focus()
    End Sub
    ''' <summary>
    ''' Refills the list on every open, so it matches the code entered at that moment.
    ''' </summary>
    Private Sub ComboBox1_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDown
        add_combo_items()
    End Sub
    ''' <summary>
    ''' If the combo is left empty after closing the list, the linked name is restored.
    ''' </summary>
    Private Sub ComboBox1_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.DropDownClosed
        If ComboBox1.Text = "" Then
            ComboBox1.Text = name_sale_gabli
        End If
    End Sub
    ''' <summary>
    ''' Enter or Left activates BindingNavigator1 and then selects its Save button, and Right goes
    ''' back to the end date box. Handled stops the combo from also acting on the key.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            Me.ActiveControl = BindingNavigator1
            Me.SaveToolStripButton.Select()
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX4.Focus()
        End If
    End Sub
End Class
