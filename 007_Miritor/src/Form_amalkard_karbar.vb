' Collects filter criteria for a report over g_karbaran records and opens that report in a Crystal
' viewer. The inputs form a keyboard chain: Enter moves to the next control, Up moves back, and F6
' prints from any field. Date boxes reformat themselves as the user types and copy their value
' into the paired end box, so a range starts out as a single day. The print routine turns each
' filled criterion into a selection-formula clause kept in the s fields, then appends those
' clauses to fixed company and fiscal-year conditions. The reset routine clears those fields and
' the inputs, and it runs when the form is first shown.
Imports fensaro
Public Class Form_amalkard_karbar
    ''' <summary>
    ''' Each s field is either empty or a clause starting with " and ", so print can concatenate any
    ''' combination of them after its base conditions.
    ''' </summary>
    Public s1, s2, s3, s4, s5, s6, s7, s8, s9 As String
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    Private Sub reset()
        s1 = "" : s2 = "" : s3 = "" : s4 = "" : s5 = "" : s6 = "" : s7 = ""
        s8 = "" : s9 = ""
        TextBox1.Clear() : TextBox11.Clear() : TextBox2.Clear() : TextBox3.Clear()
        TextBox4.Clear() : TextBox5.Clear() : TextBox6.Clear() : TextBox7.Clear()
        ' Item 0 of each combo box is the starting choice; print builds a specific clause only
        ' when SelectedIndex is above 0.
        TextBox8.Clear() : ComboBox1.Text = Trim(ComboBox1.Items.Item(0))
        ComboBox2.Text = Trim(ComboBox2.Items.Item(0)) : TextBox1.Focus()
    End Sub
    ''' <summary>
    ''' Shared by the numeric boxes. Replacing KeyChar with Chr(0) swallows the keystroke, so only
    ''' numeric characters and backspace reach the box.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox4.KeyPress, TextBox3.KeyPress
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then
            e.KeyChar = Chr(0)
        End If
    End Sub
    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Slashes are stripped and the digits are regrouped, so typing 14020105 shows 1402/01/05.
        ' Assigning Text moves the caret to the start, so SelectionStart is pushed to the end to
        ' let typing continue. Assigning Text also raises TextChanged again, but reformatting
        ' already formatted text yields the same string, so the loop settles.
        TextBox5.Text = Format(Val(Replace(TextBox5.Text, "/", "")), "####/##/##") : TextBox5.SelectionStart = Len(TextBox5.Text)
        ' Copies the start date into the end date, so the range defaults to one day until the end
        ' is edited.
        TextBox6.Text = TextBox5.Text
    End Sub
    Private Sub TextBox6_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        TextBox6.Text = Format(Val(Replace(TextBox6.Text, "/", "")), "####/##/##") : TextBox6.SelectionStart = Len(TextBox6.Text)
    End Sub
    Private Sub TextBox7_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        TextBox7.Text = Format(Val(Replace(TextBox7.Text, "/", "")), "####/##/##") : TextBox7.SelectionStart = Len(TextBox7.Text)
        ' Same start-to-end copy for the second date range.
        TextBox8.Text = TextBox7.Text
    End Sub
    Private Sub TextBox8_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        TextBox8.Text = Format(Val(Replace(TextBox8.Text, "/", "")), "####/##/##") : TextBox8.SelectionStart = Len(TextBox8.Text)
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' F1 opens Form_karbar modally from the first field.
            Form_karbar.ShowDialog()
        End If


    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox1.Focus()
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox5.Focus()
        End If
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox4.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox6.Focus()
        End If
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox2.Focus()
        End If
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox6.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If
    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox8.Focus()
        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox11.Focus()
        End If
    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox8.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' Last stop in the Enter chain: focus leaves the fields for the navigator and lands on
            ' the print button.
            Me.ActiveControl = BindingNavigator1
            Me.PrintToolStripButton.Select()
        End If
    End Sub

    ''' <summary>
    ''' Runs reset once the form is visible, so the combo boxes already hold their items when
    ''' Items(0) is read.
    ''' </summary>
    Private Sub Form_amalkard_karbar_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub
    ''' <summary>
    ''' Builds the record selection formula from the inputs, fills the report parameters and shows
    ''' the report modally.
    ''' </summary>
    Private Sub print()
        If Trim(TextBox1.Text) <> "" Then
            ' Val turns the box text into a number, so the clause compares the field against an
            ' unquoted numeric literal.
            s1 = " and {g_karbaran.code_k}=" & Val(TextBox1.Text) & ""
        Else : s1 = ""
        End If
        If Trim(TextBox2.Text) <> "" Then
            ' Doubling apostrophes keeps a name that contains ' from closing the quoted literal
            ' early.
            s2 = " and {g_karbaran.name_k}='" & Replace(Trim(TextBox2.Text), "'", "''") & "'"
        Else : s2 = ""
        End If
        If ComboBox1.SelectedIndex > 0 Then
            s3 = " and {g_karbaran.noe_m}='" & Trim(ComboBox1.Text) & "' "

        Else : s3 = " and ( {g_karbaran.noe_m}='ورود اطلاعات ماهانه'  or {g_karbaran.noe_m}='ورود اطلاعات ماهانه'  or {g_karbaran.noe_m}='سند حقوق'  or {g_karbaran.noe_m}='سند پرداخت حقوق'    )"
        End If
        If Trim(TextBox3.Text) <> "" And Trim(TextBox4.Text) <> "" Then
            ' Uses Crystal's "in a to b" range, which needs both ends; with either box blank there
            ' is no number filter.
            s4 = " and {g_karbaran.sh_m_as} in " & Trim(TextBox3.Text) & " to " & Trim(TextBox4.Text) & ""
        Else : s4 = ""
        End If
        ' Dates count as valid only if shamsi_to_miliadi.tabdil converts them into something
        ' IsDate accepts. The clause itself keeps the original text, so records are compared
        ' against the strings as typed.
        If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox5.Text))) And IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox6.Text))) Then
            s5 = " and {g_karbaran.date_m_as} in '" & Trim(TextBox5.Text) & "' to '" & Trim(TextBox6.Text) & "'"
        Else : s5 = ""
        End If
        If ComboBox2.SelectedIndex > 0 Then
            s6 = " and {g_karbaran.amal}='" & Trim(ComboBox2.Text) & "' "
        Else : s6 = ""
        End If
        If IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox7.Text))) And IsDate(shamsi_to_miliadi.tabdil(Trim(TextBox8.Text))) Then
            s7 = " and ({g_karbaran.date_amal_as} in '" & Trim(TextBox7.Text) & "' to '" & Trim(TextBox8.Text) & "') "
        Else : s7 = ""
        End If
        If Trim(TextBox11.Text) <> "" Then
            ' Wraps the text in * wildcards for a contains match, so abc becomes like '*abc*'.
            s8 = " and {g_karbaran.sharh_amal} like '*" & Replace(Trim(TextBox11.Text), "'", "''") & "*'"
        Else : s8 = ""
        End If

        Dim r As New g_karbaran
        ' The fresh report instance goes through rep_set.seting before any parameters or formula
        ' are set on it.
        rep_set.seting(r)

        r.SetParameterValue("tarikh", set_data.date_roze)
        r.SetParameterValue("salmali", set_data.salsalmali())
        r.SetParameterValue("name_sh", set_data.name_shercat)
        ' When NoeMali is 3, the moshakhasat parameter gets four modPublic names on separate
        ' lines; otherwise it gets an empty string.
        If set_narmafzar.NoeMali = 3 Then
            r.SetParameterValue("moshakhasat", modPublic.name_a & Environment.NewLine & modPublic.name_sh & Environment.NewLine & modPublic.name_b & Environment.NewLine & modPublic.name_da)
        Else
            r.SetParameterValue("moshakhasat", "")
        End If

        ' Base conditions scope the records to the current code_da, code_dy and fiscal year from
        ' set_data and exclude code_k values of 0 or less. The optional clauses follow in a fixed
        ' order.
        r.RecordSelectionFormula = "{g_karbaran.code_k} > 0   and {g_karbaran.code_da}='" & Trim(set_data.code_da) & "' and   {g_karbaran.code_dy}='" & Trim(set_data.code_dy) & "'  and {g_karbaran.salmali}=" & Trim(set_data.id_salmali) & s1 & s3 & s4 & s5 & s6 & s7 & s8 & s9
        ' Uses the default Form_gozaresh instance; ShowDialog blocks until the viewer closes.
        Form_gozaresh.CrystalReportViewer1.ReportSource = r
        Form_gozaresh.ShowDialog()
    End Sub
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        Call print()
    End Sub

    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' The upper bound follows the lower one, so a single number is selected unless TextBox4 is
        ' changed afterwards.
        TextBox4.Text = TextBox3.Text
    End Sub
    ''' <summary>
    ''' F6 prints from any of the text boxes or from the navigator.
    ''' </summary>
    Private Sub TextBox11_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyUp, TextBox8.KeyUp, TextBox7.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub
    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub

    Private Sub TextBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        ' Focus entering TextBox2 is redirected to Button1 at once, so tabbing or clicking never
        ' leaves the caret in it.
        Me.ActiveControl = Button1
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox1.KeyPress
        ' Every typed character is swallowed, so the combo boxes change only through list
        ' selection or the Delete handling below.
        e.KeyChar = Chr(0)
    End Sub


    Private Sub ComboBox1_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ' Delete puts the box back to its first item, the same starting choice that reset
            ' sets.
            ComboBox1.Text = Trim(ComboBox1.Items.Item(0))
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub


    Private Sub ComboBox2_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items.Item(0))
        End If
        If e.KeyCode = Keys.F6 Then
            Call print()
        End If
    End Sub


    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        ' Clears all criteria and returns focus to TextBox1 without closing the form.
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try

        Catch ex As Exception

        End Try
    End Sub
End Class
