' Resets and drives a keyboard-first entry form, and gates the form's opening on access checks.
' reset puts every field and toggle back to its default. KeyDown handlers chain Enter (forward)
' and Up (back) through the fields, and the path branches on RadioButton1 and on which text boxes
' are enabled. The three combo boxes reject typed characters, so Delete restores their default
' items, while F9 and F6 call nomayash and print. TextBox7 is reformatted with thousands
' separators and copied into TextBox8.
Option Compare Text
Imports calriro.modPublic
Partial Public Class Form_Daftare_Tafsili
    Inherits System.Windows.Forms.Form

    Private Sub reset()
        ' Set before the toggles, since its SelectedIndexChanged checks RadioButton1.
        ComboBox7.SelectedIndex = 0
        ' When the two radio buttons share a group, flipping to RadioButton1 and back makes the
        ' checked state change even if RadioButton2 started checked, so their change handlers run
        ' on every reset.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox11.Clear()
        TextBox12.Clear()
        ' These defaults match the Delete handlers below: ComboBox2 uses item 0 and ComboBox3 uses
        ' item 1. ComboBox3 therefore needs at least two items.
        ComboBox2.Text = Trim(ComboBox2.Items(0))
        ComboBox3.Text = Trim(ComboBox3.Items(1))
        CheckBoxX1.Checked = False
        g = 0
        k = 0
        ComboBox4.Focus()
        ComboBox4.SelectedIndex = 0
        ' Index 3 requires ComboBox1 to hold at least four items, or the assignment throws.
        ComboBox1.SelectedIndex = 3
        ComboBox3.SelectedIndex = 1
        ch1.Checked = True
        ch2.Checked = True
        ch3.Checked = True
        ' Setting SelectedIndex above runs the change handlers synchronously, so RadioButton2 is
        ' asserted again as the final state.
        RadioButton2.Checked = True
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = Trim(ComboBox1.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

#Region "ComboBox_KeyPress"
    ''' <summary>
    ''' Replacing the key with ChrW(0) discards every typed character. These combos can only be
    ''' changed from their lists, or reset with Delete.
    ''' </summary>
    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox1.KeyPress, ComboBox3.KeyPress
        e.KeyChar = ChrW(0)
    End Sub
#End Region

    Private Sub ComboBox2_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items(0))
        End If
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    Private Sub ComboBox3_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox3.Text = Trim(ComboBox3.Items(1))
        End If
        If e.KeyCode = Keys.F9 Then nomayash()
        If e.KeyCode = Keys.F6 Then print()
    End Sub

    ''' <summary>
    ''' Enter moves on only when TextBox6 holds non-blank text; otherwise a stop message is shown
    ''' and focus stays here. RadioButton1 then picks the TextBox1/TextBox2 pair or the
    ''' TextBox3/TextBox4 pair, and both pairs lead to TextBox7.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox4.Focus()
        If e.KeyCode = Keys.Enter Then
            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Stop, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Return
            End If
            If RadioButton1.Checked Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        End If
    End Sub

#Region "TextBox_KeyDown"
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
        ' In this single-line form the Else belongs to the inner If, so Up returns to the same
        ' pair that TextBox5 chose.
        If e.KeyCode = Keys.Up Then If RadioButton1.Checked Then TextBox2.Focus() Else TextBox4.Focus()
        If e.KeyCode = Keys.Enter Then TextBox8.Focus()
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then TextBox7.Focus()
        ' TextBox10 is skipped when disabled, so the chain continues straight to ComboBox1.
        If e.KeyCode = Keys.Enter Then If TextBox10.Enabled Then TextBox10.Focus() Else ComboBox1.Focus()
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then If TextBox11.Enabled Then TextBox12.Focus() Else TextBox8.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox2.Focus()
    End Sub
    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox1.Focus()
        If e.KeyCode = Keys.Enter Then ComboBox3.Focus()
    End Sub
    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox2.Focus()
        If e.KeyCode = Keys.Enter Then CheckBoxX1.Focus()
    End Sub
    Private Sub CheckBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CheckBoxX1.KeyDown
        If e.KeyCode = Keys.Up Then ComboBox3.Focus()
        If e.KeyCode = Keys.Enter Then TextBox9.Focus()
    End Sub

    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then CheckBoxX1.Focus()
        If e.KeyCode = Keys.Enter Then
            ' The navigator is made the active control first, so the selected ToolStripButton3
            ' sits in the focused control and can take keyboard input.
            Me.ActiveControl = Me.BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub
#End Region

#Region "TextBox_TextChanged"
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Commas are stripped before the numeric test, so already-formatted text is parsed again.
        ' For example, typing 12345 shows 12,345, and 1234.6 shows 1,235 because the pattern has
        ' no decimals. A zero formats to an empty string.
        If IsNumeric(Replace(TextBox7.Text, ",", "")) Then
            TextBox7.Text = Format(CDec(Replace(TextBox7.Text, ",", "")), "###,###,###,###,###,###,###,###")
            ' Assigning Text moves the caret, so it is put back at the end to let typing continue.
            TextBox7.SelectionStart = Len(TextBox7.Text)
        End If
        ' TextBox8 gets the value after formatting, or the raw text when it is not numeric. Its
        ' own handler then reformats, which leaves already-formatted text unchanged.
        TextBox8.Text = TextBox7.Text
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If IsNumeric(Replace(TextBox8.Text, ",", "")) Then
            TextBox8.Text = Format(CDec(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###,###,###")
            TextBox8.SelectionStart = Len(TextBox8.Text)
        End If
    End Sub
#End Region

    Private Sub Form_Daftare_Tafsili_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub Form_Daftare_Tafsili_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' ToolStripButton5 stays visible only when code is 110.
        If code <> 110 Then ToolStripButton5.Visible = False
        If TestShow("گزارش دفاتر", "دفتر تفصیلی") = False Then
            Me.Close()
        Else
            Try
                ' And does not short-circuit, so dtab.Rows(0)(31) is read even when
                ' DastrasiKarbaranJadid is True. Any exception from that read, such as an empty
                ' table or a value that cannot be compared, is swallowed and the form stays open.
                If DastrasiKarbaranJadid = False And dtab.Rows(0)(31) = False And Val(code) <> 110 Then
                    Me.Close()
                End If
            Catch ex As Exception
            End Try
        End If
    End Sub

End Class
