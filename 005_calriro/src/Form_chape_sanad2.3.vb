' Lets the user pick a voucher print layout and steers keyboard focus through the form's inputs.
' The Shown handler fills ComboBox7 with layouts, and NoeMali decides which optional items are
' added. It then sets the default text, which raises ComboBox7's TextChanged handler. That handler
' shows ComboBox6 and locks TextBox3/TextBox4 for the monthly layouts, and restores them for all
' other layouts. Option Compare Text makes the string comparisons in that handler
' case-insensitive.
Option Compare Text
Partial Public Class Form_chape_sanad2
    Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' The item order is relied on elsewhere: index 0 is the default, and index 8 is the
   ''' monthly layout for every accounting type.
   ''' </summary>
   Private Sub Form_chape_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ComboBox7.Items.Clear()
        ComboBox7.Items.Add("مطابق باسند")
        ComboBox7.Items.Add("سطح کل")
        ComboBox7.Items.Add("سطح کل و معین")
        ComboBox7.Items.Add("سطح کل و معین و تفصیلی")
        ComboBox7.Items.Add("کلیه سطوح - افقی")
        ComboBox7.Items.Add("کلیه سطوح - عمودی")
        ComboBox7.Items.Add("کلیه سطوح - مطابق ردیف")
        ComboBox7.Items.Add("کلیه سطوح - جمع")
        ComboBox7.Items.Add("سند ماهانه")
        ' With NoeMali 3 the list holds 12 items, with 4 it holds 10, and otherwise 11. Index 9 is
        ' the extra monthly item only in the last case.
        If Not (NoeMali = 3 Or NoeMali = 4) Then
            ComboBox7.Items.Add("سند ماهانه - قدیم")
        End If
        If (NoeMali = 3) Then
            ComboBox7.Items.Add("مطابق با سند عمودی")
            ComboBox7.Items.Add("کلیه سطوح - عمودی بدون شرح2")
        End If
        ComboBox7.Items.Add("کلیه سطوح - عمودی - بدون شرح3")

        RadioButton2.Checked = True
        RadioButton1.Checked = True
        ' This assignment raises ComboBox7_TextChanged, which sets the initial visibility of
        ' ComboBox6, LabelX2 and ch1.
        ComboBox7.Text = Trim(ComboBox7.Items(0))
        ' ComboBox6 must already hold at least one item, or this line throws.
        ComboBox6.Text = Trim(ComboBox6.Items(0))
        TextBox1.SelectAll()
    End Sub


   Private Sub ComboBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox7.TextChanged
     
        ' ch1 is cleared and hidden on every change. Only the monthly branch for NoeMali other
        ' than 3 or 4 shows it again.
        ch1.Checked = False
        ch1.Visible = False
        Try
            If NoeMali = 3 Or NoeMali = 4 Then

                If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(8)) Then
                    ' The text is blanked first, so it changes even if it already held item 0.
                    ComboBox6.Text = ""
                    ComboBox6.Text = Trim(ComboBox6.Items(0))
                    ' A monthly layout forces RadioButton2 and locks RadioButton1, TextBox3 and
                    ' TextBox4 so the user cannot change them.
                    RadioButton2.Checked = True
                    RadioButton1.Enabled = False
                    LabelX2.Visible = True
                    ComboBox6.Visible = True
                    TextBox3.Enabled = False
                    TextBox4.Enabled = False
                Else

                    RadioButton1.Enabled = True
                    ' TextBox3/TextBox4 are re-enabled only when RadioButton2 is checked.
                    ' Otherwise they keep their current state.
                    If RadioButton2.Checked Then
                        TextBox3.Enabled = True
                        TextBox4.Enabled = True
                    End If
                    LabelX2.Visible = False
                    ComboBox6.Visible = False

                End If

            Else
                ' Any exception from the index lookups is caught here, and the catch leaves the
                ' form in the non-monthly state.
                Try


                    ' Here both index 8 and index 9 count as monthly layouts. Or evaluates both
                    ' sides, so Items(9) is read even when index 8 matches.
                    If Trim(ComboBox7.Text) = Trim(ComboBox7.Items(8)) Or Trim(ComboBox7.Text) = Trim(ComboBox7.Items(9)) _
                        Then
                        ComboBox6.Text = ""
                        ComboBox6.Text = Trim(ComboBox6.Items(0))
                        RadioButton2.Checked = True
                        RadioButton1.Enabled = False
                        LabelX2.Visible = True
                        ComboBox6.Visible = True
                        TextBox3.Enabled = False
                        TextBox4.Enabled = False
                        ch1.Checked = False
                        ch1.Visible = True
                    Else

                        RadioButton1.Enabled = True
                        If RadioButton2.Checked Then
                            TextBox3.Enabled = True
                            TextBox4.Enabled = True
                        End If
                        LabelX2.Visible = False
                        ComboBox6.Visible = False

                    End If
                Catch ex As Exception

                    RadioButton1.Enabled = True
                    If RadioButton2.Checked Then
                        TextBox3.Enabled = True
                        TextBox4.Enabled = True
                    End If
                    LabelX2.Visible = False
                    ComboBox6.Visible = False


                End Try
            End If

        Catch ex As Exception
        End Try


    End Sub


    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter moves forward and Up moves back, giving a keyboard chain TextBox1 → TextBox2 →
            ' ComboBox7.
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()

        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox7.Focus()
        End If
    End Sub


    ''' <summary>
    ''' TextBox3 and TextBox4 form a second chain that also ends at ComboBox7.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub


    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox7.Focus()
        End If
    End Sub

 

    Private Sub ComboBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox7.KeyDown
        ' Enter goes to ComboBox6 only while it is shown for a monthly layout. Every other
        ' layout goes to the print button.
        If e.KeyCode = Keys.Enter And Not ComboBox6.Visible Then
            ' The active control is set to the navigator strip first, so selecting its print
            ' button actually moves focus into the strip.
            Me.ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
        ' Moving focus to the strip does not change ComboBox6.Visible, so at most one of the two
        ' branches runs.
        If e.KeyCode = Keys.Enter And ComboBox6.Visible Then
            ComboBox6.Focus()
        End If
    End Sub
    Private Sub ComboBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox6.KeyDown
        ' Enter on ComboBox6, the last input, jumps straight to the print button.
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            PrintToolStripButton.Select()
        End If
    End Sub

End Class
