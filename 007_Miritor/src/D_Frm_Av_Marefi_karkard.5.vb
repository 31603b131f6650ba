' Lets the user define a karkard and, through three tabs of TabControl2, pick an employment type
' for it and edit its khososiat. Toolbar buttons and function keys go to dispatchers that choose
' an action by the selected tab: TabItem1 for the karkard, TabItem3 for the employment type and
' TabItem4 for the khososiat. SelectedTabChanging checks the tab being left, and
' SelectedTabChanged keeps the user out of tabs whose selection is missing, sets the flag column
' of p_av_karkard and resets the new tab. Every query is limited by the shared fields code_a,
' code_sh, code_b, code_da and code_dy, plus the karkard name held in TextBox2.Tag or TextBoxX6.
' The field allow_tabChenge lets code switch tabs past the guards, and the field s2 carries an
' extra filter built from the search box TextBoxX4.
Partial Public Class D_Frm_Av_Marefi_karkard
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Binds DataGridView3 to the employment types for the karkard named in TextBoxX6. The union
    ''' returns the types already linked in p_karkard_estekhdam_show, then every p_estekhdam type
    ''' not yet linked, both narrowed by s2 and ordered by code. Each row then gets its own query
    ''' against p_av_karkard_khososiat, so a grid of n rows costs n+1 queries.
    ''' </summary>
    Sub dg_show_estekhdam()
        Try
            ' If clearing the binding throws, the method returns and leaves the grid as it was.
            Me.DataGridView3.DataSource = Nothing
        Catch ex As Exception
            Exit Sub
        End Try
        ' With an empty name the grid stays unbound and nothing is queried.
        If Trim(TextBoxX6.Text) = "" Then
            Exit Sub
        Else
            ' Single quotes in the name are doubled so that it fits inside the N'...' literals.
            ' The same filter s2 is appended after both halves of the union.
            dt = objDbfunctions.FunQry("SELECT code_estekhdam,noe_estekhdam from p_karkard_estekhdam_show where name_karkard=N'" & Replace(Trim(TextBoxX6.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   " & s2 & "  union  select code_estekhdam,noe_estekhdam  from p_estekhdam  where code_estekhdam not in(SELECT code_estekhdam from p_karkard_estekhdam_show where name_karkard=N'" & Replace(Trim(TextBoxX6.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  )   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  " & s2 & " order by code_estekhdam ", ClsFunction.DataType.DataTable)
            ' Turning off AutoGenerateColumns keeps the designer columns, which are mapped by
            ' index, so the grid needs at least four columns for this method.
            DataGridView3.AutoGenerateColumns = False
            DataGridView3.DataSource = dt
            DataGridView3.Columns(0).DataPropertyName = "code_estekhdam"
            DataGridView3.Columns(1).DataPropertyName = "noe_estekhdam"
            ' Removes the automatic selection of the first row and empties TextboxX_fensaroAll2,
            ' so no type counts as chosen and the TabItem4 guard in SelectedTabChanged stays shut.
            ' On an empty grid CurrentRow is Nothing, the catch skips this, and the text is left
            ' as it was.
            Try
                DataGridView3.CurrentRow.Selected = False
                TextboxX_fensaroAll2.Text = ""
            Catch
            End Try

            If DataGridView3.Rows.Count > 0 Then
                For i As Integer = 0 To DataGridView3.Rows.Count - 1
                    ' Val turns the code cell into a number, for example "12" gives 12. Assigning
                    ' the result to the shared dt does not rebind the grid, which keeps the table
                    ' bound above.
                    dt = objDbfunctions.FunQry("SELECT sale_sodor from p_av_karkard_khososiat where name_karkard=N'" & Replace(Trim(TextBoxX6.Text), "'", "''") & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and code_estekhdam = '" & Val(DataGridView3.Rows(i).Cells(0).Value.ToString()) & "'", ClsFunction.DataType.DataTable)
                    ' Column 2 is only ever set to True; rows with no khososiat keep whatever
                    ' value they had.
                    If dt.Rows.Count > 0 Then DataGridView3.Rows(i).Cells(2).Value = True
                    DataGridView3.Rows(i).Cells(3).Value = False
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' If Save is enabled, the karkard is unsaved, so it is saved and TextBox3 is cleared only when
    ''' sabt_karkard reports success. Otherwise a row in DataGridView2 must be selected. The three
    ''' fixed names tested below end the method, and any other name moves the form to TabItem3.
    ''' </summary>
    Private Sub sabt_jozi_1()
        If SaveToolStripButton.Enabled Then
            Dim flag As Boolean
            flag = sabt_karkard()

            If flag Then
                TextBox3.Clear()
            End If
        Else
            If Me.DataGridView2.SelectedRows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا کارکرد را انتخاب نمائید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBox3.Clear()
                ActiveControl = DataGridView2
                Exit Sub
            End If
            If Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()) = "مسافت" Or Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()) = "مدت ماموریت بدون بیتوته" Or Trim(DataGridView2.CurrentRow.Cells(0).Value.ToString()) = "مدت ماموریت با بیتوته" Then Exit Sub
            ' The flag is raised only around the assignment, so the guards in SelectedTabChanged
            ' let this switch through and still stop the user's own clicks afterwards.
            allow_tabChenge = True
            Me.TabControl2.SelectedTab = TabItem3
            allow_tabChenge = False
        End If

    End Sub


    ''' <summary>
    ''' Clearing TextBoxX4 while it holds text fires TextChanged, which sets s2 to "" and reloads
    ''' the grid. The toolbar buttons are hidden because TabItem3 has no save, edit, delete or new
    ''' action in the dispatchers.
    ''' </summary>
    Private Sub reset_estekhdam()
        Me.TextBoxX4.Clear()
        ' TextBoxX6 has to be set before dg_show_estekhdam runs, because that method reads the
        ' karkard name from it.
        TextBoxX6.Text = Trim(TextBox2.Text)
        dg_show_estekhdam()
        SaveToolStripButton.Visible = False
        editToolStripButton.Visible = False
        deleteToolStripButton.Visible = False
        NewToolStripButton.Visible = False
        ' Selects the first row and makes its type the chosen one. On an empty grid the catch
        ' leaves TextboxX_fensaroAll2 unchanged.
        Try
            DataGridView3.Rows(0).Selected = True
            ActiveControl = DataGridView3
            TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString())
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs on every keystroke. Typing "ab" sets s2 to " and " followed by toPersianSQL("
    ''' noe_estekhdam like N'%ab%' "), and the grid is reloaded with that filter.
    ''' </summary>
    Private Sub TextBoxX4_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TextBoxX4.TextChanged
        If Trim(TextBoxX4.Text) <> "" Then
            s2 = " and  " & ClsFunction.toPersianSQL(" noe_estekhdam like N'%" & Replace(Trim(TextBoxX4.Text), "'", "''") & "%' ")
        Else
            s2 = ""
        End If
        dg_show_estekhdam()
    End Sub

    ''' <summary>
    ''' First looks for khososiat rows with sale_sodor or mahe_sodor of '0' and lists them joined by
    ''' " _ ". Answering No cancels the close; answering Yes deletes those rows. Then, if a karkard
    ''' is selected, the close is blocked on TabItem1 while changes are unsaved and on TabItem4
    ''' while an edit is open. Finally the flag is released.
    ''' </summary>
    Private Sub Form_Av_Marefi_karkard_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim dtt As New DataTable
        dtt = objDbfunctions.FunQry("select name_karkard ,code_estekhdam from p_av_karkard_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        If dtt.Rows.Count > 0 Then
            Dim txt As String = ""
            Dim i As Integer = 0
            For i = 0 To dtt.Rows.Count - 1
                If txt = "" Then
                    txt = dtt.Rows(i)(0).ToString.Trim & " ، نوع استخدام " & dtt.Rows(i)(1).ToString.Trim
                Else
                    txt = txt & " _ " & dtt.Rows(i)(0).ToString.Trim & " ، نوع استخدام " & dtt.Rows(i)(1).ToString.Trim
                End If
            Next
            If txt <> "" Then
                If Pmsgbox.ShowMessage(1, "برای  کارکرد _ " & txt & " خصوصیات ثبت نشده است آیا می خواهید خذف شوند ؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' Uses the same filter as the query above, so it targets the rows that were just
            ' listed.
            objDbfunctions.FunQry("delete from p_av_karkard_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
        End If
        ' With no karkard selected there is no flag to release, so the form closes straight away.
        If Trim(Me.TextBox2.Tag) = "" Then Exit Sub
        ' This local s2 hides the filter field of the same name for the rest of the handler.
        Dim s2 As String = Me.TabControl2.SelectedTab.Name
        If s2 = "TabItem1" Then
            If Me.SaveToolStripButton.Enabled And Trim(Me.TextBox2.Tag) <> "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
            dt = objDbfunctions.FunQry("select name_karkard from p_av_karkard where name_karkard =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'    ", ClsFunction.DataType.DataTable)
            ' If the karkard is no longer in p_av_karkard, the handler stops here and the form
            ' closes.
            If dt.Rows.Count < 1 Then
                Exit Sub
            End If
        ElseIf s2 = "TabItem3" Then
        ElseIf s2 = "TabItem4" Then
            ' While TextboxX_fensaroAll1 is disabled a khososiat edit is open, so closing is
            ' refused.
            If Not Me.TextboxX_fensaroAll1.Enabled Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Clears the flag that SelectedTabChanged set to '1' when the user entered an inner tab.
        ' It touches only saved rows (sabt = '1').
        If Me.TabControl2.SelectedTab.Name <> "TabItem1" Then
            objDbfunctions.FunQry("update p_av_karkard set flag='0' where name_karkard =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   and sabt = '1'", ClsFunction.DataType.DataTable)
        End If
    End Sub
    ''' <summary>
    ''' Esc closes the form and F10 is marked handled. F2, F4, F8 and F5 run new, save, edit and
    ''' delete for the current tab, and F2 is ignored while New is disabled.
    ''' </summary>
    Private Sub Form_Av_Marefi_karkard_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.KeyCode = Keys.F10 Then e.Handled = True
        If e.KeyCode = Keys.F2 Then
            If Not NewToolStripButton.Enabled Then
                Exit Sub
            End If
            reset_kol()
        End If
        If e.KeyCode = Keys.F4 Then
            sabt_kol()
        End If
        If e.KeyCode = Keys.F8 Then
            edit_kol()
        End If
        If e.KeyCode = Keys.F5 Then
            delete_kol()
        End If
    End Sub

    ''' <summary>
    ''' Only TabItem1 and TabItem4 have a delete action; on other tabs nothing happens.
    ''' </summary>
    Private Sub delete_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            delete_karkard()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            delete_khososiat()
        End If
    End Sub
    Private Sub reset_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            reset_karkard()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            reset_estekhdam()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            reset_khososiat()
        End If
    End Sub
    ''' <summary>
    ''' Any row in shercat with SabtAvamaeHogog = '0' blocks saving on every tab with an error
    ''' message, before any tab is checked.
    ''' </summary>
    Private Sub sabt_kol()
        Dim dt_shahrdari As New DataTable
        dt_shahrdari = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", ClsFunction.DataType.DataTable)
        If dt_shahrdari.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "ثبت امکان پذیر نمی باشد لطفا با شرکت نمونه افزار تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If TabControl2.SelectedTab Is TabItem1 Then
            sabt_karkard()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            sabt_khososiat()
        End If
    End Sub
    Private Sub edit_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            edit_karkard()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            edit_khososiat()
        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt_kol()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_kol()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()
    End Sub
    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset_kol()
    End Sub

    ''' <summary>
    ''' Runs after the tab has changed. It returns at once while the form is hidden, which covers
    ''' the tab set in Load. It sends the user back to TabItem1 if no karkard is selected, or to
    ''' TabItem3 if no employment type is chosen. Otherwise it writes the flag and resets the newly
    ''' shown tab, and any error from that reset is ignored.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        If Not Me.Visible Then Exit Sub

        ' In Visual Basic a string compared with Nothing is treated as "", so tabs without a name
        ' are let through.
        If Not allow_tabChenge And Me.TabControl2.SelectedTab.Name <> "TabItem1" And Me.TabControl2.SelectedTab.Name <> Nothing And Trim(Me.TextBox2.Tag) = "" Then
            Me.TabControl2.SelectedTab = TabItem1
            Pmsgbox.ShowMessage(1, "لطفا کارکرد را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Not allow_tabChenge And Me.TabControl2.SelectedTab.Name = "TabItem4" And Trim(Me.TextboxX_fensaroAll2.Text) = "" Then
            Me.TabControl2.SelectedTab = TabItem3
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        ElseIf Me.TabControl2.SelectedTab Is TabItem1 Then
            ' The flag is '0' on TabItem1 and '1' on the inner tabs. SelectedTabChanging reads it
            ' to warn when another user has the karkard open.
            objDbfunctions.FunQry("update p_av_karkard set flag='0' where name_karkard =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        Else
            objDbfunctions.FunQry("update p_av_karkard set flag='1' where name_karkard =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        End If
        Try
            reset_kol()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Runs before the change, so SelectedTab is still the tab being left, and each branch checks
    ''' that tab.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        Dim s2 As String = Me.TabControl2.SelectedTab.Name
        If s2 = "TabItem1" Then

            Try
                ' Leaving TabItem1 is refused outright for this one fixed karkard name.
                If TextBox2.Text.Trim = "تعطیلات" Then
                    e.Cancel = True
                    Exit Sub
                End If
            Catch
            End Try



            dt = objDbfunctions.FunQry("SELECT flag from p_av_karkard where name_karkard =N'" & Replace(Trim(Me.TextBox2.Tag), "'", "''") & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
            ' TextBox2 is disabled when an existing record is loaded. If that record's row is
            ' gone, the tab is reset and the change is cancelled.
            If dt.Rows.Count < 1 And Not Me.TextBox2.Enabled Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_karkard()
                e.Cancel = True
                Exit Sub
            ElseIf dt.Rows.Count > 0 And Not Me.TextBox2.Enabled Then
                ' A set flag only produces a warning; the change still goes ahead.
                If dt.Rows(0)(0) = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
            If Me.SaveToolStripButton.Enabled And Trim(Me.TextBox2.Tag) <> "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        ElseIf s2 = "TabItem3" Then
            Try
                ' Confirms that the chosen employment type still exists. If the current row is
                ' Nothing the catch skips the check.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" & Val(DataGridView3.CurrentRow.Cells(0).Value.ToString()) & "'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'   ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_estekhdam()
                    e.Cancel = True
                    Exit Sub
                End If
            Catch ex As Exception
            End Try
            Try
                ' The type name is copied only when the current row is actually selected. Because
                ' dg_show_estekhdam removes the selection, the user must pick a row, or
                ' TextboxX_fensaroAll2 keeps its previous value.
                If DataGridView3.CurrentRow.Selected Then
                    TextboxX_fensaroAll2.Text = Trim(DataGridView3.CurrentRow.Cells(1).Value.ToString())
                End If
                ' Carries the karkard name over to TextBoxX9 for use on the next tab.
                TextBoxX9.Text = Trim(TextBoxX6.Text)
            Catch ex As Exception
                TextboxX_fensaroAll2.Clear()
            End Try
        ElseIf s2 = "TabItem4" Then
            If Not Me.TextboxX_fensaroAll1.Enabled Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    Private Sub Form_Av_Marefi_karkard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form is not visible yet during Load, so SelectedTabChanged returns early and
        ' reset_karkard prepares the first tab directly.
        TabControl2.SelectedTab = TabItem1
        reset_karkard()

        ' One style object is shared by all three grids for their alternating rows.
        Dim dgvCellStyle As New DataGridViewCellStyle
        dgvCellStyle.BackColor = Color.WhiteSmoke

        DataGridView2.AlternatingRowsDefaultCellStyle = dgvCellStyle
        DataGridView3.AlternatingRowsDefaultCellStyle = dgvCellStyle
        DataGridView4.AlternatingRowsDefaultCellStyle = dgvCellStyle
    End Sub
    Private Sub Form_Av_Marefi_karkard_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.TextBox2.Focus()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Runs the second partial save, sabt_jozi_2.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabt_jozi_2()
    End Sub
End Class
