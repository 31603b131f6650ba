' Builds the options for an account report and either displays it through nomayash or prints it
' through Form_Show_Dafater.print. The account is held in TextBox5 and TextBox6 (code and title)
' plus the shared variables g and k. A range is entered in TextBox1/TextBox2 or TextBox3/TextBox4,
' and an amount in TextBox7/TextBox8. Load may close the form on access rules. Shown calls reset
' and then prefills the account from whichever report form is visible. Printing first checks
' DatstrasiHesab and stops when a row exists for the current user code and account. The shared noe
' is 1 only while the account picker dialog is open.
Option Compare Text
Imports fensaro_Main.ClsFunction
Imports System.Math
Partial Public Class Form_Daftare_Kol11
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The KeyDown handlers form a keyboard chain: Enter moves focus forward through the fields and
    ''' Up moves back, so a new control must be linked into both neighbours.
    ''' </summary>
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Then TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then TextBox1.Focus()
        If e.KeyCode = Keys.Enter Then TextBox7.Focus()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Enter Then TextBox4.Focus()
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox3.Focus()
        If e.KeyCode = Keys.Enter Then TextBox7.Focus()
    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        ' The Else binds to the inner If, so Up goes to the end box of the active range: TextBox2
        ' when RadioButton1 is checked, otherwise TextBox4.
        If e.KeyCode = Keys.Up Then If RadioButton1.Checked Then TextBox2.Focus() Else TextBox4.Focus()
        If e.KeyCode = Keys.Enter Then TextBox8.Focus()
    End Sub
    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox1.Focus()
    End Sub
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox2.Focus()
    End Sub
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox3.Focus()
    End Sub
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox2.Focus()
        ' ComboBox5 is visible only while ComboBox3 shows its first item, so Enter skips it when
        ' hidden.
        If e.KeyCode = Keys.Enter Then If ComboBox5.Visible Then ComboBox5.Focus() Else CheckBoxX1.Focus()
    End Sub
    Private Sub ComboBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox5.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox3.Focus()
        If e.KeyCode = Keys.Enter Then CheckBoxX1.Focus()
    End Sub
    Private Sub CheckBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox5.Focus()
        If e.KeyCode = Keys.Enter Then TextBox9.Focus()
    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then CheckBoxX1.Focus()
        ' Both statements after Then are conditional. Enter on the last field moves focus to the
        ' navigator strip and selects ToolStripButton3.
        If e.KeyCode = Keys.Enter Then Me.ActiveControl = BindingNavigator1 : ToolStripButton3.Select()

    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Strips commas and, if the rest is numeric, rewrites the text with thousands separators,
        ' e.g. "1234567" becomes "1,234,567". Because every placeholder is #, a value of zero
        ' formats to an empty string.
        If IsNumeric(Replace(TextBox7.Text, ",", "")) Then TextBox7.Text = Format(CDec(Replace(TextBox7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
        TextBox7.SelectionStart = Len(TextBox7.Text)
        ' Copies the amount into TextBox8, which can then be edited on its own.
        TextBox8.Text = TextBox7.Text
    End Sub
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If IsNumeric(Replace(TextBox8.Text, ",", "")) Then TextBox8.Text = Format(CDec(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox8.SelectionStart = Len(TextBox8.Text)
    End Sub
    ''' <summary>
    ''' Closes the form before it appears when TestShow refuses the report, or when the second
    ''' access test below fails.
    ''' </summary>
    Private Sub Form_Daftare_Kol_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not set_data.TestShow("گزارش دفاتر", "دفتر کل") Then
            Me.Close()
            Exit Sub
        End If
        Try
            ' And evaluates every operand, so dtab.Rows(0)(29) is read even when the first test is
            ' already False. Any exception from this check is swallowed and the form stays open.
            If Not modPublic.DastrasiKarbaranJadid And dtab.Rows(0)(29) = False And Not Val(code) = 110 Then
                Me.Close()
                Exit Sub
            End If

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Each visible source form copies its current row's code and title from cells 0 and 1. It
    ''' copies g and k from source-specific cells: 5/6, 7/8, 8/9 or 10/11. It then calls nomayash;
    ''' if several sources are visible, the later one overwrites the earlier.
    ''' </summary>
    Private Sub Form_Daftare_Kol_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        '===============================
        ComboBox7.SelectedIndex = 0
        noe = 0
        If code <> 110 Then
        End If
        '==================================================================
        reset()
        If Form_Show_Taraz2.Visible Then
            TextBox5.Text = Trim(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBox6.Text = Trim(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            g = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(5).Value.ToString)
            k = Val(Form_Show_Taraz2.DataGridView1.CurrentRow.Cells(6).Value.ToString)
            nomayash()
        End If
        If Form_Show_Taraz4.Visible Then
            TextBox5.Text = Trim(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBox6.Text = Trim(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            g = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(7).Value.ToString)
            k = Val(Form_Show_Taraz4.DataGridView1.CurrentRow.Cells(8).Value.ToString)
            nomayash()
        End If
        If Form_Show_Taraz6.Visible Then
            TextBox5.Text = Trim(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBox6.Text = Trim(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            g = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(8).Value.ToString)
            k = Val(Form_Show_Taraz6.DataGridView1.CurrentRow.Cells(9).Value.ToString)

            nomayash()
        End If
        If Form_Show_Taraz8.Visible Then
            TextBox5.Text = Trim(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBox6.Text = Trim(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(1).Value.ToString)
            g = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(10).Value.ToString)
            k = Val(Form_Show_Taraz8.DataGridView1.CurrentRow.Cells(11).Value.ToString)
            nomayash()
        End If
        ' Only this source is wrapped in Try; its grid uses cells 1, 2, 11 and 12. Its c3
        ' selection decides which range pair receives t1 and t2.
        Try
            If Form_MororHesabM.Visible Then
                TextBox5.Text = Trim(Form_MororHesabM.GridEX1.CurrentRow.Cells(1).Value.ToString)
                TextBox6.Text = Trim(Form_MororHesabM.GridEX1.CurrentRow.Cells(2).Value.ToString)
                g = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(11).Value.ToString)
                k = Val(Form_MororHesabM.GridEX1.CurrentRow.Cells(12).Value.ToString)
                If Form_MororHesabM.c3.SelectedIndex = 0 Then
                    RadioButton2.Checked = True
                    TextBox3.Text = Form_MororHesabM.t1.Text
                    TextBox4.Text = Form_MororHesabM.t2.Text
                Else
                    RadioButton1.Checked = True
                    TextBox1.Text = Form_MororHesabM.t1.Text
                    TextBox2.Text = Form_MororHesabM.t2.Text
                End If
                ' Maps c7 to ComboBox1: index 0→3, 1→1, 2→0, 3→2. Any other index leaves ComboBox1
                ' unchanged.
                If Form_MororHesabM.c7.SelectedIndex = 0 Then ComboBox1.SelectedIndex = 3
                If Form_MororHesabM.c7.SelectedIndex = 1 Then ComboBox1.SelectedIndex = 1
                If Form_MororHesabM.c7.SelectedIndex = 2 Then ComboBox1.SelectedIndex = 0
                If Form_MororHesabM.c7.SelectedIndex = 3 Then ComboBox1.SelectedIndex = 2
                ch1.Checked = Form_MororHesabM.ch1.Checked
                ch2.Checked = Form_MororHesabM.ch2.Checked
                ch3.Checked = Form_MororHesabM.ch3.Checked
                nomayash()
            End If

        Catch ex As Exception
        End Try

        TextBox5.SelectAll()
        ' Focus lands on the account picker button, so Enter opens it straight away.
        ButtonX5.Focus()
    End Sub
    ''' <summary>
    ''' Sets noe to 1 for the duration of the modal picker and back to 0 afterwards. ComboBox6 is
    ''' shown, at its first item, only when g is 6 and NoeMali is 3.
    ''' </summary>
    Private Sub ButtonX5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX5.Click
        noe = 1
        Form_entakhab_hasab_kol.ShowDialog()
        LabelX11.Visible = False
        ComboBox6.Visible = False
        If g = 6 And NoeMali = 3 Then
            LabelX11.Visible = True
            ComboBox6.Visible = True
            ComboBox6.SelectedIndex = 0
        End If
        noe = 0
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The range end follows the range start until edited separately.
        TextBox2.Text = TextBox1.Text
    End Sub
    ''' <summary>
    ''' Requires a title in TextBox6. A matching DatstrasiHesab row for this user and account, with
    ''' code_m 0, blocks printing. In monthly mode with CheckBox2 checked, it sets chapmostagim and
    ''' prints once per ComboBox4 item. Otherwise it prints once with False as the first argument.
    ''' </summary>
    Private Sub print()
        If Trim(TextBox6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        Dim dtable As New DataTable
        ' Quotes in code are doubled. g and k are inserted as quoted literals and compared to
        ' code_g and code_k.
        dtable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  '" & g & "'=code_g and '" & k & "'=code_k and code_m=0", DataType.DataTable)
        If dtable.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If
        If ComboBox3.SelectedIndex = 2 And CheckBox2.Checked = True Then
            chapmostagim = True
            ' ComboBox4 holds 1–12 plus the whole-year item, so this loop prints 13 times,
            ' selecting each item before its run.
            For i = 0 To ComboBox4.Items.Count - 1
                ComboBox4.SelectedIndex = i
                Form_Show_Dafater.print(True, False, "")
            Next
        Else
            Form_Show_Dafater.print(False, False, "")
        End If
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub
    ''' <summary>
    ''' Shared KeyUp handler for the listed controls: F9 calls nomayash and F6 calls print. The
    ''' combo boxes are not in the list, so these keys do nothing there.
    ''' </summary>
    Private Sub TextBox9_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox3.KeyUp, TextBox1.KeyUp, TextBox4.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp, TextBox2.KeyUp, TextBox9.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, CheckBoxX1.KeyUp, ButtonX5.KeyUp
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
        If e.KeyCode = Keys.F6 Then
            print()
        End If
    End Sub
    Private Sub ComboBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.TextChanged
        ' Option Compare Text makes this comparison case-insensitive. Both sides are trimmed.
        If Trim(ComboBox3.Text) = Trim(ComboBox3.Items(0)) Then
            LabelX8.Visible = True
            ComboBox5.Visible = True
        Else
            LabelX8.Visible = False
            ComboBox5.Visible = False
        End If
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
    End Sub
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Clears the form and puts noe back to 0.
        noe = 0
        reset()
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is built from buffer, and failure to open it is ignored.
            Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page576.htm")
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Batch print over the picker grid's rows whose cell 6 is True. Each row is access-checked;
    ''' the first blocked account ends the whole batch, leaving earlier accounts printed and no
    ''' completion message. For each row it overwrites g, k, TextBox5 and TextBox6, so afterwards
    ''' they hold the last account processed.
    ''' </summary>
    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' An empty picker grid prints nothing and shows no message.
        If Form_entakhab_hasab_kol.DataGridView1.RowCount < 1 Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید چاپ انجام شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then Exit Sub
        Dim chap_shod As Boolean
        chap_shod = False
        For Ss As Integer = 0 To Form_entakhab_hasab_kol.DataGridView1.RowCount - 1
            If Form_entakhab_hasab_kol.DataGridView1.GetRow(Ss).Cells(6).Value = True Then
                g = Val(Form_entakhab_hasab_kol.DataGridView1.GetRow(Ss).Cells(4).Value.ToString)
                k = Val(Form_entakhab_hasab_kol.DataGridView1.GetRow(Ss).Cells(5).Value.ToString)
                Dim dtable As New DataTable
                dtable = objDbfunctions.FunQry("select code_k from DatstrasiHesab where  IdKarbar='" & Replace(code, "'", "''") & "' and  '" & g & "'=code_g and '" & k & "'=code_k and code_m=0", DataType.DataTable)
                If dtable.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "امکان مشاهده حساب فوق تعریف نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
                    Exit Sub
                End If
                TextBox5.Text = Trim(Form_entakhab_hasab_kol.DataGridView1.GetRow(Ss).Cells(0).Value.ToString)
                TextBox6.Text = Trim(Form_entakhab_hasab_kol.DataGridView1.GetRow(Ss).Cells(1).Value.ToString)
                Form_Show_Dafater.print(True, False, "")
                chap_shod = True
            End If
        Next
        ' A chap_shod still False means no row was ticked.
        If chap_shod = False Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        Else
            Pmsgbox.ShowMessage(1, "چاپ به اتمام رسید", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
        End If
    End Sub

    ''' <summary>
    ''' Index 2 switches to monthly mode, which fills ComboBox4 and disables RadioButton1, TextBox3
    ''' and TextBox4. Any other index hides the month list and re-enables those controls. CheckBox2
    ''' is cleared on every change, so monthly batch printing must be re-ticked.
    ''' </summary>
    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        Try
            CheckBox2.Checked = False
            If ComboBox3.SelectedIndex = 2 Then
                CheckBox1.Checked = False
                ComboBox4.Items.Clear()
                ComboBox4.Items.Add(1)
                ComboBox4.Items.Add(2)
                ComboBox4.Items.Add(3)
                ComboBox4.Items.Add(4)
                ComboBox4.Items.Add(5)
                ComboBox4.Items.Add(6)
                ComboBox4.Items.Add(7)
                ComboBox4.Items.Add(8)
                ComboBox4.Items.Add(9)
                ComboBox4.Items.Add(10)
                ComboBox4.Items.Add(11)
                ComboBox4.Items.Add(12)
                ComboBox4.Items.Add("کل سال")
                ' Clearing the text first and then setting it to the first item, "1", starts the
                ' selection at month 1.
                ComboBox4.Text = ""
                ComboBox4.Text = Trim(ComboBox4.Items(0))
                ComboBox4.Visible = True
                LabelX13.Visible = True
                ToolStripButton3.Visible = True
                RadioButton1.Enabled = False
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                CheckBox1.Visible = True
                CheckBox2.Visible = True
            Else
                ComboBox4.Visible = False
                LabelX13.Visible = False
                ' ToolStripButton3 is made visible in both modes.
                ToolStripButton3.Visible = True
                ComboBox4.Text = ""
                RadioButton1.Enabled = True
                TextBox3.Enabled = True
                TextBox4.Enabled = True
                CheckBox1.Visible = False
                CheckBox2.Visible = False
            End If
        Catch ex As Exception
        End Try
    End Sub
End Class
