' Drives a tabbed editing form. The toolbar buttons send save, edit, delete and new to per-tab
' routines, picked by TabControl2's current tab. The tab events act as guards: SelectedTabChanging
' checks the tab being left and blocks the move while edits are unsaved or while the record in
' p_av_moarefi_Sanavat is missing or flagged. SelectedTabChanged then sets that flag to 1 when
' leaving TabItem1 and to 0 on returning. The Save and Edit buttons' Enabled state is the
' edit-mode flag that every handler reads, and allow_tabChenge lets code switch tabs past the
' guards.
Imports System.Data.SqlClient
Imports chekad.modPublic
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports fensaro
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports Janus.Data

Partial Public Class D_Frm_Av_Sanavat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Save entry point. TabItem1 and TabItem4 have their own routines; TabItem3 only leaves grid
    ''' edit mode after a Yes confirmation.
    ''' </summary>
    Private Sub sabt_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            sabt_Sanavat()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            sabt_khososiat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            If Not SaveToolStripButton.Enabled Then Exit Sub
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            ' Back to whole-row selection; errors here are ignored so the button states below are
            ' still swapped.
            Try : DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect : Catch ex As Exception : End Try
            ' Edit enabled and Save disabled marks "not editing" for every other handler that
            ' tests SaveToolStripButton.Enabled.
            EditToolStripButton.Enabled = True : SaveToolStripButton.Enabled = False
        End If
    End Sub
    ''' <summary>
    ''' Edit entry point, the mirror of sabt_kol: on TabItem3 it puts DataGridView3 into per-cell
    ''' editing after a Yes confirmation.
    ''' </summary>
    Private Sub edit_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            edit_Sanavat()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            edit_khososiat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            If Not EditToolStripButton.Enabled Then Exit Sub
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
            ' Switching to CellSelect and putting the current cell on column 2 of the first row
            ' lets cells be edited in place; an empty grid throws at Rows(0), which is swallowed.
            Try : Me.ActiveControl = DataGridView3 : DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect : DataGridView3.CurrentCell = DataGridView3.Rows(0).Cells(2) : Catch ex As Exception : End Try
            ' Save enabled now means unsaved edits, so the tab guards and sorting will refuse to
            ' reset.
            EditToolStripButton.Enabled = False : SaveToolStripButton.Enabled = True
        End If
    End Sub
#Region "Toolstrip"
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        edit_kol()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_kol()
    End Sub
#End Region
#Region " TabControl "
    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        ' During Load the form is not yet visible, so selecting TabItem1 there skips the guards
        ' and the database update below.
        If Not Me.Visible Then Exit Sub
        ' Any tab other than TabItem1 needs a record chosen in TextBox2 (held in its Tag);
        ' otherwise the user is sent back to TabItem1.
        If allow_tabChenge = False And TabControl2.SelectedTab.Name <> "TabItem1" And TabControl2.SelectedTab.Name <> Nothing And Trim(CType(TextBox2, Control).Tag) = "" Then
            TabControl2.SelectedTab = TabItem1 : Pmsgbox.ShowMessage(1, "لطفا سنوات را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ElseIf (allow_tabChenge = False And TabControl2.SelectedTab.Name = "TabItem4" And Trim(TextboxX_chekadAll2.Text) = "") Then
            TabControl2.SelectedTab = TabItem3 : Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            ' The flag is set to '1' while the chosen record is worked on in later tabs and back
            ' to '0' on TabItem1. SelectedTabChanging reads it to detect that another session has
            ' the record open.
            If TabControl2.SelectedTab Is TabItem1 Then
                objDbfunctions.FunQry("update p_av_moarefi_Sanavat set flag='0' where name_Sanavat =N'" & Replace(Trim(CType(TextBox2, Control).Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
            Else
                objDbfunctions.FunQry("update p_av_moarefi_Sanavat set flag='1' where name_Sanavat =N'" & Replace(Trim(CType(TextBox2, Control).Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
            End If
            ' Every accepted tab change resets the tab controls; a failure there is ignored so the
            ' flag update still stands.
            Try : reset_kol() : Catch ex As Exception : End Try
        End If
    End Sub
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        ' In the Changing event SelectedTab is still the tab being left, so each case validates
        ' leaving that tab.
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_Sanavat where name_Sanavat =N'" & Replace(Trim(CType(TextBox2, Control).Tag), "'", "''") & "'", ClsFunction.DataType.DataTable)
                ' A disabled TextBox2 means an existing record is loaded. If its row is now gone,
                ' the form resets and the move is cancelled.
                If dt.Rows.Count < 1 And CType(TextBox2, Control).Enabled = False Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_Sanavat() : e.Cancel = True : Exit Sub
                End If
                If dt.Rows.Count > 0 And CType(TextBox2, Control).Enabled = False Then
                    ' A true flag means the record is already marked open, so leaving TabItem1 is
                    ' refused.
                    If dt.Rows(0)(0) = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True : Exit Sub
                End If
                ' An enabled Save button with a record chosen means unsaved edits, so the user
                ' must save first.
                If SaveToolStripButton.Enabled And Trim(CType(TextBox2, Control).Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                Else
                End If
            Case "TabItem3"
                If SaveToolStripButton.Enabled And Trim(CType(TextBox2, Control).Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True : Exit Sub
                End If
                Try
                    ' Confirms that the p_estekhdam row under the grid's current row still exists.
                    ' With no current row the exception skips the check.
                    dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        reset_estekhdam() : e.Cancel = True : Exit Sub
                    End If
                Catch ex As Exception
                End Try
                Try
                    ' Copies the selected row's column 1 into TextboxX_chekadAll2 and TextBoxX6
                    ' into TextBoxX9. TextBoxX9 is the filter that dg_show_khososiat and
                    ' max_code_makhfi_khososiat use on TabItem4.
                    If DataGridView3.CurrentRow.Selected Then TextboxX_chekadAll2.Text = Trim(CType(DataGridView3.CurrentRow.Cells(1).Value.ToString, String))
                    TextBoxX9.Text = Trim(TextBoxX6.Text)
                Catch ex As Exception : TextboxX_chekadAll2.Clear() : End Try
            Case "TabItem4"
                ' A disabled TextboxX_chekadAll1 means the TabItem4 entry is in an unsaved state,
                ' so leaving is blocked.
                If Not TextboxX_chekadAll1.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True : Exit Sub
                Else
                End If
        End Select
    End Sub
#End Region
    Private Sub Form_Av_Marefi_Sanavat_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TabControl2.SelectedTab = TabItem1
        ' One shared style gives the three grids a light alternating row colour.
        reset_Sanavat() : Dim sty As New DataGridViewCellStyle : sty.BackColor = Color.WhiteSmoke
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = sty
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = sty
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = sty
    End Sub
    Private Sub Form_Av_Marefi_Sanavat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Leaves the grid with no highlighted row so nothing looks chosen until the user picks a
        ' record.
        Try : DataGridView2.CurrentRow.Selected = False : Catch ex As Exception : End Try
        TextBox2.Focus()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Close()
    End Sub


    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabt_jozi_2()
    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView2.Sorted
        Try : DataGridView2.CurrentRow.Selected = False : Catch ex As Exception : End Try

        ' While editing (Save enabled) sorting keeps the form state; otherwise the TabItem1 fields
        ' are reset, since the old current row no longer matches.
        Try : If SaveToolStripButton.Enabled = True Then Exit Sub
            reset_Sanavat() : Catch ex As Exception : End Try

    End Sub
    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub
    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As EventArgs) Handles DataGridView3.Sorted
        ' After a sort the previous pick no longer matches the current row, so both the selection
        ' and TextboxX_chekadAll2 are cleared.
        Try : DataGridView3.CurrentRow.Selected = False : TextboxX_chekadAll2.Text = "" : Catch ex As Exception : End Try
    End Sub

    ''' <summary>
    ''' Opening the list clears TextBox3.
    ''' </summary>
    Private Sub ComboBox3_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.DropDown
        TextBox3.Clear()
    End Sub
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        ' The first Enter only closes an open drop-down. A second Enter moves focus to
        ' DataGridView2 and selects its first row.
        If e.KeyCode = Keys.Enter Then
            If ComboBox3.DroppedDown = True Then ComboBox3.DroppedDown = False : Exit Sub
            Try : DataGridView2.CurrentCell = Nothing : Catch ex As Exception : End Try
            Me.ActiveControl = DataGridView2
            Try : DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0) : DataGridView2.Rows(0).Selected = True : Catch ex As Exception : End Try
        End If
        If e.KeyCode = Keys.Right Then e.Handled = True : TextBox3.Focus()
    End Sub
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress
        ' Replacing every typed character with ChrW(0) discards it, so the combo's value can only
        ' be chosen from its list.
        e.KeyChar = Microsoft.VisualBasic.ChrW(0)
    End Sub

#Region "khososiat"
    ''' <summary>
    ''' Returns the next code_makhfi for the current TextBoxX9 value and the current DataGridView3
    ''' row. MAX over no matching rows gives one NULL row, which Val turns into 0, so the first code
    ''' is 1; an existing max of 41 gives 42.
    ''' </summary>
    Private Function max_code_makhfi_khososiat() As Integer
        dt = objDbfunctions.FunQry("SELECT max(code_makhfi) as [max] FROM p_av_Sanavat_khososiat where name_Sanavat = N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            max_code_makhfi_khososiat = Val(dt.Rows(0)(0).ToString) + 1
        Else
            max_code_makhfi_khososiat = 1
        End If
        ' Codes above 999999999 come back as 0.
        If max_code_makhfi_khososiat > 999999999 Then max_code_makhfi_khososiat = 0
    End Function

    Private Sub dg_show_khososiat()
        ' Clearing the grid first means an early exit below leaves it empty rather than showing
        ' another record's rows.
        Try : DataGridView4.DataSource = Nothing : Catch ex As Exception : Exit Sub : End Try
        If Trim(TextBoxX9.Text) = "" Or Trim(TextboxX_chekadAll2.Text) = "" Then Exit Sub
        dt = objDbfunctions.FunQry("SELECT sale_sodor, mahe_sodor, roozhaye_sal,zakhire_har_sal,geyre_faal, tasire_kabise,code_makhfi from p_av_Sanavat_khososiat where name_Sanavat=N'" & Replace(Trim(TextBoxX9.Text), "'", "''") & "' and code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString) & "' order by sale_sodor , mahe_sodor ", ClsFunction.DataType.DataTable)
        ' Columns are bound by index, so the designer column order must match these positions.
        ' Column 1 is left unbound and filled by hand below.
        DataGridView4.AutoGenerateColumns = False
        DataGridView4.DataSource = dt
        DataGridView4.Columns(0).DataPropertyName = "sale_sodor"
        DataGridView4.Columns(2).DataPropertyName = "roozhaye_sal"
        DataGridView4.Columns(3).DataPropertyName = "zakhire_har_sal"
        DataGridView4.Columns(4).DataPropertyName = "geyre_faal"
        DataGridView4.Columns(5).DataPropertyName = "tasire_kabise"
        DataGridView4.Columns(6).DataPropertyName = "code_makhfi"
        Dim i As Integer
        ' Column 1 shows the month name from set_name_mah for each row's mahe_sodor. This relies
        ' on grid row i matching dt row i, which holds right after binding, before any sort.
        For i = 0 To DataGridView4.Rows.Count - 1
            DataGridView4.Rows(i).Cells(1).Value = Trim(set_name_mah(Val(dt.Rows(i)(1).ToString)).ToString)
        Next
        Try : DataGridView4.CurrentRow.Selected = False : Catch ex As Exception : End Try
    End Sub
    ''' <summary>
    ''' Finishes any pending grid edit, then opens TabItem4 for the chosen DataGridView3 row.
    ''' </summary>
    Private Sub sabt_jozi_2()
        ' With Save enabled the grid is still in cell-edit mode. A Yes restores whole-row
        ' selection and reselects the current row, so SelectedRows below is not empty; a No exits.
        If SaveToolStripButton.Enabled = True Then
            Try
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
                DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView3.CurrentRow.Selected = True
            Catch ex As Exception : End Try
            EditToolStripButton.Enabled = True : SaveToolStripButton.Enabled = False
        End If
        ' TabItem4 needs exactly the row picked in DataGridView3; without one, focus goes back to
        ' the grid.
        If DataGridView3.SelectedRows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBoxX4.Clear()
            Me.ActiveControl = DataGridView3
            Exit Sub
        End If
        ' allow_tabChenge is raised only around the assignment, because SelectedTabChanged runs
        ' synchronously inside it and would otherwise apply its guards.
        allow_tabChenge = True
        TabControl2.SelectedTab = TabItem4
        allow_tabChenge = False
        reset_khososiat()

    End Sub
    ''' <summary>
    ''' Prepares TabItem4 for a new entry: all four toolbar buttons shown, the input cleared and the
    ''' grid reloaded for the current filter.
    ''' </summary>
    Private Sub reset_khososiat()
        NewToolStripButton.Visible = True
        SaveToolStripButton.Visible = True
        EditToolStripButton.Visible = True
        deleteToolStripButton.Visible = True
        ' Setting a space before Clear changes the text twice, so TextChanged handlers run even if
        ' the box was already empty.
        TextboxX_chekadAll1.Text = " "
        TextboxX_chekadAll1.Clear()
        dg_show_khososiat()
        TextBoxX10.Focus()
        Try : DataGridView4.CurrentRow.Selected = False : Catch ex As Exception : End Try

    End Sub


#End Region

End Class
