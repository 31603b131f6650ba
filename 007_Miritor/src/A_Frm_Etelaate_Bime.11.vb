' A data-entry form with several tabs. Keyboard shortcuts and toolbar buttons are routed to
' handler sets chosen by the selected tab's Name. On load, the code_* values are copied in from
' set_data; on a successful close they are written back and setSalmali is called. Closing the form
' or leaving a tab is refused while certain controls are disabled, which the messages report as a
' value not yet recorded. The numeric text boxes accept only digit-like keys, clear any value
' above 99.99, and in most pairs filling one box clears and locks its partner.
Imports System.Data.OleDb
Imports System.Math
Imports DevComponents.DotNetBar

Partial Public Class A_Frm_Etelaate_Bime
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The five Enabled checks are tested in this order, so only the first disabled control gets a
    ''' message and the close is cancelled. The code values are written back only when all five
    ''' controls are enabled. The close buttons call Me.Close, so they also pass through this check.
    ''' </summary>
    Private Sub Form_Etelaate_Bime_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If TextboxX_chekadAll9.Enabled = False Then
            Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll9.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            e.Cancel = True
        ElseIf TextboxX3.Enabled = False Then
            ' The control tested here (TextboxX3) is not the one whose text appears in the message
            ' (TextboxX_chekadAll2). The next three branches follow the same pattern with their
            ' own pairs.
            Pmsgbox.ShowMessage(1, "تاریخ اجرای " & TextboxX_chekadAll2.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            e.Cancel = True
        ElseIf TextboxX5.Enabled = False Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای " & TextBoxX7.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            e.Cancel = True
        ElseIf TextboxX_chekadAll7.Enabled = False Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای " & t1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            e.Cancel = True
        ElseIf TextboxX_chekadAll5.Enabled = False Then
            Pmsgbox.ShowMessage(1, "تاریخ اجرای " & TextBoxX27.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
            e.Cancel = True

        Else
            ' This mirrors the copy made in Load, so values read from set_data when the form
            ' opened go back there when it closes. setSalmali runs after the five codes are
            ' stored.
            set_data.code_a = code_a
            set_data.code_sh = code_sh
            set_data.code_b = code_b
            set_data.code_da = code_da
            set_data.code_dy = code_dy
            set_data.setSalmali(DateSalentekhabi)
        End If
    End Sub

    ''' <summary>
    ''' F2 is checked against newToolStripButton1 here, while sabt, edit and delete check their own
    ''' buttons. So a disabled toolbar button also disables its shortcut. Only F4, F8 and F5 mark
    ''' the key as handled.
    ''' </summary>
    Private Sub Form_Etelaate_Bime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F2 Then
            If newToolStripButton1.Enabled = False Then Exit Sub
            reset()
        End If

        If e.KeyCode = Keys.F4 Then
            e.Handled = True
            sabt()
        End If

        If e.KeyCode = Keys.F8 Then
            e.Handled = True
            edit()
        End If

        If e.KeyCode = Keys.F5 Then
            e.Handled = True
            delete()
        End If
    End Sub

    ''' <summary>
    ''' The action depends on the selected tab's Name, not its index. Any tab other than TabItem1,
    ''' TabItem2 or TabItem4 makes this method and the three dispatchers below do nothing.
    ''' </summary>
    Private Sub reset()
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                reset_kargah()
            Case "TabItem2"
                reset_tamin_ejtemai()
            Case "TabItem4"
                reset_bazneshastegi()
        End Select
    End Sub

    ''' <summary>
    ''' Both the F4 key and the toolbar click come through here, so the Enabled test on
    ''' saveToolStripButton1 governs both ways of saving.
    ''' </summary>
    Private Sub sabt()
        If saveToolStripButton1.Enabled = False Then Exit Sub
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                sabt_kargah()
            Case "TabItem2"
                sabt_tamin_ejtemai()
            Case "TabItem4"
                sabt_bazneshastegi()
        End Select
    End Sub

    Private Sub edit()
        If editToolStripButton1.Enabled = False Then Exit Sub
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                edit_kargah()
            Case "TabItem2"
                edit_tamin_ejtemai()
            Case "TabItem4"
                edit_bazneshastegi()
        End Select
    End Sub

    Private Sub delete()
        If deleteToolStripButton1.Enabled = False Then Exit Sub
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"
                delete_kargah()
            Case "TabItem2"
                delete_tamin_ejtemai()
            Case "TabItem4"
                delete_bazneshastegi()
        End Select
    End Sub


    Private Sub Form_Etelaate_Bime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The codes are taken from set_data before reset runs, so the per-tab reset routines see
        ' the current values.
        code_a = set_data.code_a
        code_sh = set_data.code_sh
        code_b = set_data.code_b
        code_da = set_data.code_da
        code_dy = set_data.code_dy


        ' TDeh is filled from the main payroll form's toolbar text box, so that form has to exist
        ' when this one loads.
        TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text
        TabControl1.SelectedTabIndex = 0
        reset()

        'set data gridview
        Dim styleGrid As DataGridViewCellStyle = New DataGridViewCellStyle
        styleGrid.BackColor = Color.WhiteSmoke
        DataGridView1.AlternatingRowsDefaultCellStyle = styleGrid
        DataGridView2.AlternatingRowsDefaultCellStyle = styleGrid
        DataGridView3.AlternatingRowsDefaultCellStyle = styleGrid
        DataGridView4.AlternatingRowsDefaultCellStyle = styleGrid
        DataGridView5.AlternatingRowsDefaultCellStyle = styleGrid
    End Sub


    Private Sub EditToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton1.Click
        edit()
    End Sub

    Private Sub SaveToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton1.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton1.Click
        reset()
    End Sub

    Private Sub DeleteToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton1.Click
        delete()
    End Sub


    ''' <summary>
    ''' On TabItem2, reset_hageBime_taminEjtemai runs before the general reset, so both tab-2
    ''' sections are cleared. On every tab, the general reset then runs the tab's own reset routine.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            reset_hageBime_taminEjtemai()
        End If

        If TabControl1.SelectedTab.Name = "TabItem4" Then
            reset_bazneshastegi()
        End If
        reset()
    End Sub

    ''' <summary>
    ''' During the Changing event, SelectedTab is the tab being left. Each block checks only that
    ''' tab's controls, and setting e.Cancel keeps the user on it. The checks and messages match
    ''' those in FormClosing.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanging(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            If TextboxX_chekadAll9.Enabled = False Then
                Pmsgbox.ShowMessage(1, "کد " & TextboxX_chekadAll9.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If


        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            If TextboxX3.Enabled = False Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای " & TextboxX_chekadAll2.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            ElseIf TextboxX5.Enabled = False Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای " & TextBoxX7.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If

        ' This is the last block, so no Exit Sub is needed after cancelling.
        If TabControl1.SelectedTab.Name = "TabItem4" Then
            If TextboxX_chekadAll7.Enabled = False Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای " & t1.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                e.Cancel = True
            ElseIf TextboxX_chekadAll5.Enabled = False Then
                Pmsgbox.ShowMessage(1, "تاریخ اجرای " & TextBoxX27.Text & " ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                e.Cancel = True
            End If
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' This is one filter for fifteen boxes. It lets through digits, '.', ',' and Backspace. Any
    ''' other key is replaced with Chr(0), which drops it. It does not limit how many separators are
    ''' typed; the TextChanged handlers do the range check.
    ''' </summary>
    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox10.KeyPress, TextBox12.KeyPress, TextBox9.KeyPress, TextBox8.KeyPress, TextBox13.KeyPress, TextBoxX6.KeyPress, TextBoxX8.KeyPress, TextBoxX18.KeyPress, TextBoxX11.KeyPress, TextBoxX20.KeyPress, TextBoxX23.KeyPress, TextBoxX14.KeyPress, TextBoxX15.KeyPress, TextBoxX9.KeyPress, TextBoxX10.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> "." And e.KeyChar <> Chr(Keys.Back) And e.KeyChar <> "," Then e.KeyChar = Chr(0)
    End Sub


    ''' <summary>
    ''' The caret is moved to the end after each change. A lone "." becomes "0.", and setting Text
    ''' raises this event again, but "0." passes untouched. Val reads the leading number, so "100"
    ''' (100 &gt; 99.99) is cleared, "99.99" stays, and "12,5" is read as 12 and kept.
    ''' </summary>
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged

        TextBox8.SelectionStart = Len(TextBox8.Text)
        If TextBox8.Text = "." Then
            TextBox8.Text = "0."
            TextBox8.SelectionStart = Len(TextBox8.Text)
        End If
        If Val(TextBox8.Text) > 99.99 Then
            TextBox8.Text = ""
        End If


    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        TextBox9.SelectionStart = Len(TextBox9.Text)
        If TextBox9.Text = "." Then
            TextBox9.Text = "0."
            TextBox9.SelectionStart = Len(TextBox9.Text)
        End If
        If Val(TextBox9.Text) > 99.99 Then
            TextBox9.Text = ""
        End If
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged

        TextBox10.SelectionStart = Len(TextBox10.Text)
        If TextBox10.Text = "." Then
            TextBox10.Text = "0."
            TextBox10.SelectionStart = Len(TextBox10.Text)
        End If
        If Val(TextBox10.Text) > 99.99 Then
            TextBox10.Text = ""
        End If
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged

        TextBox12.SelectionStart = Len(TextBox12.Text)
        If TextBox12.Text = "." Then
            TextBox12.Text = "0."
            TextBox12.SelectionStart = Len(TextBox12.Text)
        End If
        If Val(TextBox12.Text) > 99.99 Then
            TextBox12.Text = ""
        End If
    End Sub

    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged

        TextBox13.SelectionStart = Len(TextBox13.Text)
        If TextBox13.Text = "." Then
            TextBox13.Text = "0."
            TextBox13.SelectionStart = Len(TextBox13.Text)
        End If
        If Val(TextBox13.Text) > 99.99 Then
            TextBox13.Text = ""
        End If
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Me.Close()
    End Sub
    '_________________________________________________________tab 2
    Private Sub saveToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles saveToolStripButton2.Click
        sabt_hageBime_taminEjtemai()
    End Sub

    Private Sub editToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton2.Click
        edit_hageBime_taminEjtemai()
    End Sub

    Private Sub deleteToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton2.Click
        delete_hageBime_taminEjtemai()
    End Sub

    Private Sub newToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles newToolStripButton2.Click
        reset_hageBime_taminEjtemai()
    End Sub

    ''' <summary>
    ''' These are the same shortcuts as the form's KeyDown, but e.Handled is never set here, so the
    ''' key also reaches the control that has focus.
    ''' </summary>
    Private Sub DataGridView2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyDown, DataGridView2.KeyDown, TextboxX_chekadAll2.KeyDown, TextboxX_chekadAll3.KeyDown, TextboxX_chekadAll4.KeyDown
        If e.KeyCode = Keys.F2 Then
            If newToolStripButton1.Enabled = False Then Exit Sub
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
    End Sub

    ''' <summary>
    ''' Return and Left both move forward. An empty selection shows a message and keeps the focus.
    ''' Otherwise the focus goes to TextBoxX21 if it is enabled, or else to its partner TextBoxX18.
    ''' Right moves to TextBoxX19.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Left Then
            ' The comparison is done before Trim, so this tests only for an empty string.
            If Trim(ComboBox1.Text = "") Then
                Pmsgbox.ShowMessage(1, "لطفا نوع اداره را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, Microsoft.VisualBasic.MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                e.Handled = True
                If TextBoxX21.Enabled = True Then
                    TextBoxX21.Focus()
                Else
                    TextBoxX18.Focus()
                End If

            End If
        End If
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            TextBoxX19.Focus()
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Every typed character is discarded, so ComboBox1 can be set only by picking an item from its
    ''' list.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub
    ''' <summary>
    ''' TextBoxX18 and TextBoxX21 cannot both hold values. Any text in X18 clears and disables X21.
    ''' When X18 is empty, X21 takes TextBoxX27's Enabled state, so X27 acts as the master switch
    ''' for the whole group. The cap runs before this test, so a value over 99.99 is cleared first
    ''' and X21 is re-enabled.
    ''' </summary>
    Private Sub TextBoxX18_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX18.TextChanged
        TextBoxX18.SelectionStart = Len(TextBoxX18.Text)
        If TextBoxX18.Text = "." Then
            TextBoxX18.Text = "0."
            TextBoxX18.SelectionStart = Len(TextBoxX18.Text)
        End If
        If Val(TextBoxX18.Text) > 99.99 Then
            TextBoxX18.Text = ""
        End If
        If Trim(TextBoxX18.Text) <> "" Then
            TextBoxX21.Clear()
            TextBoxX21.Enabled = False
        Else
            TextBoxX21.Enabled = TextBoxX27.Enabled
        End If
    End Sub


    ''' <summary>
    ''' This is the same exclusivity as above, between TextBoxX11 and TextBoxX22, with the cap
    ''' applied before the test.
    ''' </summary>
    Private Sub TextBoxX11_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX11.TextChanged
        TextBoxX11.SelectionStart = Len(TextBoxX11.Text)
        If TextBoxX11.Text = "." Then
            TextBoxX11.Text = "0."
            TextBoxX11.SelectionStart = Len(TextBoxX11.Text)
        End If
        If Val(TextBoxX11.Text) > 99.99 Then
            TextBoxX11.Text = ""
        End If
        If Trim(TextBoxX11.Text) <> "" Then
            TextBoxX22.Clear()
            TextBoxX22.Enabled = False
        Else
            TextBoxX22.Enabled = TextBoxX27.Enabled
        End If
    End Sub

    ''' <summary>
    ''' Here the lock runs before the cap. Typing "120" first disables TextBoxX24; then clearing the
    ''' text raises the event again, and the empty box re-enables X24 from TextBoxX27. The final
    ''' state matches the handlers that cap first.
    ''' </summary>
    Private Sub TextBoxX20_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
        If TextBoxX20.Text = "." Then
            TextBoxX20.Text = "0."
            TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
        End If

        If Trim(TextBoxX20.Text) <> "" Then
            TextBoxX24.Clear()
            TextBoxX24.Enabled = False
        Else
            TextBoxX24.Enabled = TextBoxX27.Enabled
        End If

        If Val(TextBoxX20.Text) > 99.99 Then
            TextBoxX20.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' TextBoxX15 locks TextBoxX17, with the lock checked before the 99.99 cap. An over-range entry
    ''' ends up cleared, with X17 following TextBoxX27 again.
    ''' </summary>
    Private Sub TextBoxX15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX15.TextChanged
        TextBoxX15.SelectionStart = Len(TextBoxX15.Text)
        If TextBoxX15.Text = "." Then
            TextBoxX15.Text = "0."
            TextBoxX15.SelectionStart = Len(TextBoxX15.Text)
        End If
        If Trim(TextBoxX15.Text) <> "" Then
            TextBoxX17.Clear()
            TextBoxX17.Enabled = False
        Else
            TextBoxX17.Enabled = TextBoxX27.Enabled
        End If
        If Val(TextBoxX15.Text) > 99.99 Then
            TextBoxX15.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' TextBoxX14 locks TextBoxX16 the same way. The TextChanged raised when the text is cleared
    ''' brings X16 back.
    ''' </summary>
    Private Sub TextBoxX14_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX14.TextChanged
        TextBoxX14.SelectionStart = Len(TextBoxX14.Text)
        If TextBoxX14.Text = "." Then
            TextBoxX14.Text = "0."
            TextBoxX14.SelectionStart = Len(TextBoxX14.Text)
        End If
        If Trim(TextBoxX14.Text) <> "" Then
            TextBoxX16.Clear()
            TextBoxX16.Enabled = False
        Else
            TextBoxX16.Enabled = TextBoxX27.Enabled
        End If


        If Val(TextBoxX14.Text) > 99.99 Then
            TextBoxX14.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' TextBoxX10 locks TextBoxX13 while it has any text. When it is empty, TextBoxX27's Enabled
    ''' state decides whether X13 can be edited.
    ''' </summary>
    Private Sub TextBoxX10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX10.TextChanged
        TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
        If TextBoxX10.Text = "." Then
            TextBoxX10.Text = "0."
            TextBoxX10.SelectionStart = Len(TextBoxX10.Text)
        End If
        If Trim(TextBoxX10.Text) <> "" Then
            TextBoxX13.Clear()
            TextBoxX13.Enabled = False
        Else
            TextBoxX13.Enabled = TextBoxX27.Enabled
        End If

        If Val(TextBoxX10.Text) > 99.99 Then
            TextBoxX10.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' TextBoxX9 locks TextBoxX12. This is the last of the seven pairs that share TextBoxX27 as the
    ''' enable source for the empty case.
    ''' </summary>
    Private Sub TextBoxX9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxX9.TextChanged
        TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
        If TextBoxX9.Text = "." Then
            TextBoxX9.Text = "0."
            TextBoxX9.SelectionStart = Len(TextBoxX9.Text)
        End If
        If Trim(TextBoxX9.Text) <> "" Then
            TextBoxX12.Clear()
            TextBoxX12.Enabled = False
        Else

            TextBoxX12.Enabled = TextBoxX27.Enabled
        End If

        If Val(TextBoxX9.Text) > 99.99 Then
            TextBoxX9.Text = ""
        End If
    End Sub
End Class
