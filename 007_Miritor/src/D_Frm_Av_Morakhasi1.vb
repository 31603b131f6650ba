' Drives a two-tab editing form: TabItem1 works on a p_av_moarefi_morakhasi row picked in
' DataGridView1, and TabItem4 works on that row's p_av_morakhasi_khososiat rows listed in
' DataGridView2. TextboxX_fensaroAll1 holds the current code_morakhasi and is the shared state:
' nearly every query here filters on Val of its text, and its TextChanged handler loads the header
' fields. Shortcut keys and toolbar buttons both go through the *_kol dispatchers, which pick the
' routine for the selected tab. The flag column is written as 1 when the user moves off TabItem1
' and as 0 when they return or close from the second tab. Leaving TabItem1 is refused while that
' flag reads true, so the flag acts as a lock between users.
Imports System.Data.SqlClient
Partial Public Class D_Frm_Av_Morakhasi
    Inherits System.Windows.Forms.Form

#Region "  select   from datagridview 1 & 2     "
    ''' <summary>
    ''' Loads the clicked row's key into the key box of the active tab, but only while that box is
    ''' enabled. It first re-queries the database, so a row deleted elsewhere shows an error and
    ''' resets the tab instead of being loaded. In DataGridView1, cell 7 holds code_morakhasi; in
    ''' DataGridView2, cell 4 holds code_khososiat.
    ''' </summary>
    Private Sub dg_select()
        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
                If TextboxX_fensaroAll1.Enabled = False Then Exit Sub
                ' Val reads the leading number of the cell text, so " 12" queries code 12 and a
                ' non-numeric cell queries code 0.
                dt = objDbfunctions.FunQry("select sabt from p_av_moarefi_morakhasi where  code_morakhasi = '" & Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : reset_morakhasi() : Exit Sub
                ' Assigning the text raises TextboxX_fensaroAll1_TextChanged, which fills the rest
                ' of the header from the database.
                TextboxX_fensaroAll1.Text = Val(DataGridView1.CurrentRow.Cells(7).Value.ToString)

            Case "TabItem4"
                If DataGridView2.SelectedRows.Count = 0 Then Exit Sub
                If code_khososiat.Enabled = False Then Exit Sub

                ' Any exception raised from here to the end of the case is swallowed, and the step
                ' ends with no message.
                Try
                    ' Matching on both keys means the attribute row must still exist and must
                    ' still belong to the header that is loaded now.
                    dt = objDbfunctions.FunQry("select code_khososiat from p_av_morakhasi_khososiat where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & _
                                               "' and code_khososiat = '" & Val(DataGridView2.CurrentRow.Cells(4).Value.ToString) & "' ", ClsFunction.DataType.DataTable)

                    If dt.Rows.Count < 1 Then Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : reset_khososiat() : Exit Sub
                    code_khososiat.Text = Trim(DataGridView2.CurrentRow.Cells(4).Value.ToString)
                    DataGridView2.CurrentRow.Selected = True

                Catch ex As Exception

                End Try
        End Select


    End Sub
    ''' <summary>
    ''' Both grids share this handler; dg_select reads the grid of the selected tab, not the sender.
    ''' </summary>
    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick, DataGridView2.CellClick
        dg_select()
    End Sub
    ''' <summary>
    ''' Running on KeyUp makes arrow-key movement load the row under the cursor. Pressing Right in
    ''' the first grid then moves focus to TextBox3.
    ''' </summary>
    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp, DataGridView2.KeyUp
        dg_select()
        If e.KeyCode = Keys.Right And TabControl2.SelectedTab.Name = "TabItem1" Then
            TextBox3.Focus()
        End If

    End Sub
#End Region

#Region " sabt jozi"
    ''' <summary>
    ''' A double-click acts only on the row that is already loaded. If the row's cell 7 differs from
    ''' the loaded code, nothing happens. If reading the cell throws, the comparison is skipped and
    ''' sabt_jozi_1 still runs.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.SelectedRows.Count = 0 Then Exit Sub
        Try
            If Val(DataGridView1.CurrentRow.Cells(7).Value.ToString) <> Val(TextboxX_fensaroAll1.Text) Then Exit Sub
        Catch ex As Exception
        End Try

        sabt_jozi_1()
    End Sub

    ''' <summary>
    ''' While saving is enabled, this saves the header and clears TextBox3 and ComboBox3 only when
    ''' sabt_morakhasi returns True. Otherwise it opens the attribute tab for the selected row.
    ''' </summary>
    Private Sub sabt_jozi_1()
        If saveToolStripButton.Enabled Then
            If sabt_morakhasi() Then
                TextBox3.Clear()
                ComboBox3.SelectedItem = Nothing
            End If
        Else
            If DataGridView1.SelectedRows.Count = 0 Then Pmsgbox.ShowMessage(1, "لطفا مرخصی را انتخاب نمائید ", "خطا", _
                              MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : TextBox3.Clear() : ComboBox3.SelectedItem = Nothing : ActiveControl = DataGridView1 : Exit Sub
            ' allow_tabChenge is raised only around this assignment, so that only this switch gets
            ' past the empty-selection check in TabControl2_SelectedTabChanged.
            allow_tabChenge = True
            Me.TabControl2.SelectedTab = TabItem4
            allow_tabChenge = False

        End If
    End Sub
#End Region

#Region " FormClosing   &&  keydown        "

    ''' <summary>
    ''' Decides whether the form may close, and may set e.Cancel to keep it open. On TabItem1, an
    ''' unsaved header blocks closing. A header that no longer exists lets the form close. A header
    ''' with no attributes asks the user, and answering No keeps the form open on TabItem4.
    ''' </summary>
    Private Sub Form_Av_Morakhasi_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' With no loaded code there is nothing to check, and the flag reset at the end is skipped
        ' as well.
        If TextboxX_fensaroAll1.Text = "" Then Exit Sub

        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                If saveToolStripButton.Enabled = True And Trim(TextboxX_fensaroAll1.Text) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", _
                                 MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True : Exit Sub


                End If

                dt = objDbfunctions.FunQry("SELECT code_morakhasi FROM p_av_moarefi_morakhasi where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "'", ClsFunction.DataType.DataTable)
                ' The header was deleted elsewhere, so closing goes ahead without the attribute
                ' question and without the flag update.
                If dt.Rows.Count < 1 Then Exit Sub
                dt = objDbfunctions.FunQry("select code_khososiat from p_av_morakhasi_khososiat where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    If Pmsgbox.ShowMessage(1, "برای مرخصی فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                        e.Cancel = True
                        ' Switching tabs here runs the tab-change handlers, so the flag is written
                        ' as 1 and the attribute tab is reset before the user continues.
                        Me.TabControl2.SelectedTab = TabItem4
                        Exit Sub
                    End If
                End If


            Case "TabItem4"
                ' A disabled code_khososiat box is treated as unsaved attribute input and blocks
                ' closing.
                If code_khososiat.Enabled = False Then Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True : Exit Sub

                dt = objDbfunctions.FunQry("select code_khososiat from p_av_morakhasi_khososiat where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "'  ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    If Pmsgbox.ShowMessage(1, "برای مرخصی فوق خصوصیاتی ثبت نشده است.آیا می خواهید خارج شوید؟", "پیغام", MessageBoxButtons.YesNo, _
                                     MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                        e.Cancel = True : Exit Sub
                    End If
                End If

        End Select

        ' Closing from the attributes tab clears the flag that was set on leaving the first tab.
        ' This applies whatever the row's sabt value is.
        If TabControl2.SelectedTab.Name <> "TabItem1" Then
            objDbfunctions.FunQry("update p_av_moarefi_morakhasi set flag='0' where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "'", ClsFunction.DataType.DataTable)

        End If
    End Sub

    ''' <summary>
    ''' Escape closes the form through the FormClosing checks. F2 creates a new entry only while
    ''' newToolStripButton is enabled, F4 saves, F8 edits and F5 deletes, each for the selected tab.
    ''' F10 is only marked as handled.
    ''' </summary>
    Private Sub Form_Av_Morakhasi_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


        If e.KeyCode = Keys.Escape Then Me.Close()

        If ComboBox3.Focused And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then ComboBox3.SelectedItem = Nothing


        If e.KeyCode = Keys.F10 Then e.Handled = True

        ' The Else binds to the inner If, so F2 exits when the New button is disabled and calls
        ' reset_kol otherwise.
        If e.KeyCode = Keys.F2 Then If newToolStripButton.Enabled = False Then Exit Sub Else reset_kol()
        If e.KeyCode = Keys.F4 Then sabt_kol()
        If e.KeyCode = Keys.F8 Then edit_kol()

        If e.KeyCode = Keys.F5 Then delete_kol()

    End Sub

    ''' <summary>
    ''' The four dispatchers compare the selected tab by reference with TabItem1 and TabItem4; any
    ''' other tab makes them do nothing.
    ''' </summary>
    Private Sub delete_kol()
        If (TabControl2.SelectedTab Is TabItem1) Then
            delete_morakhasi()

        ElseIf (TabControl2.SelectedTab Is TabItem4) Then
            delete_khososiat()
        End If
    End Sub
    Private Sub reset_kol()
        If (TabControl2.SelectedTab Is TabItem1) Then
            reset_morakhasi()
        ElseIf (TabControl2.SelectedTab Is TabItem4) Then
            reset_khososiat()
        End If
    End Sub
    Private Sub sabt_kol()
        If (TabControl2.SelectedTab Is TabItem1) Then
            sabt_morakhasi()
        ElseIf (TabControl2.SelectedTab Is TabItem4) Then
            sabt_khososiat()
        End If
    End Sub
    Private Sub edit_kol()
        If (TabControl2.SelectedTab Is TabItem1) Then
            edit_morakhasi()
        ElseIf (TabControl2.SelectedTab Is TabItem4) Then
            edit_khososiat()
        End If
    End Sub


#End Region

#Region "Toobonbar....               SaveToolStripButton_Click    editToolStripButton_Click    deleteToolStripButton_Click   newToolStripButton_Click"
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton.Click
        sabt_kol()
    End Sub
    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit_kol()

    End Sub

    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete_kol()

    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton.Click
        reset_kol()


    End Sub
#End Region

#Region "select tab 1&4   "

    ''' <summary>
    ''' Returns immediately while the form is hidden, such as when Load selects TabItem1, so no flag
    ''' is written before the form is shown.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        If Me.Visible = False Then Exit Sub

        ' Unless sabt_jozi_1 allows the switch, entering any tab other than TabItem1 with both the
        ' code box and TextBoxX1 empty snaps back to TabItem1 with an error.
        If allow_tabChenge = False And TabControl2.SelectedTab.Name <> "TabItem1" And TabControl2.SelectedTab.Name <> Nothing And Trim(TextboxX_fensaroAll1.Text) = "" And Trim(TextBoxX1.Text) = "" Then
            TabControl2.SelectedTab = TabItem1
            Pmsgbox.ShowMessage(1, "لطفا مرخصی را انتخاب نمائید", "خطا", _
                          MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' With an empty code box, Val gives 0, so the update targets code_morakhasi '0'.
        If TabControl2.SelectedTab Is TabItem1 Then
            objDbfunctions.FunQry("update p_av_moarefi_morakhasi set flag='0' where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "' ", ClsFunction.DataType.DataTable)

        Else
            objDbfunctions.FunQry("update p_av_moarefi_morakhasi set flag='1' where code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "' ", ClsFunction.DataType.DataTable)
        End If
        Try

            ' Clears the edit fields of the tab just entered; any exception it raises is ignored.
            reset_kol()
        Catch ex As Exception

        End Try
        Exit Sub
    End Sub

    ''' <summary>
    ''' Runs before the switch, so SelectedTab is still the tab being left, and setting e.Cancel
    ''' keeps the user on it.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging

        Select Case TabControl2.SelectedTab.Name
            Case "TabItem1"
                dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_morakhasi where  code_morakhasi ='" & Val(TextboxX_fensaroAll1.Text) & "'", ClsFunction.DataType.DataTable)
                ' These existence and lock checks apply only while TextBoxX1 is disabled.
                If dt.Rows.Count < 1 And TextBoxX1.Enabled = False Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : reset_morakhasi() : e.Cancel = True : Exit Sub
                End If


                If dt.Rows.Count > 0 And TextBoxX1.Enabled = False Then
                    ' A flag value that compares equal to True means another form has left
                    ' TabItem1 for this row, so this switch is refused.
                    If dt.Rows(0).Item(0) = True Then Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", _
                          MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True : Exit Sub
                End If


                ' A pending header save while the code box is disabled blocks leaving the tab.
                If saveToolStripButton.Enabled = True And TextboxX_fensaroAll1.Enabled = False Then Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", _
                                MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True : Exit Sub

            Case "TabItem4"
                ' Leaving the attribute tab is blocked while code_khososiat is disabled, matching
                ' the check in FormClosing.
                If code_khososiat.Enabled = False Then Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", _
                                     MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) : e.Cancel = True : Exit Sub


        End Select


    End Sub
#End Region

#Region "form load and shown   & sort datagridview1      "
    ''' <summary>
    ''' Selecting TabItem1 here happens while the form is still invisible, so the tab-changed
    ''' handler exits early. reset_morakhasi then prepares the first tab. Both grids share one
    ''' WhiteSmoke style object for alternating rows.
    ''' </summary>
    Private Sub Form_Av_Morakhasi_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TabControl2.SelectedTab = TabItem1
        reset_morakhasi()
        Dim stil As New DataGridViewCellStyle
        stil.BackColor = Color.WhiteSmoke
        DataGridView2.AlternatingRowsDefaultCellStyle = stil
        DataGridView1.AlternatingRowsDefaultCellStyle = stil

    End Sub
    Private Sub Form_Av_Marefi_kosorat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus is set in Shown rather than Load because a control cannot take focus before the
        ' form is displayed.
        TextBoxX1.Focus()
    End Sub

#End Region

#Region "sort datagridview1    "
    ''' <summary>
    ''' Sorting moves the current row, so it is deselected, and the header fields are reset unless a
    ''' save is pending. Both Try blocks cover the case of a grid with no current row.
    ''' </summary>
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

        Try
            If saveToolStripButton.Enabled = True Then Exit Sub
            reset_morakhasi()
        Catch ex As Exception
        End Try

    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception
        End Try

        Try
            ' This also tests the header's save button, not a button of the attribute tab, before
            ' resetting the attribute fields.
            If saveToolStripButton.Enabled = True Then Exit Sub
            reset_khososiat()
        Catch ex As Exception
        End Try

    End Sub
#End Region

#Region "close button  toolstrip"
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
#End Region

#Region "  moshakhasat morakhasi"
    ''' <summary>
    ''' Fills the header fields from p_av_moarefi_morakhasi_show for the typed code. When no row
    ''' matches, the fields are cleared and code_estekhdam and code_makhfi_karkard are set to 0.
    ''' set_sabt_morakhasi runs in both cases.
    ''' </summary>
    Private Sub TextboxX_fensaroAll1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll1.TextChanged
        Dim datas As New DataTable
        datas = objDbfunctions.FunQry("SELECT name_karkard,code_estekhdam,code_makhfi_karkard,noe_morakhasi,megyas from p_av_moarefi_morakhasi_show where code_morakhasi='" & Val(TextboxX_fensaroAll1.Text) & "' ", ClsFunction.DataType.DataTable)
        If datas.Rows.Count > 0 Then
            TextBoxX1.Text = Trim(datas.Rows(0)(0).ToString)
            ' Val returns a Double and CInt rounds it; a null column gives "" and therefore 0.
            code_estekhdam = CInt(Val(datas.Rows(0)(1).ToString))
            code_makhfi_karkard = CInt(Val(datas.Rows(0)(2).ToString))
            ComboBox2.Text = Trim(datas.Rows(0)(3).ToString)
            megyas.Text = Trim(datas.Rows(0)(4).ToString)
        Else
            TextBoxX1.Clear()
            code_estekhdam = 0
            code_makhfi_karkard = 0
            ComboBox2.SelectedItem = Nothing
            megyas.SelectedItem = Nothing
        End If
        set_sabt_morakhasi()
        ' Codes below 1, such as "0", "-3" or "abc", clear the box. This raises the handler once
        ' more with "", which clears the fields again. Clearing an already empty box changes
        ' nothing, so the handler does not run a third time.
        If Val(TextboxX_fensaroAll1.Text) < 1 Then TextboxX_fensaroAll1.Clear() : Exit Sub

    End Sub
#End Region

End Class
