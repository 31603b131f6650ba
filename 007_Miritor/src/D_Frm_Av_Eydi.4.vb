' Drives a three-tab form (TabItem1, TabItem3, TabItem4) in which the toolbar buttons and the F2,
' F4, F8 and F5 keys all route through the reset_kol, sabt_kol, edit_kol and delete_kol
' dispatchers, which pick a handler by the selected tab. Tab switches are guarded in two stages:
' SelectedTabChanging refuses to leave a tab with unsaved state or a row that has disappeared from
' the database, and SelectedTabChanged refuses to enter a later tab until a record is chosen, then
' writes the record's flag column and resets the new tab. The shared allow_tabChenge field lets
' code move between tabs past the SelectedTabChanged guards. Closing the form repeats the
' unsaved-data checks and clears the flag again.
Imports System.Windows.Forms.Keys

Partial Public Class D_Frm_Av_Eydi
    Inherits System.Windows.Forms.Form

#Region "estekhdam div"


    ''' <summary>
    ''' With Save enabled this saves through sabt_Eydi and clears the TextBox3/ComboBox3 inputs only
    ''' when that save reports success. Otherwise it requires a selected row in DataGridView2 and
    ''' then moves on to TabItem3.
    ''' </summary>
    Private Sub sabt_jozi_1()
        Dim flag As Boolean
        If (SaveToolStripButton.Enabled = True) Then
            flag = sabt_Eydi()
            If flag = True Then
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
            End If
        Else
            Dim e As Boolean
            ' With no selected row the user gets an error, the inputs are cleared and focus
            ' returns to the grid so a row can be picked.
            e = (DataGridView2.SelectedRows.Count = 0)
            If e Then
                Pmsgbox.ShowMessage(1, "لطفا عیدی را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing

                ActiveControl = DataGridView2

                Exit Sub
            End If

            ' Raising allow_tabChenge for just this assignment makes both guard branches in
            ' TabControl2_SelectedTabChanged false, so the switch is not bounced back to TabItem1;
            ' SelectedTabChanging still runs and can cancel it.
            allow_tabChenge = True
            TabControl2.SelectedTab = TabItem3
            allow_tabChenge = False

        End If
    End Sub

    ''' <summary>
    ''' Prepares TabItem3: only Edit stays enabled, and New and Delete are hidden because this tab
    ''' has no new or delete action. Clearing TextBoxX4 raises its TextChanged handler, which
    ''' empties the s2 filter and refreshes the grid before dg_show_estekhdam runs again here.
    ''' </summary>
    Private Sub reset_estekhdam()
        TextBoxX4.Clear()
        ' TextBoxX6 carries the record name for the TabItem3 checks in FormClosing, and is later
        ' copied to TextBoxX9 for TabItem4.
        TextBoxX6.Text = Trim(TextBox2.Text)
        dg_show_estekhdam()
        SaveToolStripButton.Enabled = False
        editToolStripButton.Enabled = True
        deleteToolStripButton.Enabled = False
        NewToolStripButton.Visible = False
        deleteToolStripButton.Visible = False

        ' When set_narmafzar.NoeMali is 0, Save and Edit are hidden as well, leaving the tab
        ' read-only.
        If set_narmafzar.NoeMali = 0 Then
            SaveToolStripButton.Visible = False
            editToolStripButton.Visible = False
        End If
        ' Selecting the first row fills TextboxX_fensaroAll2, which TabControl2_SelectedTabChanged
        ' requires before TabItem4 can be entered; on an empty grid the exception is swallowed and
        ' the textbox keeps its previous text.
        Try
            DataGridView3.Rows(0).Selected = True
            ActiveControl = DataGridView3

            TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString())
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds the filter fragment in the shared s2 field, doubling single quotes so the text stays
    ''' inside the literal: typing a'b gives " and  " plus toPersianSQL applied to "noe_estekhdam
    ''' like N'%a''b%'". Empty or blank text clears the filter.
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) <> "" Then
            s2 = " and  " & ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s2 = ""
        End If
        dg_show_estekhdam()
    End Sub
#End Region


    ''' <summary>
    ''' Runs the checks only when TextBox2.Tag holds a chosen record; with an empty Tag the form
    ''' closes without checks or a flag update.
    ''' </summary>
    Private Sub Form_Av_Marefi_Eydi_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Trim(TextBox2.Tag) <> "" Then
            Select Case TabControl2.SelectedTab.Name
                Case "TabItem1"
                    ' Unsaved data on TabItem1 cancels the close.
                    If SaveToolStripButton.Enabled = True And Trim(TextBox2.Tag) <> "" Then

                        Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        e.Cancel = True
                        Exit Sub
                    End If

                    ' If the record is not in p_av_moarefi_Eydi the form closes at once, and this
                    ' Exit Sub also skips the flag reset at the end.
                    dt = objDbfunctions.FunQry("select name_Eydi from p_av_moarefi_Eydi where name_Eydi = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Exit Sub
                    End If

                    dt = objDbfunctions.FunQry("select name_Eydi from p_av_Eydi_khososiat where name_Eydi = N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    ' With no p_av_Eydi_khososiat rows the user is asked to confirm; answering No
                    ' cancels the close and moves to TabItem3.
                    If dt.Rows.Count < 1 Then
                        Dim e2 As Boolean
                        e2 = Pmsgbox.ShowMessage(1, "برای عیدی فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No
                        If e2 Then
                            e.Cancel = True
                            TabControl2.SelectedTab = TabItem3
                            Exit Sub
                        End If
                    Else

                    End If

                Case "TabItem3"


                    ' On TabItem3 an enabled Save button marks edits that have not been confirmed.
                    If SaveToolStripButton.Enabled Then

                        Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        e.Cancel = True
                        Exit Sub
                    End If

                    ' Uses the name that reset_estekhdam copied into TextBoxX6 rather than
                    ' TextBox2.Tag.
                    dt = objDbfunctions.FunQry("select name_Eydi from p_av_Eydi_khososiat where name_Eydi = N'" & Replace(Trim(TextBoxX6.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Dim e2 As Boolean
                        e2 = Pmsgbox.ShowMessage(1, "برای عیدی فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No
                        If e2 Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else

                    End If

                Case "TabItem4"
                    ' A disabled TextboxX_fensaroAll1 marks an edit in progress on TabItem4, as in
                    ' SelectedTabChanging.
                    If Not TextboxX_fensaroAll1.Enabled Then

                        Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                        e.Cancel = True
                        Exit Sub
                    End If
                    ' Uses TextBoxX9, which is filled when TabItem3 is left.
                    dt = objDbfunctions.FunQry("select name_Eydi from p_av_Eydi_khososiat where name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "'  ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Dim e2 As Boolean
                        e2 = Pmsgbox.ShowMessage(1, "برای عیدی فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No
                        If e2 Then
                            e.Cancel = True
                            Exit Sub
                        End If
                    Else

                    End If

            End Select

            ' TabItem1 is skipped because switching to it in TabControl2_SelectedTabChanged
            ' already writes flag '0'; here only rows with sabt = '1' are reset.
            If TabControl2.SelectedTab.Name <> "TabItem1" Then

                objDbfunctions.FunQry("update p_av_moarefi_Eydi set flag='0' where name_Eydi =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "' and sabt = '1'", ClsFunction.DataType.DataTable)
            End If

        End If
    End Sub

    Private Sub Form_Av_Marefi_Eydi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes through Me.Close, so the FormClosing checks still apply.
        If e.KeyCode = Keys.Escape Then
            e.Handled = True

            Me.Close()
            Exit Sub
        End If



        ' Typing is suppressed in ComboBox3_KeyPress, so Delete and Backspace are the only
        ' keyboard way to clear its selection.
        If ComboBox3.Focused And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            ComboBox3.SelectedItem = Nothing
        End If

        ' F10 is marked handled and otherwise does nothing.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If

        ' Each shortcut acts only while its toolbar button is visible, so hiding a button also
        ' disables its key; only F2 additionally checks that the button is enabled.
        If e.KeyCode = Keys.F2 And NewToolStripButton.Visible Then
            If Not NewToolStripButton.Enabled Then Exit Sub
            reset_kol()
        End If

        If e.KeyCode = Keys.F4 And SaveToolStripButton.Visible Then
            sabt_kol()
        End If

        If e.KeyCode = Keys.F8 And editToolStripButton.Visible Then
            edit_kol()
        End If

        If e.KeyCode = Keys.F5 And deleteToolStripButton.Visible Then
            delete_kol()
        End If

    End Sub

    ''' <summary>
    ''' There is no TabItem3 branch; deleting on that tab does nothing.
    ''' </summary>
    Private Sub delete_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            delete_Eydi()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            delete_khososiat()
        End If
    End Sub

    Private Sub reset_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            reset_Eydi()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            reset_estekhdam()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            reset_khososiat()
        End If
    End Sub

    ''' <summary>
    ''' Saving on TabItem3 writes nothing to the database here: after confirmation it only ends edit
    ''' mode by restoring full-row selection and swapping Save and Edit enablement.
    ''' </summary>
    Private Sub sabt_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            sabt_Eydi()

        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            sabt_khososiat()


        ElseIf TabControl2.SelectedTab Is TabItem3 Then

            If SaveToolStripButton.Enabled = False Then Exit Sub

            Dim e As Boolean
            ' The comparison is True when the user answers No, which cancels.
            e = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No
            If e Then Exit Sub

            Try
                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Catch ex As Exception
            End Try

            editToolStripButton.Enabled = True
            SaveToolStripButton.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Editing on TabItem3 switches DataGridView3 to cell selection with column 2 of the first row
    ''' current, and enabling Save marks unsaved state that blocks tab changes and closing until
    ''' sabt_kol runs.
    ''' </summary>
    Private Sub edit_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            edit_Eydi()

        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            edit_khososiat()

        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            If editToolStripButton.Enabled = False Then Exit Sub

            Dim e As Boolean
            e = Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No
            If e Then Exit Sub

            Try
                ActiveControl = DataGridView3
                DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect

                DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(2)

            Catch ex As Exception

            End Try

            editToolStripButton.Enabled = False
            SaveToolStripButton.Enabled = True

        End If
    End Sub

    Private Sub SaveToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub

    Private Sub editToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles editToolStripButton.Click
        edit_kol()
    End Sub

    Private Sub deleteToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()
    End Sub

    Private Sub NewToolStripButton_Click(sender As System.Object, e As System.EventArgs) Handles NewToolStripButton.Click
        reset_kol()
    End Sub

    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged

        ' Skipped while the form is hidden, which covers the tab selection made in the Load
        ' handler.
        If Me.Visible = False Then Exit Sub

        ' Entering any tab other than TabItem1 with no record in TextBox2.Tag bounces back to
        ' TabItem1.
        If (allow_tabChenge = False And TabControl2.SelectedTab.Name <> "TabItem1" And TabControl2.SelectedTab.Name <> Nothing And Trim(TextBox2.Tag) = "") Then
            TabControl2.SelectedTab = TabItem1

            Pmsgbox.ShowMessage(1, "لطفا عیدی را انتخاب نمائید", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf (allow_tabChenge = False And TabControl2.SelectedTab.Name = "TabItem4" And Trim(TextboxX_fensaroAll2.Text) = "") Then
            TabControl2.SelectedTab = TabItem3
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' The flag column is '0' while the record is on TabItem1 and '1' on the later tabs;
            ' SelectedTabChanging reads it to refuse a record that is open elsewhere.
            If TabControl2.SelectedTab Is TabItem1 Then
                objDbfunctions.FunQry("update p_av_moarefi_Eydi set flag='0' where name_Eydi =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
            Else
                objDbfunctions.FunQry("update p_av_moarefi_Eydi set flag='1' where name_Eydi =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
            End If
            ' Exceptions from the tab reset are swallowed so the switch itself still completes.
            Try
                reset_kol()
            Catch ex As Exception
            End Try


        End If
    End Sub

    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        ' SelectedTab is still the tab being left, so each case checks the state of the old tab
        ' before the change happens.
        Select Case TabControl2.SelectedTab.Name

            Case "TabItem1"

                dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_Eydi where name_Eydi =N'" & Replace(Trim(TextBox2.Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
                ' With TextBox2 disabled, meaning an existing record is loaded, a missing row
                ' means it was deleted elsewhere: the tab is reset and the switch cancelled.
                If dt.Rows.Count < 1 And (Not TextBox2.Enabled) Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    reset_Eydi()
                    e.Cancel = True
                    Exit Sub
                End If


                ' A flag value equal to True means another user has the record open on a later
                ' tab.
                If dt.Rows.Count > 0 And (Not TextBox2.Enabled) Then
                    Dim baz_shode As Boolean
                    baz_shode = dt.Rows(0).Item(0) = True
                    If baz_shode Then

                        Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        e.Cancel = True
                        Exit Sub
                    End If
                End If

                Dim e2 As Boolean
                ' Unsaved data on TabItem1 blocks the switch only when a record is chosen.
                e2 = SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> ""
                If e2 Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    e.Cancel = True
                    Exit Sub
                End If


            Case "TabItem3"

                If SaveToolStripButton.Enabled And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

                    e.Cancel = True
                    Exit Sub
                End If


                Try
                    ' Confirms the current DataGridView3 row's code still exists in p_estekhdam;
                    ' Val turns non-numeric text into 0. With no current row the exception is
                    ' swallowed and the switch continues.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_estekhdam()
                        e.Cancel = True
                        Exit Sub
                    End If
                Catch ex As Exception

                End Try

                Try
                    ' Takes column 1 only when the current row is actually selected, so a
                    ' deselected grid leaves the previous value.
                    If DataGridView3.CurrentRow.Selected = True Then
                        TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString())
                    End If

                    ' Hands the record name on to TextBoxX9 for the TabItem4 queries; on any
                    ' failure TextboxX_fensaroAll2 is cleared, which makes SelectedTabChanged send
                    ' TabItem4 back to TabItem3.
                    TextBoxX9.Text = Trim(TextBoxX6.Text)

                Catch ex As Exception
                    TextboxX_fensaroAll2.Clear()
                End Try


            Case "TabItem4"

                ' On TabItem4 a disabled TextboxX_fensaroAll1 marks an edit in progress, which
                ' blocks leaving the tab.
                If Not TextboxX_fensaroAll1.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", Windows.Forms.MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                Else
                End If
        End Select


    End Sub


    Private Sub Form_Av_Marefi_Eydi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form is not yet visible here, so SelectedTabChanged returns early and reset_Eydi has
        ' to be called directly.
        TabControl2.SelectedTab = TabItem1
        reset_Eydi()

        ' A single style object is shared as the alternating-row style of all three grids.
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = altRowStyle
        DataGridView3.AlternatingRowsDefaultCellStyle = altRowStyle
        DataGridView4.AlternatingRowsDefaultCellStyle = altRowStyle

    End Sub

    Private Sub Form_Av_Marefi_Eydi_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Try
            ' Clearing the initial selection leaves no record looking chosen when the form opens;
            ' the Try covers an empty grid.
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

        TextBox2.Focus()

    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabt_jozi_2()
    End Sub

    ''' <summary>
    ''' After sorting, the selection is cleared and TabItem1 is reset unless unsaved edits are
    ''' pending.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

        Try
            If SaveToolStripButton.Enabled = True Then Exit Sub
            reset_Eydi()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView3_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        ' Sorting moves rows, so the chosen name is cleared and TabItem4 stays closed until a row
        ' is picked again.
        Try
            DataGridView3.CurrentRow.Selected = False
            TextboxX_fensaroAll2.Text = ""
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        ' Opening the list clears TextBox3.
        TextBox3.Clear()
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then


            ' The first Enter only closes an open list; a second Enter moves focus to
            ' DataGridView2 and selects its first row.
            If ComboBox3.DroppedDown = True Then
                ComboBox3.DroppedDown = False

                Exit Sub
            End If
            Try
                DataGridView2.CurrentCell = Nothing
            Catch ex As Exception
            End Try

            ActiveControl = DataGridView2

            Try
                DataGridView2.CurrentCell = DataGridView2.Rows.Item(0).Cells(0)
                DataGridView2.Rows(0).Selected = True
            Catch ex As Exception
            End Try


        End If

        ' Right arrow moves focus to TextBox3 and is consumed so the combo does not act on it.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBox3.Focus()
        End If
    End Sub

    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress

        ' Replaces every typed character with the null character, so ComboBox3 takes no typed
        ' text.
        e.KeyChar = Nothing
    End Sub

    ''' <summary>
    ''' Returns the next code_makhfi for the record in TextBoxX9 and the current DataGridView3 row's
    ''' code, for example 42 when the highest stored value is 41. With no matching rows MAX returns
    ''' NULL, Val of its empty text is 0 and the result is 1. With no current row the exception
    ''' reaches the caller.
    ''' </summary>
    Private Function max_code_makhfi_khososiat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_Eydi_khososiat where name_Eydi = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'", ClsFunction.DataType.DataTable)

        If dt.Rows.Count > 0 Then
            max_code_makhfi_khososiat = Val((dt.Rows(0).Item(0).ToString)) + 1
        Else
            max_code_makhfi_khososiat = 1
        End If

        ' Values past 999999999 come back as 0.
        If max_code_makhfi_khososiat > 999999999 Then
            max_code_makhfi_khososiat = 0
        End If
    End Function

End Class
