' Runs a tabbed editing form in which toolbar buttons and function keys both call the same
' dispatchers (reset_kol, sabt_kol, edit_kol, delete_kol), and each dispatcher picks a per-tab
' routine from the tab selected in TabControl2. Tab changes are guarded: leaving a tab with
' unsaved edits is cancelled, and TabItem3 and TabItem4 can only be entered once a selection has
' been made on the tab before. The flag column of the p_av_moarefi_mazaya row named by
' TextBox2.Tag is set to '1' while a later tab is active and reset to '0' on returning to TabItem1
' or on closing. Every query is scoped by the five values code_a, code_sh, code_b, code_da and
' code_dy.
Imports CrystalDecisions.CrystalReports.Engine

Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports miritor.ClsFunction
Imports DevComponents.DotNetBar
Imports Microsoft.Office.Interop
Imports miritor.Pmsgbox_class
Imports fasih


Partial Public Class D_Frm_Av_Marefi_Mazaya1
    Inherits System.Windows.Forms.Form



    ''' <summary>
    ''' First removes incomplete property rows after asking the user, then blocks closing while the
    ''' current tab has unsaved work. Answering No to the deletion prompt cancels the close and
    ''' deletes nothing.
    ''' </summary>
    Private Sub Form_Av_Marefi_Mazaya_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim dt_kol As New DataTable
        ' A row counts as incomplete when either sale_sodor or mahe_sodor is '0'. The same
        ' condition is repeated in both deletes below, so the prompt lists the rows that are about
        ' to go.
        dt_kol = objDbfunctions.FunQry("select name_mazaya ,code_estekhdam from p_av_mazaya_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
        If dt_kol.Rows.Count > 0 Then
            Dim str_name As String = ""
            Dim ik As Integer = 0
            ' Builds one message line: the first entry has no separator and each later entry is
            ' prefixed with " _ ". For example, rows (A, 1) and (B, 2) give "A … 1 _ B … 2".
            For ik = 0 To dt_kol.Rows.Count - 1
                If str_name = "" Then
                    str_name = dt_kol.Rows(ik)(0).ToString().Trim() + " ، نوع استخدام " + dt_kol.Rows(ik)(1).ToString().Trim()
                Else
                    str_name = str_name + " _ " + dt_kol.Rows(ik)(0).ToString().Trim() + " ، نوع استخدام " + dt_kol.Rows(ik)(1).ToString().Trim()
                End If
            Next
            If str_name <> "" Then
                If Pmsgbox.ShowMessage(1, "برای  مزایای _ " + str_name + " خصوصیات ثبت نشده است آیا می خواهید خذف شوند ؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' Matches calculation rows to incomplete property rows on a composite text key
            ' "name/code/code". Here code_khososiat is compared with code_makhfi on the property
            ' side. The casts let numeric codes join the string. This delete must run before the
            ' one below, because its subquery reads the property rows that the next statement
            ' removes.
            objDbfunctions.FunQry("delete from p_avmazaya_mohasebat " & _
                  "where (name_mazaya+'/'+ cast(code_khososiat as nvarchar(50))+ '/'+ cast(code_estekhdam as nvarchar(50)))" & _
                  " in(select  (name_mazaya+'/'+ cast(code_makhfi as nvarchar(50))+ '/'+ cast(code_estekhdam as nvarchar(50)))" & _
                  "  from p_av_mazaya_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and  p_avmazaya_mohasebat.name_mazaya=name_mazaya and p_avmazaya_mohasebat.code_estekhdam=code_estekhdam) and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
            objDbfunctions.FunQry("delete from p_av_mazaya_khososiat where (sale_sodor='0' or mahe_sodor='0') and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", DataType.DataTable)
        End If
        Dim sel_page As String
        ' A blank Tag means no item is loaded, so the form closes without the unsaved-work checks
        ' or the flag reset.
        If Trim(TextBox2.Tag) = "" Then
            Exit Sub
        Else
            sel_page = Me.TabControl2.SelectedTab.Name
            If sel_page = "TabItem1" Then
                If SaveToolStripButton.Enabled = True And Trim(TextBox2.Tag) <> "" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                Else
                    dt = objDbfunctions.FunQry("select name_mazaya from p_av_moarefi_mazaya where name_mazaya = N'" + Trim(TextBox2.Tag).Replace("'", "''") + "' " & _
                               "    and code_a='" + code_a + "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" + code_dy + "'   ", DataType.DataTable)
                    If dt.Rows.Count < 1 Then
                        Exit Sub
                    End If
                End If
            ElseIf sel_page = "TabItem3" Then
                ' On TabItem3 an enabled Save button means edit_kol has put DataGridView3 into
                ' cell editing and sabt_kol has not yet ended it.
                If SaveToolStripButton.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
            ElseIf sel_page = "TabItem4" Then
                ' On TabItem4 a disabled TextboxX_fensaroAll1 counts as unsaved work, the same as
                ' an enabled Save button on the other tabs.
                If Not Me.TextboxX_fensaroAll1.Enabled Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    e.Cancel = True
                    Exit Sub
                End If
            End If
            ' Releases the flag set by TabControl2_SelectedTabChanged when a later tab was opened.
            ' Unlike that handler, this update is limited to rows with sabt = '1'.
            If Me.TabControl2.SelectedTab.Name <> "TabItem1" Then
                objDbfunctions.FunQry("update p_av_moarefi_mazaya set flag='0' where name_mazaya =N'" + Trim(TextBox2.Tag).Replace("'", "''") + "' and sabt = '1'" & _
                              "    and code_a='" + code_a + "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
            End If
        End If
      
    End Sub
    ''' <summary>
    ''' Escape closes the form, so FormClosing's checks still apply. F2, F4, F8 and F5 mirror the
    ''' New, Save, Edit and Delete buttons, and each works only while its button is visible. F10 is
    ''' marked handled and does nothing else.
    ''' </summary>
    Private Sub Form_Av_Marefi_Mazaya_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            e.Handled = True
            Me.Close()
            Exit Sub
        End If
        ' Delete or Backspace while ComboBox3 has focus clears its selection instead of editing
        ' text.
        If ComboBox3.Focused And (e.KeyCode = Keys.Delete Or e.KeyCode = Keys.Back) Then
            ComboBox3.SelectedItem = Nothing
        End If
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        ' F2 also requires the New button to be enabled. The other keys check only visibility, and
        ' for TabItem3 sabt_kol and edit_kol check the button's Enabled state themselves.
        If e.KeyCode = Keys.F2 And Me.NewToolStripButton.Visible Then
            If Not Me.NewToolStripButton.Enabled Then
                Exit Sub
            Else
                reset_kol()
            End If
        End If
        If e.KeyCode = Keys.F4 And Me.SaveToolStripButton.Visible Then
            sabt_kol()
        End If
        If e.KeyCode = Keys.F8 And Me.editToolStripButton.Visible Then
            edit_kol()
        End If
        If e.KeyCode = Keys.F5 And Me.deleteToolStripButton.Visible Then
            delete_kol()
        End If
    End Sub
    ''' <summary>
    ''' Only TabItem1 and TabItem4 have a delete routine, so on TabItem3 this does nothing.
    ''' </summary>
    Private Sub delete_kol()
        If TabControl2.SelectedTab Is TabItem1 Then
            delete_mazaya()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            delete_khososiat()
        End If
    End Sub
    Private Sub reset_kol()
        ''''''''''''''''''''''TabItem1 For Mazaya ''''''''''''''''''''''
        If TabControl2.SelectedTab Is TabItem1 Then
            reset_mazaya()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            reset_estekhdam()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            reset_khososiat()
            ' After the reset, a ComboBox4 index of 2 hides LabelX21 and ComboBox8, and any other
            ' index shows them.
            If ComboBox4.SelectedIndex = 2 Then
                LabelX21.Visible = False
                ComboBox8.Visible = False
            Else
                LabelX21.Visible = True
                ComboBox8.Visible = True
            End If
        End If
    End Sub
    Private Sub sabt_kol()
        Dim dt_shercat As New DataTable
        ' Any row in shercat with SabtAvamaeHogog = '0' blocks saving on every tab before the
        ' per-tab routine is reached.
        dt_shercat = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", DataType.DataTable)
        If dt_shercat.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "ثبت امکان پذیر نمی باشد لطفا با شرکت نمونه افزار تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ''''''''''''''''''''''TabItem1 For Mazaya ''''''''''''''''''''''
        If TabControl2.SelectedTab Is TabItem1 Then
            sabt_mazaya()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then ' Khososiat Mazaya .....
            sabt_khososiat()
            ''''estekhdam''''
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            ' The TabItem3 branch issues no query. After confirmation it ends grid editing by
            ' returning DataGridView3 to full-row selection and swapping the Edit and Save button
            ' states. The close and tab-change guards read that state.
            If SaveToolStripButton.Enabled = False Then
                Exit Sub
            Else
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق ثبت شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                Try
                    Me.DataGridView3.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Catch ex As Exception

                End Try
                editToolStripButton.Enabled = True
                SaveToolStripButton.Enabled = False
            End If
        End If
    End Sub
    Private Sub edit_kol()
        Dim dt_shercat As New DataTable
        ' Uses the same shercat gate as sabt_kol, so editing is blocked under the same condition.
        dt_shercat = objDbfunctions.FunQry_sys("select system_mali_shahrdari,SabtAvamaeHogog  from shercat where SabtAvamaeHogog='0'  order by Id  ", DataType.DataTable)
        If dt_shercat.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اصلاح امکان پذیر نمی باشد لطفا با شرکت نمونه افزار تماس بگیرید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If TabControl2.SelectedTab Is TabItem1 Then
            edit_mazaya()
        ElseIf TabControl2.SelectedTab Is TabItem4 Then
            edit_khososiat()
        ElseIf TabControl2.SelectedTab Is TabItem3 Then
            If editToolStripButton.Enabled = False Then
                Exit Sub
            Else
                ' One fixed item name cannot be edited on TabItem3, and the user gets an error
                ' instead.
                If Trim(Me.TextBox2.Text) = "کارکرد موثر" Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق قابل اصلاح نیست", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
                If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
                Try
                    ' Starts cell editing at column 2 of the first row. The Try swallows the error
                    ' raised when the grid has no rows, and the button swap below still happens.
                    Me.ActiveControl = Me.DataGridView3
                    Me.DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect
                    DataGridView3.CurrentCell = Me.DataGridView3.Rows(0).Cells(2)
                Catch ex As Exception

                End Try
                editToolStripButton.Enabled = False
                SaveToolStripButton.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' The toolbar handlers below call the same dispatchers as the function keys in
    ''' Form_Av_Marefi_Mazaya_KeyDown.
    ''' </summary>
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

    Private Sub TabControl2_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl2.SelectedTabChanged
        ' Load selects TabItem1 before the form is visible, and this line keeps that change from
        ' triggering the guards and the flag update.
        If Not Me.Visible Then Exit Sub
        ' Unless allow_tabChenge is set, moving off TabItem1 with no item chosen (blank Tag)
        ' switches back to TabItem1 and shows an error.
        If allow_tabChenge = False And Me.TabControl2.SelectedTab.Name <> "TabItem1" _
        And Me.TabControl2.SelectedTab.Name <> Nothing And Trim(TextBox2.Tag) = "" Then
            Me.TabControl2.SelectedTab = TabItem1
            Pmsgbox.ShowMessage(1, "لطفا مزایا را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' TabItem4 needs TextboxX_fensaroAll2 to be filled. TabControl2_SelectedTabChanging fills
        ' it when the user leaves TabItem3 with a row selected, and otherwise bounces back to
        ' TabItem3.
        If allow_tabChenge = False And Me.TabControl2.SelectedTab.Name = "TabItem4" And Trim(TextboxX_fensaroAll2.Text) = "" Then
            Me.TabControl2.SelectedTab = TabItem3
            Pmsgbox.ShowMessage(1, "لطفا نوع استخدام را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' Sets flag to '0' on TabItem1 and '1' on any other tab. TabControl2_SelectedTabChanging
        ' reads this flag and shows a message when it is set.
        If Me.TabControl2.SelectedTab Is TabItem1 Then
            objDbfunctions.FunQry("update p_av_moarefi_mazaya set flag='0' where name_mazaya =N'" + Trim(TextBox2.Tag).Replace("'", "''") + "'    and code_a='" + code_a + "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
        Else
            objDbfunctions.FunQry("update p_av_moarefi_mazaya set flag='1' where name_mazaya =N'" + Trim(TextBox2.Tag).Replace("'", "''") + "'    and code_a='" + code_a + "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
        End If
        Try
            ' Resets the newly active tab, and any error from that reset is ignored.
            Call reset_kol()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Runs before the switch, so SelectedTab is still the tab being left. Each branch therefore
    ''' guards the departure from that tab.
    ''' </summary>
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        If Me.TabControl2.SelectedTab.Name = "TabItem1" Then
            ' One fixed item name keeps the user on TabItem1.
            If TextBox2.Text.Trim = "رند کردن حقوق" Then
                e.Cancel = True
                Exit Sub
            End If
            dt = objDbfunctions.FunQry("SELECT flag from p_av_moarefi_mazaya where name_mazaya =N'" + Trim(TextBox2.Tag).Replace("'", "''") + "'    and code_a='" + code_a + "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
            ' A disabled TextBox2 means an existing item is loaded. If its row is gone, the form
            ' is reset and the switch is cancelled.
            If dt.Rows.Count < 1 And TextBox2.Enabled = False Then
                Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                reset_mazaya()
                e.Cancel = True
                Exit Sub
            End If
            If dt.Rows.Count > 0 And TextBox2.Enabled = False Then
                ' A set flag only produces a warning and does not cancel the switch.
                If dt.Rows(0)(0) = True Then
                    Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر دیگری باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
            End If
            If SaveToolStripButton.Enabled = True And Trim(TextBox2.Tag) <> "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
            End If
        ElseIf Me.TabControl2.SelectedTab.Name = "TabItem3" Then
            If SaveToolStripButton.Enabled = True And Trim(TextBox2.Tag) <> "" Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
            Try
                ' Val followed by CStr normalises the cell to a plain number, so a value such as "
                ' 12" is compared as '12'. Exceptions, such as when there is no current row, are
                ' swallowed, and the switch then continues.
                dt = objDbfunctions.FunQry("select code_estekhdam from p_estekhdam where code_estekhdam = '" + CStr(Val(Me.DataGridView3.CurrentRow.Cells(0).Value.ToString)) + "'     and code_a='" + code_a + "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" + code_dy + "'  ", DataType.DataTable)
                If dt.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, " ردیف فوق توسط کاربر دیگری حذف شده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    reset_estekhdam()
                    e.Cancel = True
                    Exit Sub
                End If
            Catch ex As Exception

            End Try
            Try
                ' Copies column 1 of the selected row into TextboxX_fensaroAll2 for TabItem4's
                ' entry check. On any error the box is cleared, so TabControl2_SelectedTabChanged
                ' will refuse TabItem4.
                If Me.DataGridView3.CurrentRow.Selected = True Then Me.TextboxX_fensaroAll2.Text = Trim(Me.DataGridView3.CurrentRow.Cells(1).Value.ToString)
                Me.TextBoxX9.Text = Trim(Me.TextBoxX6.Text)
            Catch ex As Exception
                Me.TextboxX_fensaroAll2.Clear()
            End Try
        ElseIf Me.TabControl2.SelectedTab.Name = "TabItem4" Then
            ' Uses the same meaning of a disabled TextboxX_fensaroAll1 as the closing handler:
            ' unsaved work on TabItem4.
            If Not Me.TextboxX_fensaroAll1.Enabled Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub
    Private Sub Form_Av_Marefi_Mazaya_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.TabControl2.SelectedTab = TabItem1
        Call reset_mazaya()
        Dim defaultCellStyle As DataGridViewCellStyle = New DataGridViewCellStyle()
        defaultCellStyle.BackColor = Color.WhiteSmoke
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = defaultCellStyle
        Me.DataGridView3.AlternatingRowsDefaultCellStyle = defaultCellStyle
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = defaultCellStyle
        ' When NoeMali is 4, columns 8 and 9 of DataGridView4 and both check boxes are hidden. Any
        ' other value shows them.
        If NoeMali = 4 Then
            Me.DataGridView4.Columns(8).Visible = False
            Me.DataGridView4.Columns(9).Visible = False
            Me.CheckBoxX1.Visible = False
            Me.CheckBoxX2.Visible = False
        Else
            Me.DataGridView4.Columns(8).Visible = True
            Me.DataGridView4.Columns(9).Visible = True
            Me.CheckBoxX1.Visible = True
            Me.CheckBoxX2.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Clears the copy buffers and unchecks both boxes each time the form is shown, so nothing
    ''' carries over from an earlier use.
    ''' </summary>
    Private Sub Form_Av_Marefi_Mazaya_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.TextBox2.Focus()
        IdEstekhdamCopy = ""
        IdKhososiyatCoy = ""
        NameMAzayaKoliCopy = ""
        CheckBx1.Checked = False
        CheckBx2.Checked = False
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub ButtonX5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        sabt_jozi_2()
    End Sub

    ''' <summary>
    ''' Sorting clears the row highlight and resets TabItem1's fields, unless an unsaved edit (Save
    ''' enabled) is in progress. Each step swallows its own errors.
    ''' </summary>
    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            Me.DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try
        Try
            If SaveToolStripButton.Enabled = True Then Exit Sub
            reset_mazaya()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Every cell click in DataGridView3 calls dg_select.
    ''' </summary>
    Private Sub DataGridView3_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView3.CellClick
        dg_select()
    End Sub

End Class
