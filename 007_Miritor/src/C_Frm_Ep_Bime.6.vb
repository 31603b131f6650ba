' Handles the events of this partial form: picking an entry in ComboBox2, laying out the fields
' for it, moving focus between fields from the keyboard, and saving, editing and deleting. Every
' query reads p_ep_bime_sarbarg. Each is keyed by the person code in TextBox1 of
' C_Frm_Etlate_persnel12 plus the shared fields code_a, code_sh, code_b, code_da and code_dy. The
' Save button and F4 both validate, then call sabt and then set_sabt_kol, while F8 and F5 route to
' edit and delete. Load picks the combo index from the newest row, and FormClosing refuses to
' close while the stored sabt flag reads false.
Imports fensaro
Imports System.Math
Imports calriro
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Security.Cryptography
Imports CheckBx


Partial Public Class C_Frm_Ep_Bime
    Inherits System.Windows.Forms.Form


#Region "نوع بیمه"
    ''' <summary>
    ''' Runs only when the drop-down closes, so assigning SelectedIndex in code, as Load does, does
    ''' not lay out the fields again. The selected index is used as the noe_bime value. For example,
    ''' index 1 filters on noe_bime='1'.
    ''' </summary>
    Private Sub ComboBox2_DropDownClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.DropDownClosed
        Dim dt1 As New DataTable
        ' With nothing selected the index is -1, so the filter becomes noe_bime='-1'. No Case
        ' below matches -1, so only the clearing branch can apply.
        dt1 = objDbfunctions.FunQry("SELECT  noe_bime, name_bime, tarikh_bime_shode, shomare_daftarche FROM p_ep_bime_sarbarg where code_p ='" & SqlText(Trim(My.Forms.C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'   and noe_bime='" & Val(ComboBox2.SelectedIndex) & "' ", ClsFunction.DataType.DataTable)
        If dt1.Rows.Count > 0 Then
            ' Column 2 (tarikh_bime_shode) goes to TextBoxX20 and column 3 (shomare_daftarche) to
            ' TextBoxX21. Column 1 (name_bime) is parked in the Tag of TextBoxX18, and only case 3
            ' reads it back.
            TextBoxX20.Text = Trim(dt1.Rows(0)(2).ToString)
            TextBoxX21.Text = Trim(dt1.Rows(0)(3).ToString)
            TextBoxX18.Tag = Trim(dt1.Rows(0)(1).ToString)
        Else
            ' Clearing here keeps the values from a previously chosen type out of the fields when
            ' the new type has no stored row.
            TextBoxX20.Text = ""
            TextBoxX21.Text = ""
            TextBoxX18.Tag = ""
        End If
        ' Cases 0 and 1 switch to their own tab, run their reset routine and call set_sabt_kol
        ' last. Cases 2 to 4 call set_sabt_kol first and then disable the detail controls and
        ' toolbar buttons, so those Enabled values override whatever it set on the same controls.
        Select Case ComboBox2.SelectedIndex
            Case 0
                TextBoxX18.Clear()
                TabControl2.SelectedTab = TabItem2
                reset_tamin()
                ' Focus goes to the first empty field among the date and the number. If both
                ' already hold values, focus stays where it was.
                If Trim(TextBoxX20.Text) = "" Then
                    TextBoxX20.Focus()
                ElseIf Trim(TextBoxX21.Text) = "" Then
                    TextBoxX21.Focus()
                End If
                set_sabt_kol()
            Case 1
                TextBoxX18.Clear()
                TabControl2.SelectedTab = TabItem3
                reset_darmani()
                If Trim(TextBoxX20.Text) = "" Then
                    TextBoxX20.Focus()
                ElseIf Trim(TextBoxX21.Text) = "" Then
                    TextBoxX21.Focus()
                End If
                set_sabt_kol()
            Case 2
                TextBoxX18.Clear()
                set_sabt_kol()
                ToolStripButton31.Enabled = False
                ToolStripButton33.Enabled = False
                ToolStripButton32.Enabled = False
                ToolStripButton34.Enabled = False
                ToolStripButton12.Enabled = False
                ToolStripButton14.Enabled = False
                ToolStripButton13.Enabled = False
                ToolStripButton15.Enabled = False
                ' The date box follows SaveToolStripButton.Enabled, so it is editable only while
                ' saving is possible. The number box stays disabled for case 2.
                TextBoxX20.Enabled = SaveToolStripButton.Enabled
                TextBoxX21.Enabled = False
                TextBoxX17.Enabled = False
                t1.Enabled = False
                t2.Enabled = False
                t3.Enabled = False
                TextBoxX12.Enabled = False
                TextBoxX14.Enabled = False
                TextBoxX9.Enabled = False
                TextBox15.Enabled = False
                CheckBox500.Enabled = False
                CheckBox5.Enabled = False
                CheckBox50.Enabled = False
                CheckBox4.Enabled = False
                ComboBox1.Enabled = False
                Combobox_chekad4.Enabled = False
                Combobox_chekad2.Enabled = False
                Co1.Enabled = False
                Co2.Enabled = False
                Co3.Enabled = False
                TextboxX_chekadAll1.Enabled = False
            Case 3
                set_sabt_kol()
                ' Case 3 is the only case that restores name_bime, read from the Tag filled above,
                ' into TextBoxX18 and focuses it for editing.
                TextBoxX18.Text = Trim(TextBoxX18.Tag)
                ToolStripButton31.Enabled = False
                ToolStripButton33.Enabled = False
                ToolStripButton32.Enabled = False
                ToolStripButton34.Enabled = False
                ToolStripButton12.Enabled = False
                ToolStripButton14.Enabled = False
                ToolStripButton13.Enabled = False
                ToolStripButton15.Enabled = False
                TextBoxX20.Enabled = SaveToolStripButton.Enabled
                TextBoxX21.Enabled = False
                TextBoxX17.Enabled = False
                t1.Enabled = False
                t2.Enabled = False
                t3.Enabled = False
                TextBoxX12.Enabled = False
                TextBoxX14.Enabled = False
                TextBoxX9.Enabled = False
                TextBox15.Enabled = False
                CheckBox500.Enabled = False
                CheckBox5.Enabled = False
                CheckBox50.Enabled = False
                CheckBox4.Enabled = False
                ComboBox1.Enabled = False
                Combobox_chekad4.Enabled = False
                Combobox_chekad2.Enabled = False
                Co1.Enabled = False
                Co2.Enabled = False
                Co3.Enabled = False
                TextboxX_chekadAll1.Enabled = False
                TextBoxX18.Focus()
            Case 4
                set_sabt_kol()
                ' Case 4 differs from case 2 in two ways. It lets TextBoxX21 follow the Save
                ' button, and it disables TextBoxX18 outright, so Enter on ComboBox2 skips the
                ' name box.
                TextBoxX18.Text = ""
                ToolStripButton31.Enabled = False
                ToolStripButton33.Enabled = False
                ToolStripButton32.Enabled = False
                ToolStripButton34.Enabled = False
                ToolStripButton12.Enabled = False
                ToolStripButton14.Enabled = False
                ToolStripButton13.Enabled = False
                ToolStripButton15.Enabled = False
                TextBoxX20.Enabled = SaveToolStripButton.Enabled
                TextBoxX21.Enabled = SaveToolStripButton.Enabled
                TextBoxX17.Enabled = False
                t1.Enabled = False
                t2.Enabled = False
                t3.Enabled = False
                TextBoxX12.Enabled = False
                TextBoxX14.Enabled = False
                TextBoxX9.Enabled = False
                TextBox15.Enabled = False
                CheckBox500.Enabled = False
                CheckBox5.Enabled = False
                CheckBox50.Enabled = False
                CheckBox4.Enabled = False
                ComboBox1.Enabled = False
                Combobox_chekad4.Enabled = False
                Combobox_chekad2.Enabled = False
                Co1.Enabled = False
                Co2.Enabled = False
                Co3.Enabled = False
                TextBoxX18.Enabled = False
                TextboxX_chekadAll1.Enabled = False
                TextBoxX20.Focus()
        End Select
    End Sub
    ''' <summary>
    ''' While the list is closed, Up, Left and Right are swallowed so they cannot change the type.
    ''' Down is not swallowed. Enter on an open list only closes it, and the next Enter moves focus.
    ''' </summary>
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If (e.KeyCode = Keys.Up Or e.KeyCode = Keys.Left Or e.KeyCode = Keys.Right) And (ComboBox2.DroppedDown = False) Then
            e.Handled = True
            Exit Sub
        End If
        If e.KeyCode <> Keys.Enter Then
            Exit Sub
        End If
        If ComboBox2.DroppedDown = True Then
            ComboBox2.DroppedDown = False
            Exit Sub
        End If
        If Not Trim(ComboBox2.Text) = "" Then
            ' Focus goes to the name box if it is enabled. Otherwise type 2 jumps to the Save
            ' button, and the other types go to the date box. BindingNavigator1 is made the active
            ' control first because a ToolStrip item is not a control and cannot take focus alone.
            If TextBoxX18.Enabled = True Then
                TextBoxX18.Focus()
            ElseIf ComboBox2.SelectedIndex = 2 Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            ElseIf TabControl2.SelectedTab Is TabItem2 Then
                TextBoxX20.Focus()
            ElseIf TabControl2.SelectedTab Is TabItem3 Then
                TextBoxX20.Focus()
            End If
        Else
            ' An empty combo text shows an error and keeps focus on ComboBox2.
            Pmsgbox.ShowMessage(1, "لطفا نوع بیمه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub TextBoxX18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX18.KeyDown
        ' Enter or Down moves on to the Save button only when a name has been typed. Otherwise it
        ' shows an error and stays. The second If runs independently, so Up or Right always
        ' returns to ComboBox2.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Not Trim(TextBoxX18.Text) = "" Then
                Me.ActiveControl = BindingNavigator1
                SaveToolStripButton.Select()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextBoxX18.Focus()
            End If
        End If
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Right Then
            e.Handled = True
            ComboBox2.Focus()
        End If
    End Sub
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' The check applies only to indices below 2, which includes -1 for no selection. It blocks
        ' only when the name and both grids are all empty. For example, type 0 with an empty name
        ' but one row in DataGridView2 still saves.
        If ComboBox2.SelectedIndex < 2 And Trim(TextBoxX18.Text) = "" And DataGridView2.Rows.Count = 0 And DataGridView3.Rows.Count = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        ' set_sabt_kol runs after sabt so the control states reflect the record just written.
        sabt()
        set_sabt_kol()
    End Sub
    Private Sub TextBoxX20_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxX20.TextChanged
        ' Digits are stripped of slashes and regrouped from the right. For example, typing
        ' 12345678 becomes 1234/56/78. A value of 0 formats to "//", because # prints no zeros,
        ' which is why "//" is treated as empty and cleared.
        If Not Trim(TextBoxX20.Text) = "//" And Not Trim(TextBoxX20.Text) = "" Then
            ' Setting Text re-raises TextChanged. The second pass produces the same string, so the
            ' event settles, and the caret is moved to the end so typing continues after the last
            ' digit.
            TextBoxX20.Text = Format(Val(Replace(TextBoxX20.Text, "/", "")), "####/##/##")
            TextBoxX20.SelectionStart = Len(TextBoxX20.Text)
        Else
            TextBoxX20.Clear()
        End If
    End Sub
#End Region
    Private Sub Form_Ep_Bime_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Reads the shared dt field rather than a local table. Only the first returned row is
        ' checked, and the query has no ORDER BY.
        dt = objDbfunctions.FunQry("select sabt from p_ep_bime_sarbarg where code_p ='" & SqlText(Trim(My.Forms.C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'    ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            If Not CBool(dt.Rows(0)(0).ToString) Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Cancelling keeps the form open until the stored sabt flag is true. With no row
                ' for this person, closing is allowed.
                e.Cancel = True
            End If
        End If

    End Sub
    Private Sub Form_Ep_Bime_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F10 is marked handled so the key goes no further. The F4, F8 and F5 checks are separate
        ' Ifs, each acting on its own key.
        If e.KeyCode = Keys.F10 Then
            e.Handled = True
        End If
        If e.KeyCode = Keys.F4 Then
            ' Unlike the Save button, F4 checks every type except 2 and 4. That includes type 3
            ' and no selection.
            If ComboBox2.SelectedIndex <> 2 And ComboBox2.SelectedIndex <> 4 And Trim(TextBoxX18.Text) = "" And DataGridView2.Rows.Count = 0 And DataGridView3.Rows.Count = 0 Then
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            sabt()
            set_sabt_kol()
        End If
        If e.KeyCode = Keys.F8 Then
            edit()
        End If
        If e.KeyCode = Keys.F5 Then
            delete()
        End If

    End Sub
    Private Sub Form_Ep_Bime_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim altRowStyle As New DataGridViewCellStyle
        altRowStyle.BackColor = Color.WhiteSmoke
        ' Both grids share one alternating-row style object, so changing its colour later affects
        ' both grids.
        DataGridView2.AlternatingRowsDefaultCellStyle = altRowStyle
        DataGridView3.AlternatingRowsDefaultCellStyle = altRowStyle
        Dim dt2 As New DataTable
        ' The inner query selects the row with the largest Id among this person's rows, so the
        ' most recently inserted entry decides the starting type.
        dt2 = objDbfunctions.FunQry("SELECT  noe_bime,mafiat_takmili FROM p_ep_bime_sarbarg where code_p ='" & SqlText(Trim(My.Forms.C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "'  and Id in (select max(Id) FROM p_ep_bime_sarbarg where code_p ='" & SqlText(Trim(My.Forms.C_Frm_Etlate_persnel12.TextBox1.Text)) & "'  and code_a='" & SqlText(code_a) & "'  and code_sh='" & SqlText(code_sh) & "' and code_b='" & SqlText(code_b) & "' and code_da='" & SqlText(code_da) & "' and code_dy='" & SqlText(code_dy) & "' )  ", ClsFunction.DataType.DataTable)
        If dt2.Rows.Count > 0 Then
            ' Only noe_bime values 0 to 4 map to an index. Any other value leaves ComboBox2
            ' unchanged, but the next line still runs.
            Select Case Val(dt2.Rows(0)(0).ToString)
                Case 0
                    ComboBox2.SelectedIndex = 0
                Case 1
                    ComboBox2.SelectedIndex = 1
                Case 2
                    ComboBox2.SelectedIndex = 2
                Case 3
                    ComboBox2.SelectedIndex = 3
                Case 4
                    ComboBox2.SelectedIndex = 4
            End Select
            ' mafiat_takmili from the same row becomes the index of Combobox_chekad1. Val returns
            ' a Double, which is converted implicitly to the integer index.
            Combobox_chekad1.SelectedIndex = Val(dt2.Rows(0)(1).ToString)
            set_sabt_kol()
        Else
            set_sabt_kol()
            ' With no stored row for this person, reset runs after set_sabt_kol to start from
            ' empty fields.
            reset()
        End If

    End Sub
    Private Sub TabControl2_SelectedTabChanging(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl2.SelectedTabChanging
        ' Type 0 pins the view to TabItem2 and type 1 to TabItem3 by cancelling any tab change
        ' away from them. The other types can switch tabs freely.
        If ComboBox2.SelectedIndex = 0 And TabControl2.SelectedTab Is TabItem2 Then e.Cancel = True
        If ComboBox2.SelectedIndex = 1 And TabControl2.SelectedTab Is TabItem3 Then e.Cancel = True
        ' The label text is set on every tab change attempt whenever NoeMali is 3, including
        ' attempts that were cancelled just above.
        If set_narmafzar.NoeMali = 3 Then LabelX23.Text = "تعداد فرزند"

    End Sub
    Private Sub ToolStripButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton12.Click
        ' Cases 2 to 4 of the type handler disable this button, so sabt_Ejtemai is reachable by
        ' mouse only for the first two types.
        sabt_Ejtemai()
    End Sub
    ''' <summary>
    ''' The method name does not match its control: this handles ToolStripButton31, which cases 2 to
    ''' 4 also disable.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton31.Click
        sabt_darmani()
    End Sub
    Private Sub deleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBoxX21.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Enter or Down moves on to Co1 only when controle_tarikh_system returns True for the
            ' trimmed text. Otherwise focus stays in TextBox15.
            If controle_tarikh_system(Trim(TextBox15.Text), "اجرا") Then
                Co1.Focus()
            End If
        End If

    End Sub
    Private Sub TextBoxX17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX17.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Same guard as TextBox15, but success moves focus to TextBoxX12. There is no Up
            ' handling here.
            If controle_tarikh_system(Trim(TextBoxX17.Text), "اجرا") Then
                TextBoxX12.Focus()
            End If
        End If

    End Sub

End Class
