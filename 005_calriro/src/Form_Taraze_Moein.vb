' Collects report criteria and hands them to the report forms. There are two account pairs, picked
' on F1 through Form_Entekhabe_Hesab_koli. There is a range either of document numbers
' (RadioButton1) or of dates (RadioButton2), seeded with min and max values read from sanad1 using
' the shared values id_salmali and code_a to code_dy. There is also an amount pair and a report
' choice in ComboBox4. The position (0 to 3) of ComboBox4's current entry picks which report form
' F9 shows, which print method F6 runs and which grid ToolStripButton9 exports. Enter and Up walk
' focus along a fixed chain from TextBox5 to ToolStripButton3, and Option Compare Text makes every
' trimmed combo-text comparison below case-insensitive.
Option Compare Text
Public Class Form_Taraze_Moein
    ''' <summary>
    ''' g1 and k1 (and g2 and k2 for the second box) are zeroed by reset and read only by the F1
    ''' handlers of TextBox11 and TextBox12. While g1 or g2 is zero, F1 in the matching box does
    ''' nothing.
    ''' </summary>
    Public g1 As Integer
    Public g2 As Integer
    Public k1 As Integer
    Public k2 As Integer
    Public m1 As Integer
    Public m2 As Integer
    ''' <summary>
    ''' Set to 1, 2, 3 or 4 just before Form_Entekhabe_Hesab_koli opens modally from TextBox5,
    ''' TextBox7, TextBox11 or TextBox12, and put back to 0 when ShowDialog returns.
    ''' </summary>
    Public noe As Integer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' TextBox6 and TextBox8 never keep focus, since entering either passes it to Button1, so they
    ''' can't be typed into.
    ''' </summary>
    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter, TextBox8.Enter
        Me.ActiveControl = Button1
    End Sub
    ''' <summary>
    ''' Shared key filter for the number-range and amount boxes: only digit characters and Backspace
    ''' pass, and any other key's character is overwritten. Typed amounts therefore carry no commas
    ''' of their own.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox1.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' The end date follows the start date until TextBox4 is edited, so a new start gives an equal
    ''' range.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Document-number mode: the date boxes are disabled and cleared, then both ranges are seeded
    ''' from sanad1. Each lookup is wrapped so that a failed query leaves the boxes as they were.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try

            If RadioButton1.Checked = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True
                TextBox3.Enabled = False
                TextBox4.Enabled = False
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try
                    ' The lowest and highest code_s for the shared filter. The maximum must be
                    ' written second, because setting TextBox1 also copies its text into TextBox2
                    ' through TextBox1_TextChanged.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.Int16)

                Catch ex As Exception

                End Try

                Try
                    ' Dates of the boundary documents: the earliest date_s of the first number and
                    ' the latest of the last. Val makes "" into 0 and "12a" into 12. TextBox4 is
                    ' assigned after TextBox3 because TextBox3_TextChanged copies into it.
                    TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  code_s='" & Val(TextBox1.Text) & "'  and    salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where    code_s='" & Val(TextBox2.Text) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

                Catch ex As Exception

                End Try
                ' Focus goes to the first number with its text selected, so typing replaces it.
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Reruns both date lookups on every key release in TextBox1 or TextBox2, so the disabled date
    ''' boxes track the number range as it is typed. These keys also reach BindingNavigator1_KeyUp.
    ''' </summary>
    Private Sub TextBox2a_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp, TextBox1.KeyUp
        Try
            TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  code_s='" & Val(TextBox1.Text) & "'  and    salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where    code_s='" & Val(TextBox2.Text) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Date mode: the number boxes are disabled and cleared, and the date boxes get the earliest
    ''' and latest date_s over all matching sanad1 rows, with no number restriction.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged

        If RadioButton2.Checked = True Then
            TextBox3.Enabled = True
            TextBox4.Enabled = True
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Text = ""
            TextBox2.Text = ""
            Try
                ' Same order rule as in number mode: the start is set first, since its TextChanged
                ' copies into TextBox4, and the maximum overwrites that copy.
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If

    End Sub


    ''' <summary>
    ''' Restores defaults: empty account and amount boxes, zeroed g1, g2, k1 and k2, date mode with
    ''' fresh dates, the first entries of ComboBox4 and ComboBox29, and the fourth entry of
    ''' ComboBox2.
    ''' </summary>
    Private Sub reset()
        TextBox11.Clear()
        TextBox12.Clear()
        g1 = 0
        g2 = 0
        k1 = 0
        k2 = 0
        ' The sequence 2, 1, 2 forces a real CheckedChanged on RadioButton2 last. If RadioButton2
        ' was already checked, the first line raises nothing, RadioButton1 fills the number range,
        ' and the last line clears it and reloads the dates. A single assignment would leave the
        ' dates stale.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()


        ' Clearing TextBox9 also clears TextBox10 through TextBox9_TextChanged's empty branch, but
        ' an already empty TextBox9 raises no TextChanged, so TextBox10 is cleared here as well.
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox5.Focus()
        ' The first ComboBox2 assignment is guarded, since its list may hold fewer than four
        ' entries at this point.
        Try
            ComboBox2.Text = Trim(ComboBox2.Items.Item(3))
        Catch ex As Exception

        End Try
        ComboBox4.Text = Trim(ComboBox4.Items.Item(0))
        ComboBox29.Text = Trim(ComboBox29.Items.Item(0))
        ' Index 0 lets ComboBox4_SelectedIndexChanged rebuild ComboBox2 with four entries whenever
        ' the index changes. The unguarded assignment that follows then selects the last of those
        ' entries.
        ComboBox4.SelectedIndex = 0
        ComboBox2.Text = Trim(ComboBox2.Items.Item(3))
        TextBox5.Focus()

    End Sub

    ''' <summary>
    ''' Runs on every showing, not just the first, so reopening the form starts from defaults.
    ''' </summary>
    Private Sub Form_Taraze_Kol_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        reset()
    End Sub

    ''' <summary>
    ''' Thousands-separator formatting for the first amount. For example, typing 1234567 strips to
    ''' "1234567", parses, becomes "1,234,567", and is copied into TextBox10. A text that won't
    ''' parse as Decimal is left unchanged.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        If Trim(Replace(TextBox9.Text, ",", "")) = "" Then
            TextBox10.Text = ""
            Exit Sub
        End If
        Dim amount As Decimal
        If Not Decimal.TryParse(Replace(TextBox9.Text, ",", ""), amount) Then Exit Sub
        ' Setting Text re-enters this handler. The second pass produces the same string, and
        ' assigning an identical Text raises no further TextChanged, so the recursion stops.
        ' Because every placeholder is #, an amount of 0 formats to an empty string, and the
        ' re-entry then clears TextBox10.
        TextBox9.Text = Format(amount, "###,###,###,###,###,###,###,###")
        ' Replacing Text moves the caret to the start, so it is put after the last character for
        ' typing to continue at the end.
        TextBox9.SelectionStart = Len(TextBox9.Text)
        TextBox10.Text = TextBox9.Text
    End Sub

    ''' <summary>
    ''' Same formatting as TextBox9, but nothing is copied onward, and an empty box just exits so it
    ''' stays empty.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        If Trim(Replace(TextBox10.Text, ",", "")) = "" Then
            Exit Sub
        End If
        Dim amount As Decimal
        If Not Decimal.TryParse(Replace(TextBox10.Text, ",", ""), amount) Then Exit Sub
        TextBox10.Text = Format(amount, "###,###,###,###,###,###,###,###")
        TextBox10.SelectionStart = Len(TextBox10.Text)

    End Sub

    ''' <summary>
    ''' Typing is blocked in all three combo boxes, so their text changes only through list
    ''' selection or code. This keeps the text-to-item comparisons matching.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox4.KeyPress, ComboBox29.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Delete returns ComboBox4 to its first entry. F6 maps the entry's position to a print method
    ''' on Form_Show_Taraz2: item 1 to print, item 0 to print_4, item 2 to print_6 and item 3 to
    ''' print_8. The checks are separate Ifs, so two entries with equal trimmed text would run both
    ''' methods.
    ''' </summary>
    Private Sub ComboBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox4.Text = Trim(ComboBox4.Items.Item(0))
        End If

        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
                Form_Show_Taraz2.print()
            End If

            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
                Form_Show_Taraz2.print_4()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
                Form_Show_Taraz2.print_6()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
                Form_Show_Taraz2.print_8()
            End If

        End If

        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If


    End Sub

    ''' <summary>
    ''' Delete returns ComboBox2 to its first entry, not the fourth that reset picks. F6 and F9 act
    ''' on ComboBox4's choice exactly as in ComboBox4_KeyUp.
    ''' </summary>
    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items.Item(0))
        End If

        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
                Form_Show_Taraz2.print()
            End If

            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
                Form_Show_Taraz2.print_4()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
                Form_Show_Taraz2.print_6()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
                Form_Show_Taraz2.print_8()
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If

    End Sub

    ''' <summary>
    ''' Shows one report form modally: item 0 opens Form_Show_Taraz4, 1 opens Form_Show_Taraz2, 2
    ''' opens Form_Show_Taraz6 and 3 opens Form_Show_Taraz8. Items are read in order until one
    ''' matches, so ComboBox4 needs as many entries as the checks reach. Text matching none of the
    ''' four does nothing.
    ''' </summary>
    Private Sub nomayash()
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
            Form_Show_Taraz4.ShowDialog()
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
            Form_Show_Taraz2.ShowDialog()

        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
            Form_Show_Taraz6.ShowDialog()
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
            Form_Show_Taraz8.ShowDialog()
        Else

        End If
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayash()
    End Sub

    ''' <summary>
    ''' The end number follows the start until TextBox2 is edited.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text

    End Sub


    ''' <summary>
    ''' F1 opens the account picker with noe = 1. Enter moves to TextBox11, the next stop in the
    ''' focus chain.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown

        If e.KeyCode = Keys.F1 Then
            noe = 1
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Enter Then

            TextBox11.Focus()

        End If

    End Sub

    ''' <summary>
    ''' F1 opens the picker with noe = 2. Up goes back to TextBox11, and Enter goes on to TextBox12.
    ''' </summary>
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F1 Then
            noe = 2
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            TextBox11.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox12.Focus()
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox12.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox9.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Up returns to the end of whichever range is active: TextBox2 in number mode, TextBox4 in
    ''' date mode.
    ''' </summary>
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then
            If RadioButton1.Checked = True Then
                TextBox2.Focus()
            Else
                TextBox4.Focus()
            End If

        End If
        If e.KeyCode = Keys.Enter Then
            TextBox10.Focus()
        End If
    End Sub

    Private Sub TextBox10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox9.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox4.Focus()
        End If
    End Sub


    Private Sub ComboBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox10.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox2.Focus()
        End If
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox4.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ComboBox29.Focus()
        End If
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox12.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox4.Focus()
        End If
    End Sub

    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox3.Focus()
        End If

        If e.KeyCode = Keys.Enter Then
            TextBox9.Focus()
        End If
    End Sub

    Private Sub TextBox11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        ' F1 acts only after g1 is above zero, and passes the picker an extra filter clause. For
        ' example, g1 = 3 and k1 = 12 give " and code_g=3 and code_k=12".
        If e.KeyCode = Keys.F1 And g1 > 0 Then
            Form_Entekhabe_Hesab_koli.code_m_h = " and code_g=" & g1 & " and code_k=" & k1
            noe = 3
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Enter leads into the active range: TextBox1 in number mode, TextBox3 in date mode.
    ''' </summary>
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        If e.KeyCode = Keys.F1 And g2 > 0 Then
            Form_Entekhabe_Hesab_koli.code_m_h = " and code_g=" & g2 & " and code_k=" & k2
            noe = 4
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            If RadioButton1.Checked = True Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Lets F6 and F9 work from the listed boxes, the radio buttons and the navigator, with the
    ''' same item-to-method mapping as ComboBox4_KeyUp. The combo boxes repeat this logic in their
    ''' own KeyUp handlers.
    ''' </summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox6.KeyUp, TextBox7.KeyUp, TextBox8.KeyUp, TextBox9.KeyUp, RadioButton1.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, RadioButton2.KeyUp, TextBox10.KeyUp, TextBox11.KeyUp, TextBox12.KeyUp, BindingNavigator1.KeyUp

        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
                Form_Show_Taraz2.print()
            End If

            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
                Form_Show_Taraz2.print_4()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
                Form_Show_Taraz2.print_6()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
                Form_Show_Taraz2.print_8()
            End If

        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
    End Sub
    ''' <summary>
    ''' The toolbar print button uses the same index-to-method mapping as F6.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
            Form_Show_Taraz2.print()
        End If

        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
            Form_Show_Taraz2.print_4()
        End If
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
            Form_Show_Taraz2.print_6()
        End If
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
            Form_Show_Taraz2.print_8()
        End If
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged

    End Sub

    Private Sub TextBox5_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged

    End Sub

    ''' <summary>
    ''' Enter on the last field ends the chain by moving into the toolbar and selecting
    ''' ToolStripButton3, whose click runs nomayash.
    ''' </summary>
    Private Sub ComboBox29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()


        End If
    End Sub

    ''' <summary>
    ''' Delete returns ComboBox29 to its first entry. F6 and F9 behave as in the other combo boxes.
    ''' </summary>
    Private Sub ComboBox29_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox29.Text = Trim(ComboBox29.Items.Item(0))
        End If

        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
                Form_Show_Taraz2.print()
            End If

            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
                Form_Show_Taraz2.print_4()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
                Form_Show_Taraz2.print_6()
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
                Form_Show_Taraz2.print_8()
            End If
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If

    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub


    ''' <summary>
    ''' Opens the help page under the shared buffer path, and any failure to start it is ignored.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            System.Diagnostics.Process.Start(buffer & "\helpSh\Help_Shahrdari_files\Page594.htm")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' For any of ComboBox4's first four entries, ComboBox2 is rebuilt with the same four entries,
    ''' which drops its current selection. reset therefore sets ComboBox2's text after this runs.
    ''' Other text leaves ComboBox2 untouched.
    ''' </summary>
    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("اسناد موقت")
            ComboBox2.Items.Add("اسناد پیش نویس")
            ComboBox2.Items.Add("اسناد دائم")
            ComboBox2.Items.Add("کلیه اسناد")

        Else
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("اسناد موقت")
                ComboBox2.Items.Add("اسناد پیش نویس")
                ComboBox2.Items.Add("اسناد دائم")
                ComboBox2.Items.Add("کلیه اسناد")
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("اسناد موقت")
                ComboBox2.Items.Add("اسناد پیش نویس")
                ComboBox2.Items.Add("اسناد دائم")
                ComboBox2.Items.Add("کلیه اسناد")
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("اسناد موقت")
                ComboBox2.Items.Add("اسناد پیش نویس")
                ComboBox2.Items.Add("اسناد دائم")
                ComboBox2.Items.Add("کلیه اسناد")
            End If

        End If
    End Sub

    ''' <summary>
    ''' Excel export: db_show fills the chosen report form's grid without showing the form. The
    ''' export runs only when the grid has rows, and text matching none of the four entries does
    ''' nothing.
    ''' </summary>
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(0)) Then

            Form_Show_Taraz4.db_show()
            If Form_Show_Taraz4.DataGridView1.Rows.Count > 0 Then
                ClsFunction.ExportToExcelKoli(Form_Show_Taraz4.DataGridView1, "")
            End If

        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(1)) Then

            Form_Show_Taraz2.db_show()
            If Form_Show_Taraz2.DataGridView1.Rows.Count > 0 Then
                ClsFunction.ExportToExcelKoli(Form_Show_Taraz2.DataGridView1, "")
            End If
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(2)) Then

            Form_Show_Taraz6.db_show()
            If Form_Show_Taraz6.DataGridView1.Rows.Count > 0 Then
                ClsFunction.ExportToExcelKoli(Form_Show_Taraz6.DataGridView1, "")
            End If
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items.Item(3)) Then

            Form_Show_Taraz8.db_show()
            If Form_Show_Taraz8.DataGridView1.Rows.Count > 0 Then
                ClsFunction.ExportToExcelKoli(Form_Show_Taraz8.DataGridView1, "")
            End If

        Else

        End If


    End Sub
End Class
