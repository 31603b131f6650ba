' Formats the amount boxes with thousands separators as the user types and copies TextBox7 into
' TextBox8. F9 runs nomayash, and F6 prints through Form_Show_Dafater, but only once an account is
' entered in TextBox6. Option Compare Text makes string comparisons in this file case-insensitive.
Option Compare Text

Partial Public Class Form_Daftare_Vabaste1
    Inherits System.Windows.Forms.Form

    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        ' Commas are stripped before IsNumeric and CDec, so the handler can re-read its own
        ' formatted output; for example "1234567" becomes "1,234,567".
        If IsNumeric(Replace(TextBox7.Text, ",", "")) Then TextBox7.Text = Format(CDec(Replace(TextBox7.Text, ",", "")), "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret, so it is put back at the end to let typing continue.
        TextBox7.SelectionStart = Len(TextBox7.Text)
        ' This copy fires TextBox8's own handler, which formats it the same way.
        TextBox8.Text = TextBox7.Text
    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        If IsNumeric(Replace(TextBox8.Text, ",", "")) Then TextBox8.Text = Format(CDec(Replace(TextBox8.Text, ",", "")), "###,###,###,###,###,###,###,###")
        TextBox8.SelectionStart = Len(TextBox8.Text)
    End Sub
    Private Sub Form_Daftare_Vabaste_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If

        If e.KeyCode = Keys.F6 Then
            ' Trim makes a whitespace-only account count as empty, so printing is refused.
            If Trim(TextBox6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مورد نظر را انتخاب نمایید ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            Form_Show_Dafater.print(False, False, "")
        End If
    End Sub
    ''' <summary>
    ''' Empties the account and the account range, brings the combos back to their first item
    ''' (ComboBox3 to its second), date mode, and clears the chosen dependent group (g, z, cm1..3),
    ''' as Form_Daftare_Kol11.reset.
    ''' </summary>
    Private Sub reset()
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        ' Clearing TextBox7 also clears TextBox8 through TextBox7's copy handler.
        For Each tb As TextBox In New TextBox() {TextBox5, TextBox6, TextBox7, TextBox8, TextBox9, TextBoxX1, TextBoxX2}
            tb.Clear()
        Next
        If ComboBox2.Items.Count > 0 Then ComboBox2.Text = Trim(ComboBox2.Items(0).ToString)
        If ComboBox3.Items.Count > 1 Then ComboBox3.Text = Trim(ComboBox3.Items(1).ToString)
        If ComboBox1.Items.Count > 3 Then ComboBox1.SelectedIndex = 3
        CheckBoxX1.Checked = False
        g = 0 : z = 0 : cm1 = 0 : cm2 = 0 : cm3 = 0
        g1 = 0 : k1 = 0 : m1 = 0 : t1 = 0 : t12 = 0
        ch1.Checked = True
        ch2.Checked = True
        ch3.Checked = True
        TextBox5.Focus()
    End Sub

End Class
