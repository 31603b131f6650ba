Option Compare Text

' Handlers of the voucher-line search form that nothing joined, after its sibling filter forms
' (Form_Taraze_Tafzili, Form_Taraze_Jame): F1 in an account box opens Form_Entekhabe_Hesab_koli
' with noe naming the box (1 to 3 the first side at kol, moein, tafsili depth, 4 to 6 the second),
' Enter/Down go to the next box and Up to the previous one, name boxes only show what the picker
' fills in, "show - F9" lists the lines found (Form_yaft_sanad runs db_show_k).
Partial Public Class Form_search_sanad

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Form_yaft_sanad.ShowDialog()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>"Remove filter": every condition of the search is emptied.</summary>
    Private Sub reset()
        code_g1 = "" : code_k1 = "" : code_m1 = "" : code_t1 = "" : code_t12 = ""
        code_g2 = "" : code_k2 = "" : code_m2 = "" : code_t2 = "" : code_t22 = ""
        For Each b As Control In New Control() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBoxX1, TextBoxX2,
                                               TextBox9, TextBox10, TextBox11, TextBox12, TextBoxX3, TextBoxX4, t1, t2, t3, t4, t5, t6,
                                               TextBox13, TextBox14, TextBox15, TextBox20, TextBox21, TextBox22}
            b.Text = ""
        Next
        If ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
        TextBox3.Focus()
    End Sub

    ' The order Enter/Down and Up walk through: the account range, the linked group range, then
    ' the amount, cheque number, line number, side and description.
    Private Function tartib() As Control()
        Return New Control() {TextBox3, TextBox2, TextBox1, TextBoxX1, TextBox7, TextBox6, TextBox5, TextBoxX2,
                              TextBox9, TextBoxX3, t1, t2, t3, TextBox11, TextBoxX4, t4, t5, t6,
                              TextBox20, TextBox21, TextBox22, ComboBox1, TextBox13, TextBox14, TextBox15}
    End Function

    Private Sub bero(ByVal c As Control, ByVal gam As Integer)
        Dim l() As Control = tartib()
        Dim i As Integer = Array.IndexOf(l, c) + gam
        If i >= 0 And i < l.Length Then l(i).Focus()
    End Sub

    ''' <summary>F1 in an account box: the picker fills that side at that depth (see Form_Entekhabe_Hesab_koli).</summary>
    Private Sub entekhab_hesab(ByVal n As Integer)
        noe = n
        Form_Entekhabe_Hesab_koli.ShowDialog()
        noe = 0
    End Sub

    Private Sub TextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown, TextBox2.KeyDown, TextBox1.KeyDown, TextBox7.KeyDown, TextBox6.KeyDown, TextBox5.KeyDown, TextBox13.KeyDown, TextBox14.KeyDown, ComboBox1.KeyDown
        If e.KeyCode = Keys.F1 Then
            If sender Is TextBox3 Then entekhab_hesab(1)
            If sender Is TextBox2 Then entekhab_hesab(2)
            If sender Is TextBox1 Then entekhab_hesab(3)
            If sender Is TextBox7 Then entekhab_hesab(4)
            If sender Is TextBox6 Then entekhab_hesab(5)
            If sender Is TextBox5 Then entekhab_hesab(6)
        End If
        ' In the combo Up and Down pick the side; Enter goes on.
        If e.KeyCode = Keys.Up And Not sender Is ComboBox1 Then bero(DirectCast(sender, Control), -1)
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.Down And Not sender Is ComboBox1) Then
            bero(DirectCast(sender, Control), 1)
        End If
    End Sub

    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Up Then bero(TextBox15, -1)
        If e.KeyCode = Keys.Enter Then ToolStripButton1_Click(sender, e)
    End Sub

    Private Sub TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox3.KeyPress, TextBox2.KeyPress, TextBox1.KeyPress, TextBox7.KeyPress, TextBox6.KeyPress, TextBox5.KeyPress, TextBox13.KeyPress, TextBox14.KeyPress, TextBox20.KeyPress, TextBox21.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete And ComboBox1.Items.Count > 0 Then ComboBox1.SelectedIndex = 0
    End Sub

    ''' <summary>F9 shows and Esc closes from any box, as the toolbar's texts say.</summary>
    Private Sub Keys_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, TextBox13.KeyUp, TextBox14.KeyUp, TextBox15.KeyUp, TextBox20.KeyUp, TextBox21.KeyUp, ComboBox1.KeyUp
        If e.KeyCode = Keys.F9 Then ToolStripButton1_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>As with the cheque numbers, the start amount is copied into the end amount.</summary>
    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        TextBox14.Text = TextBox13.Text
    End Sub

    ''' <summary>The account names are filled by the picker only.</summary>
    Private Sub TextBox4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.Enter, TextBox8.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub

    Private Sub TextBox9_TextChanged_Ev(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        TextBox9_TextChanged(sender, e)
    End Sub

    Private Sub TextBox10_TextChanged_Ev(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        TextBox10_TextChanged(sender, e)
    End Sub

    Private Sub TextBox22_KeyDown_Ev(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox22.KeyDown
        TextBox22_KeyDown(sender, e)
    End Sub

End Class
