' Runs a four-tab data-entry form in which the toolbar buttons call shared edit, delete, save and
' new routines that pick the work for the active tab by its name. On load it copies the set_data
' codes into form fields and reads shoro from p_sal_mali. The fields shoro and NoeMali then
' decide, on load and on every tab change, whether ToolStripButton1 is shown. Leaving a tab is
' cancelled while that tab's guard text box is disabled, and the first tab may also ask before
' unsaved input is dropped. Sorting a grid drops its row selection and clears the matching code
' box, and typing a date reformats it, writes a filter into s1 and reloads the tax-table grid.
Imports Fensaro.modPublic
Imports DevComponents.DotNetBar
Imports CheckBx
Imports Fensaro
Imports calriro.ClsFunction
Imports Janus.Windows.GridEX
Imports System.Data.SqlClient
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs only while the edit button is enabled, so the button's state decides whether an edit
    ''' happens. The work is then chosen by the selected tab's name, and a tab whose name is not
    ''' listed here does nothing.
    ''' </summary>
    Private Sub edit()

        If editToolStripButton.Enabled = False Then
            Exit Sub
        End If
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"     'edit
                edit_etelaat()
            Case "TabItem2"     'edit
                edit_gorohe_maliati()
            Case "TabItem5"     'edit
                edit_raste()
            Case "TabItem3"
                edit_jadvale_maliati()
        End Select
    End Sub
    ''' <summary>
    ''' Follows the same pattern as edit: it does nothing while the delete button is disabled, and
    ''' otherwise chooses the delete routine by the selected tab's name.
    ''' </summary>
    Private Sub delete()

        If deleteToolStripButton.Enabled = False Then
            Exit Sub
        End If
        Select Case TabControl1.SelectedTab.Name
            Case "TabItem1"     'delete
                delete_etelaat()
            Case "TabItem2"     'delete
                delete_gorohe_maliati()
            Case "TabItem5"     'delete
                delete_raste()
            Case "TabItem3"
                delete_jadvale_maliati()

        End Select
    End Sub

    ''' <summary>
    ''' Every step runs inside one Try, so a failure in any step skips all later steps. The Catch
    ''' then hides ToolStripButton1 and shows the error.
    ''' </summary>
    Private Sub Frm_Etelaate_Maliat_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The five codes are copied from set_data into fields of the form, where its other
            ' routines can read them, although the query below reads set_data directly.
            code_a = set_data.code_a
            code_sh = set_data.code_sh
            code_b = set_data.code_b
            code_da = set_data.code_da
            code_dy = set_data.code_dy
            TDeh.Clear()
            ' TDeh takes its starting text from ToolStripTextBox4 on Frm_Main_payroll.
            TDeh.Text = Frm_Main_payroll.ToolStripTextBox4.Text

            If set_data.code_karbar <> 100 And set_data.code_karbar <> 110 Then
            End If

            TabControl1.SelectedTabIndex = 0

            reset()

            ' One WhiteSmoke style object is assigned to all four grids, so their alternate rows
            ' share the same banding.
            Dim AlternatingRowsDefaultCellStyle As New DataGridViewCellStyle
            AlternatingRowsDefaultCellStyle.BackColor = Color.WhiteSmoke


            Me.DataGridView1.AlternatingRowsDefaultCellStyle = AlternatingRowsDefaultCellStyle

            Me.DataGridView2.AlternatingRowsDefaultCellStyle = AlternatingRowsDefaultCellStyle

            Me.DataGridView3.AlternatingRowsDefaultCellStyle = AlternatingRowsDefaultCellStyle
            Me.DataGridView5.AlternatingRowsDefaultCellStyle = AlternatingRowsDefaultCellStyle

            Dim dt As New DataTable
            ' The key values are joined into the SQL text as quoted strings. Only the first column
            ' of the first row returned is used.
            dt = objDbfunctions.FunQry("select shoro FROM            p_sal_mali  where code='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", DataType.DataTable)
            If dt.Rows.Count > 0 Then
                shoro = dt.Rows(0)(0).ToString.Trim
            End If

            ' The first four characters of shoro are read as the year, e.g. "1399/01/01" gives
            ' 1399. If no row was found, shoro stays Nothing and Substring throws. The Catch then
            ' hides ToolStripButton1.
            If (NoeMali = 1) And (Val(shoro.Substring(0, 4))) >= 1399 Then

                ' The same decision runs again on every tab change, so the button is shown only
                ' for TabItem3 and only in the NoeMali 1 case.
                If TabControl1.SelectedTab.Name = "TabItem3" Then

                    Me.ToolStripButton1.Visible = True
                Else
                    Me.ToolStripButton1.Visible = False
                End If
            Else
                Me.ToolStripButton1.Visible = False
            End If

        Catch ex As Exception
            Me.ToolStripButton1.Visible = False
            ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles editToolStripButton.Click
        edit()
    End Sub

    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        sabt()
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        reset()
    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles deleteToolStripButton.Click
        delete()
    End Sub


    ''' <summary>
    ''' reset runs before the visibility check. If that check throws, for example when shoro is
    ''' Nothing, the exception is swallowed before any assignment, so ToolStripButton1 keeps
    ''' whatever visibility it already had.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        reset()
        Try


            If (NoeMali = 1) And (Val(shoro.Substring(0, 4))) >= 1399 Then
                If TabControl1.SelectedTab.Name = "TabItem3" Then

                    Me.ToolStripButton1.Visible = True
                Else
                    Me.ToolStripButton1.Visible = False
                End If
            Else
                Me.ToolStripButton1.Visible = False
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' SelectedTab still holds the tab being left. Each branch checks that tab's guard box, and
    ''' setting e.Cancel keeps the user on that tab.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanging(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangingEventArgs) Handles TabControl1.SelectedTabChanging
        If TabControl1.SelectedTab.Name = "TabItem1" Then

            If TextboxX_fensaroAll7.Enabled = False Then
                ShowMessage(1, "کد " & Trim(TextboxX_fensaroAll7.Text) & " ثبت نشده است ", "خطا", _
                                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If

            ' And evaluates both operands, so allow_exit is called even when Save is disabled. If
            ' the user answers Yes, reset_etelaat clears the input and the switch goes ahead.
            If Not allow_exit() And SaveToolStripButton.Enabled = True Then
                Dim msg As Integer = 1
                If ShowMessage(msg, "اطلاعات فوق ثبت نشده است.در صورت تائید حذف خواهند شد ", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then
                    e.Cancel = True
                    Exit Sub
                Else
                    reset_etelaat()
                End If
            End If
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then

            If TextboxX_fensaroAll1.Enabled = False Then
                ShowMessage(1, "کد " & Trim(TextboxX_fensaroAll1.Text) & " ثبت نشده است ", "خطا", _
                                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem3" Then

            ' For this tab the guard is TextboxX_fensaroAll26, while the message shows
            ' TextBoxX27.
            If TextboxX_fensaroAll26.Enabled = False Then
                ShowMessage(1, "تاریخ اجرای " & Trim(TextBoxX27.Text) & " ثبت نشده است ", "خطا", _
                                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If

        If TabControl1.SelectedTab.Name = "TabItem5" Then

            If TextboxX_fensaroAll5.Enabled = False Then
                ShowMessage(1, "کد " & Trim(TextboxX_fensaroAll5.Text) & " ثبت نشده است ", "خطا", _
                                                    MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' No Exit Sub is needed here, because this is the last check in the handler.
                e.Cancel = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' One handler serves ToolStripButton2 and Button1, and both close the form.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, Button1.Click
        Me.Close()

    End Sub
    ''' <summary>
    ''' CurrentRow can be Nothing, for example on an empty grid, and the exception that follows is
    ''' swallowed. After a sort, the code box is cleared only while it is enabled. The other three
    ''' Sorted handlers follow the same pattern.
    ''' </summary>
    Private Sub DataGridView3_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView3.Sorted
        Try
            DataGridView3.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Try
            If TextboxX_fensaroAll7.Enabled = False Then Exit Sub
            TextboxX_fensaroAll7.Text = ""

        Catch ex As Exception

        End Try
    End Sub
    Private Sub DataGridView1_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView1.Sorted
        Try
            DataGridView1.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Try
            If TextboxX_fensaroAll1.Enabled = False Then Exit Sub
            TextboxX_fensaroAll1.Text = ""

        Catch ex As Exception

        End Try
    End Sub

    Private Sub DataGridView2_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Sorted
        Try
            DataGridView2.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Try
            ' This grid's handler checks TextboxX_fensaroAll26 and clears TextboxX_fensaroAll3.
            If TextboxX_fensaroAll26.Enabled = False Then Exit Sub
            TextboxX_fensaroAll3.Text = ""

        Catch ex As Exception

        End Try

    End Sub

    Private Sub DataGridView5_Sorted(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView5.Sorted
        Try
            DataGridView5.CurrentRow.Selected = False
        Catch ex As Exception

        End Try

        Try
            If TextboxX_fensaroAll5.Enabled = False Then Exit Sub
            TextboxX_fensaroAll5.Text = ""

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Entering the date box clears TextBoxX25 and TextBoxX20.
    ''' </summary>
    Private Sub TextboxX_fensaroAll4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll4.Enter
        TextBoxX25.Clear()
        TextBoxX20.Clear()
    End Sub

    ''' <summary>
    ''' When Enter is pressed, focus moves into DataGridView2 and the first row is selected. On an
    ''' empty grid Rows(0) throws and the exception is swallowed, leaving focus in the grid with no
    ''' row selected.
    ''' </summary>
    Private Sub TextboxX_fensaroAll4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll4.KeyDown
        If e.KeyCode = Keys.Enter Then
            Try
                DataGridView2.CurrentRow.Selected = False
            Catch ex As Exception

            End Try

            ActiveControl = DataGridView2
            Try
                DataGridView2.CurrentCell = DataGridView2.Rows(0).Cells(0)
                DataGridView2.Rows(0).Selected = True
            Catch ex As Exception

            End Try
        End If

        If e.KeyCode = Keys.Left Then
            TextBoxX25.Focus()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll4.TextChanged
        ' While TextboxX_fensaroAll26 is disabled, typing neither reformats nor refilters.
        If TextboxX_fensaroAll26.Enabled = False Then Exit Sub
        ' The separators are removed and the digits are reformatted. For example, typing
        ' "13990101" gives Val 13990101, which is formatted as "1399/01/01". Text made only of
        ' separators is cleared instead.
        If Trim(Me.TextboxX_fensaroAll4.Text) <> "//" And Trim(Me.TextboxX_fensaroAll4.Text) <> "" Then
            Me.TextboxX_fensaroAll4.Text = Format(Val(Replace(Me.TextboxX_fensaroAll4.Text, "/", "")), "####/##/##")
            ' Moving SelectionStart to the end keeps the caret after the last character once the
            ' text has been rewritten.
            Me.TextboxX_fensaroAll4.SelectionStart = Len(Me.TextboxX_fensaroAll4.Text)
        Else
            Me.TextboxX_fensaroAll4.Clear()
        End If

        ' s1 holds a where clause on tarikh_ejra built from the box, or an empty string when the
        ' box is empty. It is set before dg_show_Jadvale_maliati is called.
        If Trim(Me.TextboxX_fensaroAll4.Text) <> "" Then
            s1 = " where tarikh_ejra = '" & Trim(Me.TextboxX_fensaroAll4.Text) & "' "
        Else
            s1 = ""

        End If
        Call dg_show_Jadvale_maliati()
        ' TextboxX_fensaroAll3 is cleared after every reload of the tax-table grid.
        TextboxX_fensaroAll3.Clear()
    End Sub

    ''' <summary>
    ''' When the form is first shown, focus starts in TextboxX_fensaroAll8 and DataGridView3 has no
    ''' selected row. Any error here is swallowed.
    ''' </summary>
    Private Sub Frm_Etelaate_Maliat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            TextboxX_fensaroAll8.Focus()
            Try
                DataGridView3.CurrentRow.Selected = False
            Catch ex As Exception

            End Try


        Catch ex As Exception

        End Try
    End Sub



    ''' <summary>
    ''' Val reads only the leading digits, so "12a" gives 12 and is kept, while "a12" gives 0, is
    ''' not numeric, and is cleared.
    ''' </summary>
    Private Sub TextboxX_fensaroAll11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll11.TextChanged
        ' Val returns 0 for non-numeric text, so such text is cleared. Digits are kept, so a
        ' national code may begin with zero.
        If Val(TextboxX_fensaroAll11.Text) < 1 And Not IsNumeric(TextboxX_fensaroAll11.Text) Then
            Me.TextboxX_fensaroAll11.Clear()

        End If
    End Sub

    ''' <summary>
    ''' Setting e.Handled stops the checkbox from also handling Down or Enter before focus moves to
    ''' ComboBox1.
    ''' </summary>
    Private Sub CheckBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox1.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            e.Handled = True
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll8.Focus()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll26_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextboxX_fensaroAll26.TextChanged

    End Sub

    Private Sub TDeh_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TDeh.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextboxX_fensaroAll8.Focus()
        End If
        ' F1 opens Form_Tarif_Deh_a modally, but only while the delete button is disabled. reset
        ' runs after that dialog closes.
        If e.KeyCode = Keys.F1 And deleteToolStripButton.Enabled = False Then
            Form_Tarif_Deh_a.ShowDialog()
            reset()
        End If
    End Sub
End Class
