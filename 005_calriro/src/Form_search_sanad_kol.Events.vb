Option Compare Text

' Handlers of the voucher search form that nothing joined, after its sibling Form_search_sanad and
' the filter forms (Form_Taraze_Tafzili, Form_Taraze_Jame). F1 in an account box opens
' Form_Entekhabe_Hesab with noe naming the box (1 to 3: first side at kol, moein, tafsili depth;
' 4 to 6: second side), and in a tafsili-2 or linked-group box Form_Entekhabe_Hesab_koli with the
' noe_frm that picker answers to. Enter/Down go to the next box, Up to the previous one. The search
' itself, its print and its Excel layouts are Form_yafte_sanad_kol's (data_show, print).
Partial Public Class Form_search_sanad_kol

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Form_yafte_sanad_kol.print()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        excel(1)
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        excel(2)
    End Sub

    ''' <summary>The lines found, in Excel layout n of Form_yafte_sanad_kol.data_show.</summary>
    Private Sub excel(ByVal n As Integer)
        Form_yafte_sanad_kol.data_show(True, n)
        If Form_yafte_sanad_kol.dtexicl IsNot Nothing Then ClsFunction.ExportToExcelDt(Form_yafte_sanad_kol.dtexicl, Me.Text)
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' The same help pages as the results form.
        Try
            If NoeMali = 3 Then
                System.Diagnostics.Process.Start(buffer & "" & Form_Main_mali_a1.Helpe_Name & "help_Dehyari_files\Page564.htm")
            Else
                System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page3971.htm")
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub

    ''' <summary>"Remove filter": every box and the account bounds kept on Form_yafte_sanad_kol are emptied.</summary>
    Private Sub reset()
        For Each b As Control In New Control() {TextBox1, TextBox2, TextBox3, TextBox4, TextBox5, TextBox6, TextBox7, TextBox8, TextBoxX1, TextBoxX2,
                                               TextBox13, TextBox14, TextBox15, TextBox16, TextBox9, TextBox10, TextBox11, TextBox12, TextBoxX3, TextBoxX4,
                                               t1, t2, t3, t4, t5, t6, TextBox17, TextBox18, TextBox19, TextBox20, TextBox22, TextBox23, TextBox24}
            b.Text = ""
        Next
        hesab1_pak()
        hesab2_pak()
        For Each c As ComboBox In New ComboBox() {ComboBox1, ComboBox2, ComboBox3}
            If c.Items.Count > 0 Then c.SelectedIndex = 0
        Next
        RadioButton1.Checked = True
    End Sub

    Private Sub hesab1_pak()
        With Form_yafte_sanad_kol
            .code_g1 = "0" : .code_k1 = "0" : .code_m1 = "0" : .code_t1 = "0" : .code_t12 = "0"
        End With
    End Sub

    Private Sub hesab2_pak()
        With Form_yafte_sanad_kol
            .code_g2 = "0" : .code_k2 = "0" : .code_m2 = "0" : .code_t2 = "0" : .code_t22 = "0"
        End With
    End Sub

    ''' <summary>
    ''' Voucher numbers or dates, as in the trial balance filters: the chosen basis's boxes take
    ''' input and start at the year's first and last voucher (or date), the other pair is emptied.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged
        If Not DirectCast(sender, RadioButton).Checked Then Exit Sub
        Dim sanad As Boolean = RadioButton1.Checked
        TextBox1.Enabled = sanad
        TextBox2.Enabled = sanad
        TextBox3.Enabled = Not sanad
        TextBox4.Enabled = Not sanad
        ' Not while the designer code builds the form: the ranges are read once it is shown.
        If Not Me.IsHandleCreated Then Exit Sub
        If sanad Then
            TextBox3.Text = "" : TextBox4.Text = ""
            ' TextBox1 first: its TextChanged copies it into TextBox2.
            TextBox1.Text = sanad1_hadd("min(code_s)", Nothing)
            TextBox2.Text = sanad1_hadd("max(code_s)", Nothing)
        Else
            TextBox1.Text = "" : TextBox2.Text = ""
            TextBox3.Text = sanad1_hadd("min(date_s)", Nothing)
            TextBox4.Text = sanad1_hadd("max(date_s)", Nothing)
        End If
    End Sub

    ''' <summary>The dates of the vouchers typed in TextBox1 and TextBox2, shown in TextBox3 and TextBox4.</summary>
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox2.KeyUp
        If Trim(TextBox1.Text) = "" Or Trim(TextBox2.Text) = "" Then Exit Sub
        TextBox3.Text = sanad1_hadd("min(date_s)", Val(TextBox1.Text))
        TextBox4.Text = sanad1_hadd("max(date_s)", Val(TextBox2.Text))
    End Sub

    ''' <summary>One aggregate over this year's vouchers (of one voucher number when code_s is given).</summary>
    Private Function sanad1_hadd(ByVal agg As String, ByVal code_s As Object) As String
        Try
            Using cmd As New SqlClient.SqlCommand("select " & agg & " from sanad1 where salmali=@salmali and code_a=@code_a and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy" &
                                                  If(code_s Is Nothing, "", " and code_s=@code_s"), ClsFunction.setcon())
                cmd.Parameters.AddWithValue("@salmali", Val(id_salmali))
                cmd.Parameters.AddWithValue("@code_a", code_a & "")
                cmd.Parameters.AddWithValue("@code_sh", code_sh & "")
                cmd.Parameters.AddWithValue("@code_b", code_b & "")
                cmd.Parameters.AddWithValue("@code_da", code_da & "")
                cmd.Parameters.AddWithValue("@code_dy", code_dy & "")
                If code_s IsNot Nothing Then cmd.Parameters.AddWithValue("@code_s", CInt(code_s))
                Return Trim(cmd.ExecuteScalar() & "")
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>F9 shows, F6 prints and Esc closes from any box, as the toolbar's texts say.</summary>
    Private Sub Keys_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, TextBox4.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, TextBox9.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp, TextBox13.KeyUp, TextBox14.KeyUp, TextBox15.KeyUp, TextBox16.KeyUp, TextBox17.KeyUp, TextBox18.KeyUp, TextBox19.KeyUp, TextBox20.KeyUp, TextBox22.KeyUp, TextBox23.KeyUp, TextBox24.KeyUp, TextBoxX1.KeyUp, TextBoxX2.KeyUp, TextBoxX3.KeyUp, TextBoxX4.KeyUp, t1.KeyUp, t2.KeyUp, t3.KeyUp, t4.KeyUp, t5.KeyUp, t6.KeyUp, ComboBox1.KeyUp, ComboBox2.KeyUp, ComboBox3.KeyUp
        If e.KeyCode = Keys.F9 Then ToolStripButton3_Click(sender, e)
        If e.KeyCode = Keys.F6 Then PrintToolStripButton_Click(sender, e)
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ' The order Enter/Down and Up walk through.
    Private Function tartib() As Control()
        Return New Control() {TextBox1, TextBox2, TextBox3, TextBox4,
                              TextBox7, TextBox6, TextBox5, TextBoxX1, TextBox15, TextBox14, TextBox13, TextBoxX2,
                              TextBox9, TextBoxX3, t1, t2, t3, TextBox11, TextBoxX4, t4, t5, t6,
                              TextBox22, TextBox23, TextBox17, TextBox18, ComboBox1, TextBox24, ComboBox3, ComboBox2, TextBox19, TextBox20}
    End Function

    Private Sub bero(ByVal c As Control, ByVal gam As Integer)
        Dim l() As Control = tartib()
        Dim i As Integer = Array.IndexOf(l, c) + gam
        While i >= 0 And i < l.Length AndAlso Not l(i).Enabled
            i += gam
        End While
        If i >= 0 And i < l.Length Then l(i).Focus()
    End Sub

    Private Sub entekhab_hesab(ByVal n As Integer)
        noe = n
        Form_Entekhabe_Hesab.ShowDialog()
        noe = 0
    End Sub

    Private Sub entekhab_vabaste(ByVal name As String)
        Form_Entekhabe_Hesab_koli.noe_frm = name
        Form_Entekhabe_Hesab_koli.ShowDialog()
        Form_Entekhabe_Hesab_koli.noe_frm = ""
    End Sub

    Private Sub Box_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown, TextBox2.KeyDown, TextBox3.KeyDown, TextBox4.KeyDown, TextBox7.KeyDown, TextBox6.KeyDown, TextBox5.KeyDown, TextBoxX1.KeyDown, TextBox15.KeyDown, TextBox14.KeyDown, TextBox13.KeyDown, TextBoxX2.KeyDown, TextBox9.KeyDown, TextBoxX3.KeyDown, t1.KeyDown, t2.KeyDown, t3.KeyDown, TextBox11.KeyDown, TextBoxX4.KeyDown, t4.KeyDown, t5.KeyDown, t6.KeyDown, TextBox22.KeyDown, TextBox23.KeyDown, TextBox17.KeyDown, TextBox18.KeyDown, ComboBox1.KeyDown, TextBox24.KeyDown, ComboBox3.KeyDown, ComboBox2.KeyDown, TextBox19.KeyDown, TextBox20.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim picks As New Dictionary(Of Object, Integer) From {{TextBox7, 1}, {TextBox6, 2}, {TextBox5, 3}, {TextBox15, 4}, {TextBox14, 5}, {TextBox13, 6}}
            Dim names As New Dictionary(Of Object, String) From {{TextBoxX1, "t2_1"}, {TextBoxX2, "t2_2"}, {TextBox9, "g_v1"}, {TextBox11, "g_v2"}, {TextBoxX3, "z_v1"}, {TextBoxX4, "z_v2"},
                                                                 {t1, "m1_1"}, {t2, "m2_1"}, {t3, "m3_1"}, {t4, "m1_2"}, {t5, "m2_2"}, {t6, "m3_2"}}
            If picks.ContainsKey(sender) Then entekhab_hesab(picks(sender))
            If names.ContainsKey(sender) Then entekhab_vabaste("Form_search_sanad_kol_" & names(sender))
        End If
        ' In a combo Up and Down pick the item; Enter goes on.
        Dim combo As Boolean = TypeOf sender Is ComboBox
        If e.KeyCode = Keys.Up And Not combo Then bero(DirectCast(sender, Control), -1)
        If e.KeyCode = Keys.Enter Or (e.KeyCode = Keys.Down And Not combo) Then
            If sender Is TextBox20 Then
                ToolStripButton3_Click(sender, e)
            Else
                bero(DirectCast(sender, Control), 1)
            End If
        End If
    End Sub

    Private Sub Number_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox9.KeyPress, TextBox11.KeyPress, TextBox17.KeyPress, TextBox18.KeyPress, TextBox22.KeyPress, TextBox23.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = ControlChars.Back Then
            e.KeyChar = Chr(0)
        End If
    End Sub

    Private Sub ComboBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox1.KeyPress, ComboBox2.KeyPress, ComboBox3.KeyPress
        ' The combos take only their own items.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ComboBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp, ComboBox2.KeyUp, ComboBox3.KeyUp
        Dim c As ComboBox = DirectCast(sender, ComboBox)
        If e.KeyCode = Keys.Delete And c.Items.Count > 0 Then c.SelectedIndex = 0
    End Sub

    ' A start value is copied into its end value, so one entry searches a single value.
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox17_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        TextBox18.Text = TextBox17.Text
    End Sub

    Private Sub TextBox22_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox22.TextChanged
        TextBox23.Text = TextBox22.Text
    End Sub

    ' Emptying an account box drops that side's account bound.
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged, TextBox6.TextChanged
        If Trim(TextBox7.Text) = "" And Trim(TextBox6.Text) = "" Then
            TextBox8.Clear()
            hesab1_pak()
        End If
    End Sub

    Private Sub TextBox15_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox15.TextChanged, TextBox14.TextChanged
        If Trim(TextBox15.Text) = "" And Trim(TextBox14.Text) = "" Then
            TextBox16.Clear()
            hesab2_pak()
        End If
    End Sub

    ''' <summary>The names are filled by the pickers only.</summary>
    Private Sub Name_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Enter, TextBox10.Enter, TextBox12.Enter, TextBox16.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub

End Class
