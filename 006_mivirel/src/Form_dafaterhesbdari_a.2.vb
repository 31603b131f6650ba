' Lets the user enter an account code on one of several tabs and then opens Form_daftarmoin_a as a
' modal dialog set up for that account. Typing a code into TextBox28 or TextBox49 looks it up in
' hasab_kol or hasab_moein, filtered by codesalmali, and writes the matching name into TextBox29
' or TextBox47. An empty name box is how show2, show1 and the key handlers tell that no account
' matched. show1 and show2 copy the code and name into the dialog's labels and pick one of two
' grid layouts from a combo box selection before showing it. Key handlers move focus from field to
' field with Enter, Down and Up, ending on a navigator button, and several combo boxes discard
' typed characters so only their list can change them.
Partial Public Class Form_dafaterhesbdari_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Read by TabControl1_Selected: the values 1 and 2 skip the call to form_show1, and any other
    ''' value, including the default 0, runs it on every tab selection.
    ''' </summary>
    Public dafatr As Integer

    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The box that receives focus and has its text selected when TabPage1 is chosen.
    ''' </summary>
    Friend WithEvents sanadaz As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox31 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox50 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox51 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox52 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox53 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox54 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox55 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' TextBox47 holds the name that TextBox49_TextChanged found, so an empty TextBox47 means the
    ''' code in TextBox49 matched no hasab_moein row. In that case an error box is shown and focus
    ''' returns to TextBox49 instead of opening the dialog.
    ''' </summary>
    Sub show1()
        If Trim(TextBox47.Text) <> "" Then

            ' Form_daftarmoin_a is used through its default instance, so each call overwrites its
            ' title, labels and column layout before showing it; the run of spaces pads the title
            ' ahead of the tab caption.
            Form_daftarmoin_a.Text = "                                                                                                                   " & Trim(TabItem3.Text)
            Form_daftarmoin_a.Label4.Text = TextBox49.Text
            Form_daftarmoin_a.Label5.Text = TextBox47.Text
            ' ComboBox29 needs at least two items, because Items(1) is read even when nothing is
            ' selected. That item shows TextBox12 and widens column 2 from 285 to 365, taking up
            ' 80 pixels freed by hiding columns 3 and 4; any other choice restores 285 with both
            ' columns visible.
            If ComboBox29.Text = ComboBox29.Items(1) Then
                Form_daftarmoin_a.TextBox12.Visible = True
                Form_daftarmoin_a.DataGridView1.Columns(2).Width = 365
                Form_daftarmoin_a.DataGridView1.Columns(3).Visible = False
                Form_daftarmoin_a.DataGridView1.Columns(4).Visible = False
            Else
                Form_daftarmoin_a.TextBox12.Visible = False
                Form_daftarmoin_a.DataGridView1.Columns(2).Width = 285
                Form_daftarmoin_a.DataGridView1.Columns(3).Visible = True
                Form_daftarmoin_a.DataGridView1.Columns(4).Visible = True
            End If
            Form_daftarmoin_a.ShowDialog()
        Else
            Pmsgbox.ShowMessage(1, "حساب مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox49.Focus()
        End If

    End Sub
    Sub show2()
        ' Rejects any range whose start is past its end. Val reads the leading number of the text
        ' and gives 0 when there is none, so a blank start passes against any end of zero or more.
        ' TextBox13 and TextBox14 are compared as trimmed strings, character by character, not as
        ' numbers.
        If Val(TextBox30.Text) > Val(TextBox31.Text) Or Val(TextBox11.Text) > Val(TextBox15.Text) Or Trim(TextBox13.Text) > Trim(TextBox14.Text) Then
            Pmsgbox.ShowMessage(1, "لطفا اطلاعات را صحیح وارد کنید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        ' TextBox29 is filled by TextBox28_TextChanged, so it is empty when the code in TextBox28
        ' matched no hasab_kol row.
        If Trim(TextBox29.Text) <> "" Then     '********daftar kol ra nishan midahad*******'
            Form_daftarmoin_a.Text = "                                                                                                                " & Trim(TabItem2.Text)
            Form_daftarmoin_a.Label4.Text = TextBox28.Text
            Form_daftarmoin_a.Label5.Text = TextBox29.Text
            ' Here the wide layout goes with Items(0) of ComboBox9, whereas show1 ties it to
            ' Items(1) of ComboBox29; ComboBox9 must have at least one item.
            If ComboBox9.Text = ComboBox9.Items(0) Then
                Form_daftarmoin_a.TextBox12.Visible = True
                Form_daftarmoin_a.DataGridView1.Columns(2).Width = 365
                Form_daftarmoin_a.DataGridView1.Columns(3).Visible = False
                Form_daftarmoin_a.DataGridView1.Columns(4).Visible = False
            Else
                Form_daftarmoin_a.TextBox12.Visible = False
                Form_daftarmoin_a.DataGridView1.Columns(2).Width = 285
                Form_daftarmoin_a.DataGridView1.Columns(3).Visible = True
                Form_daftarmoin_a.DataGridView1.Columns(4).Visible = True
            End If
            Form_daftarmoin_a.ShowDialog()
        Else
            Pmsgbox.ShowMessage(1, "حساب مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            TextBox28.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Enter or Down moves on to ComboBox32 only when TextBox47 shows a matched name. F1 is checked
    ''' separately and opens Form_entakhab_hasab_a as a modal dialog.
    ''' </summary>
    Private Sub TextBox49_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox49.KeyDown
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            If Trim(TextBox47.Text) <> "" Then
                ComboBox32.Focus()
            Else
                Pmsgbox.ShowMessage(1, "حساب مورد نظر موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            Form_entakhab_hasab_a.ShowDialog()

        End If

    End Sub


    ''' <summary>
    ''' RadioButton11 picks one of two field pairs, TextBox51 then TextBox55 or TextBox53 then
    ''' TextBox54, and both pairs lead on to TextBox50.
    ''' </summary>
    Private Sub ComboBox32_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox32.KeyDown
        If e.KeyCode = Keys.Enter Then
            If RadioButton11.Checked = True Then
                TextBox51.Focus()
            Else
                TextBox53.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Assigning an empty string to the Char turns any key other than Enter into a null character,
    ''' so nothing can be typed into the combo box. The same pattern is repeated for ComboBox31,
    ''' ComboBox30, ComboBox29 and ComboBox28.
    ''' </summary>
    Private Sub ComboBox32_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox32.KeyPress
        If e.KeyChar <> Chr(13) Then
            e.KeyChar = ""
        End If
    End Sub

    Private Sub ComboBox31_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox31.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox52.Focus()
        End If
    End Sub

    Private Sub ComboBox31_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox31.KeyPress
        If e.KeyChar <> Chr(13) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Part of the chain ComboBox30, ComboBox29, CheckBox7 that ends on the navigator button.
    ''' </summary>
    Private Sub ComboBox30_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox30.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBox29.Focus()
        End If
    End Sub

    Private Sub ComboBox30_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox30.KeyPress
        If e.KeyChar <> Chr(13) Then
            e.KeyChar = ""
        End If
    End Sub


    Private Sub ComboBox29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyDown
        If e.KeyCode = Keys.Enter Then
            CheckBox7.Focus()
        End If
    End Sub

    Private Sub ComboBox29_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox29.KeyPress
        If e.KeyChar <> Chr(13) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' ComboBox28 leads to TextBox46, which in turn ends on the navigator button.
    ''' </summary>
    Private Sub ComboBox28_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox28.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox46.Focus()
        End If
    End Sub

    Private Sub ComboBox28_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox28.KeyPress
        If e.KeyChar <> Chr(13) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Up from the first field of either pair returns to ComboBox32.
    ''' </summary>
    Private Sub TextBox51_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox51.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox32.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox55.Focus()
        End If
    End Sub

    Private Sub TextBox55_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox55.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox51.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox50.Focus()
        End If
    End Sub

    Private Sub TextBox53_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox53.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up goes back to ComboBox32, as it does from TextBox51 in the other branch.
            ComboBox32.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox54.Focus()
        End If
    End Sub

    Private Sub TextBox54_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox54.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox53.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox50.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up always goes to TextBox54, the second field of the pair used when RadioButton11 is
    ''' unchecked, whichever pair led here.
    ''' </summary>
    Private Sub TextBox50_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox50.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox54.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            TextBox48.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Enter or Down continues to ComboBox31, whose Enter then moves to TextBox52.
    ''' </summary>
    Private Sub TextBox48_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox48.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox50.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            ComboBox31.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Setting ActiveControl to BindingNavigator1 first gives the tool strip focus, so the
    ''' selection of ToolStripButton3 takes place inside the focused strip.
    ''' </summary>
    Private Sub CheckBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBox7.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    Private Sub TextBox46_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox46.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox28.Focus()
        End If
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Runs on every edit, so one query per keystroke. Single quotes in codesalmali and in the
    ''' trimmed code are doubled so that both stay inside their SQL string literals, and rows with
    ''' id '1' match regardless of salmali. Only the first row's name is used, and no match clears
    ''' TextBox29, which show2 then treats as an unknown account.
    ''' </summary>
    Private Sub TextBox28_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox28.TextChanged
        Dim tbl As New DataTable
        tbl = objDbfunctions.FunQry("  SELECT name FROM hasab_kol where ( id='1' or salmali='" & Replace(codesalmali, "'", "''") & "' ) and  code='" & Replace(Trim(TextBox28.Text), "'", "''") & "'", ClsFunction.DataType.DataTable)
        If tbl.Rows.Count > 0 Then
            TextBox29.Text = Trim(tbl.Rows(0).Item(0).ToString)
        Else
            TextBox29.Text = ""
        End If

    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged

    End Sub

    ''' <summary>
    ''' Loads every hasab_moein row for codesalmali on each change and scans them in memory, because
    ''' the typed code is matched against two columns joined together rather than against a single
    ''' column.
    ''' </summary>
    Private Sub TextBox49_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox49.TextChanged
        Dim dttf As DataTable
        Dim found, I, satr As Integer
        dttf = objDbfunctions.FunQry("SELECT *FROM hasab_moein where  ( salmali='" & Replace(codesalmali, "'", "''") & "')", ClsFunction.DataType.DataTable)

        found = 0
        For I = 0 To dttf.Rows.Count - 1
            ' The full code is column 0 followed by column 1, each trimmed: "11" and "05" give
            ' "1105". When several rows match, the last one wins, because satr is overwritten.
            If Trim(Trim(dttf.Rows(I).Item(0).ToString) & Trim(dttf.Rows(I).Item(1).ToString)) = Trim(TextBox49.Text) Then
                found = 1
                satr = I
            End If

        Next
        ' With no match TextBox47 is cleared, which show1 and TextBox49_KeyDown read as an unknown
        ' account; otherwise column 2 of the matched row supplies the name.
        If found = 0 Then
            TextBox47.Text = ""

        Else

            TextBox47.Text = Trim(dttf.Rows(satr).Item(2).ToString)
        End If


        dttf = Nothing


    End Sub

    ''' <summary>
    ''' Runs form_show1 first unless dafatr is 1 or 2, then puts the cursor in the code box of the
    ''' chosen tab, selecting its text so typing replaces it. Tabs are recognized by their Name
    ''' string, so renaming a tab page drops its focus step.
    ''' </summary>
    Private Sub TabControl1_Selected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)
        If dafatr <> 1 And dafatr <> 2 Then
            form_show1()
        End If
        If TabControl1.SelectedTab.Name = "TabPage1" Then
            sanadaz.SelectAll()
            sanadaz.Focus()
            Me.ActiveControl = sanadaz
        End If
        If TabControl1.SelectedTab.Name = "TabPage2" Then
            TextBox28.SelectAll()
            TextBox28.Focus()
            Me.ActiveControl = TextBox28
        End If
        If TabControl1.SelectedTab.Name = "TabPage3" Then
            TextBox49.SelectAll()
            TextBox49.Focus()
            Me.ActiveControl = TextBox49
        End If
    End Sub

    ''' <summary>
    ''' Despite its name, this handles TextBox46. Only characters that IsNumeric accepts, which are
    ''' digits, and Backspace get through; everything else, Enter included, becomes a null
    ''' character. Enter navigation still works because KeyDown fires before KeyPress.
    ''' </summary>
    Private Sub sanadaz_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox46.KeyPress
        If IsNumeric(e.KeyChar) = False And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub
End Class
