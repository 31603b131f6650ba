' Holds keyboard logic for a two-tab entry form whose designer-declared fields and controls live
' in other parts of this partial class. Arrow and Enter keys move focus along a fixed chain of
' text boxes, combo boxes and radio buttons, ending on the print button of the navigator strip. F1
' on some boxes sets a shared variable (anbar, groh, kala or code_m) and then opens a modal
' dialog. The Shown handler resets the first tab through ne1. KeyPress and TextChanged handlers
' restrict typing to digits and reshape two boxes into a ####/##/## pattern.
Partial Public Class Form_gozaresh_factora
    Inherits System.Windows.Forms.Form

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox48 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabControlPanel2 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx1 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabControlPanel1 As DevComponents.DotNetBar.TabControlPanel
    Friend WithEvents PanelEx2 As DevComponents.DotNetBar.PanelEx
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem
    Friend WithEvents PanelEx3 As DevComponents.DotNetBar.PanelEx
    ''' <summary>
    ''' The focus chains end here: the last Down/Enter step makes this strip the active control and
    ''' selects PrintToolStripButton inside it.
    ''' </summary>
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OfficeFormAdorner1 As Janus.Windows.Ribbon.OfficeFormAdorner

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        ' Down and Enter both advance, so the user can walk the whole chain without a mouse. The
        ' If on the next line is separate, so F1 is checked on every key.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox4.Focus()
        If e.KeyCode = Keys.F1 Then
            ' The value is assigned before ShowDialog, so it is already set for the whole time the
            ' modal dialog is open. TextBox4 repeats this with 2, giving the two boxes distinct
            ' values.
            anbar = 1
            My.Forms.Form_entakhab_anbar_a1.ShowDialog()
        End If
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then TextBox1.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox5.Focus()
        If e.KeyCode = Keys.F1 Then
            anbar = 2
            My.Forms.Form_entakhab_anbar_a1.ShowDialog()
        End If
    End Sub
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then TextBox4.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox7.Focus()
        If e.KeyCode = Keys.F1 Then
            ' The same pattern as the anbar boxes: TextBox5 sets groh to 1 and TextBox7 sets it to
            ' 2 before the same dialog opens.
            groh = 1
            My.Forms.Form_list_groha.ShowDialog()
        End If
    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then TextBox5.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox6.Focus()
        If e.KeyCode = Keys.F1 Then
            groh = 2
            My.Forms.Form_list_groha.ShowDialog()
        End If
    End Sub
    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox8.Focus()
        If e.KeyCode = Keys.F1 Then
            ' TextBox6 sets kala to 1 and TextBox8 sets it to 2, so one shared dialog is opened
            ' from two boxes with different values.
            kala = 1
            My.Forms.Form_entakhab_kala.ShowDialog()
        End If

    End Sub
    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox6.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox12.Focus()
        If e.KeyCode = Keys.F1 Then
            kala = 2
            My.Forms.Form_entakhab_kala.ShowDialog()
        End If
    End Sub
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.Up Then TextBox8.Focus()
        ' TextBox12, TextBox10, TextBox11 and TextBox9 only move focus; they have no F1 action.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox10.Focus()
    End Sub
    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then TextBox12.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox11.Focus()
    End Sub
    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then TextBox10.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox9.Focus()
    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then TextBox11.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox16.Focus()
    End Sub
    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.Up Then TextBox9.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox18.Focus()
        If e.KeyCode = Keys.F1 Then
            ' The four boxes TextBox16, TextBox18, TextBox20 and TextBox14 share one dialog and
            ' set code_m to 1, 2, 3 and 4 in chain order.
            code_m = 1
            My.Forms.Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub
    Private Sub TextBox18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox18.KeyDown
        If e.KeyCode = Keys.Up Then TextBox16.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox20.Focus()
        If e.KeyCode = Keys.F1 Then
            code_m = 2
            My.Forms.Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub
    Private Sub TextBox20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox20.KeyDown
        If e.KeyCode = Keys.Up Then TextBox18.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then TextBox14.Focus()
        If e.KeyCode = Keys.F1 Then
            code_m = 3
            My.Forms.Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub
    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.Up Then TextBox20.Focus()
        ' The last text box hands focus to ComboBox1. Up from ComboBox1 returns here, and Down
        ' from it goes to the print button.
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then ComboBox1.Focus()
        If e.KeyCode = Keys.F1 Then
            code_m = 4
            My.Forms.Form_entakhab_hasab_a.ShowDialog()
        End If
    End Sub
    ''' <summary>
    ''' Despite its name, this handles ComboBox2. Up moves focus to ComboBox1, and Down or Enter
    ''' starts a side branch: ComboBox2, then RadioButton2, then RadioButton1, then the print
    ''' button.
    ''' </summary>
    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then Me.ActiveControl = RadioButton2
    End Sub
    ''' <summary>
    ''' Despite its name, this handles ComboBox1. In a single-line If, every colon-joined statement
    ''' after Then is conditional, so the navigator is activated and its print button selected only
    ''' on Down or Enter.
    ''' </summary>
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then TextBox14.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then Me.ActiveControl = BindingNavigator1 : PrintToolStripButton.Select()
    End Sub
    ''' <summary>
    ''' Handles RadioButton2, the first radio in the branch. Up leaves the branch for ComboBox1
    ''' instead of going back to ComboBox2.
    ''' </summary>
    Private Sub RadioButton1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton2.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then Me.ActiveControl = RadioButton1
    End Sub
    ''' <summary>
    ''' Handles RadioButton1, the last radio in the branch. Up returns to RadioButton2, and Down or
    ''' Enter ends on the print button just as ComboBox1 does.
    ''' </summary>
    Private Sub RadioButton2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles RadioButton1.KeyDown
        If e.KeyCode = Keys.Up Then Me.ActiveControl = RadioButton2
        If e.KeyCode = Keys.Down Or e.KeyCode = Keys.Enter Then Me.ActiveControl = BindingNavigator1 : PrintToolStripButton.Select()
    End Sub
    ''' <summary>
    ''' Resets the first tab: it empties all fourteen chained text boxes and puts each combo box
    ''' back on its first item. Items(0) throws if a combo box has no items.
    ''' </summary>
    Private Sub ne1()
        TextBox1.Clear()
        TextBox4.Clear()
        TextBox5.Clear()
        TextBox7.Clear()
        TextBox6.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox11.Clear()
        TextBox12.Clear()
        TextBox16.Clear()
        TextBox18.Clear()
        TextBox20.Clear()
        TextBox14.Clear()
        ComboBox2.Text = ComboBox2.Items(0)
        ComboBox1.Text = ComboBox1.Items(0)
        ' Focus returns to the head of the keyboard chain, so the next entry starts from TextBox1.
        TextBox1.Focus()
        ' RadioButton2 is the default choice after a reset.
        RadioButton2.Checked = True
    End Sub
    ''' <summary>
    ''' Clears the text boxes of the second tab in the same way ne1 clears the first, then focuses
    ''' TextBox40.
    ''' </summary>
    Private Sub ne12()
        TextBox40.Clear()
        TextBox38.Clear()
        TextBox36.Clear()
        TextBox34.Clear()
        TextBox35.Clear()
        TextBox33.Clear()
        TextBox32.Clear()
        TextBox30.Clear()
        TextBox31.Clear()
        TextBox29.Clear()
        TextBox28.Clear()
        TextBox24.Clear()
        TextBox26.Clear()
        TextBox22.Clear()
        ComboBox3.Text = ComboBox2.Items(0)
        TextBox40.Focus()
    End Sub
    Private Sub Form_gozaresh_factor_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The reset runs on Shown, after the form is first displayed, so TextBox1.Focus inside ne1
        ' takes effect on a visible control.
        Call ne1()
        TabControl1.SelectedTab = TabItem1
    End Sub
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
TextBox40.KeyPress, TextBox38.KeyPress, TextBox36.KeyPress, TextBox34.KeyPress, TextBox35.KeyPress, TextBox33.KeyPress, TextBox32.KeyPress, _
TextBox30.KeyPress, TextBox31.KeyPress, TextBox29.KeyPress, TextBox28.KeyPress, TextBox24.KeyPress, TextBox26.KeyPress, TextBox22.KeyPress, _
TextBox14.KeyPress, TextBox20.KeyPress, TextBox18.KeyPress, TextBox16.KeyPress, TextBox10.KeyPress, TextBox5.KeyPress, TextBox6.KeyPress, _
TextBox7.KeyPress, TextBox8.KeyPress, TextBox12.KeyPress, TextBox1.KeyPress, TextBox4.KeyPress
        ' Any character IsNumeric rejects, other than backspace, is replaced by a null character,
        ' so it is not typed. TextBox9 and TextBox11 are not in this handler's list; their
        ' contents are reshaped in TextChanged instead.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = ""
    End Sub
    Private Sub TextBox11_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox11.TextChanged
        ' Slashes are removed, Val reads the leading digits and Format places them in the pattern.
        ' For example, 14020315 becomes 1402/03/15. Val stops at the first character that is not
        ' numeric, so any text after it is dropped.
        TextBox11.Text = Format(Val(Replace(TextBox11.Text, "/", "")), "####/##/##")
        ' Assigning Text resets the caret to the start, so it is moved back to the end to let
        ' typing continue in order.
        TextBox11.SelectionStart = Len(TextBox11.Text)
        ' Copying into TextBox9 raises its own TextChanged handler, which applies the same pattern
        ' again. Text that is already formatted comes out unchanged.
        TextBox9.Text = TextBox11.Text
    End Sub
    Private Sub TextBox9_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        TextBox9.Text = Format(Val(Replace(TextBox9.Text, "/", "")), "####/##/##")
        TextBox9.SelectionStart = Len(TextBox9.Text)
    End Sub
    ''' <summary>
    ''' Every typed character is blanked in all three combo boxes, so their values change only
    ''' through list selection. KeyDown still fires, so arrow and Enter navigation keeps working.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles _
    ComboBox2.KeyPress, ComboBox3.KeyPress, ComboBox1.KeyPress
        e.KeyChar = ""
    End Sub
End Class
