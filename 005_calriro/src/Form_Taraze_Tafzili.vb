' Collects criteria for a report: two account rows, a document-number or document-date range, two
' amounts and three option lists, then shows, prints or exports the report form chosen in
' ComboBox4. Enter moves focus forward through the fields in a fixed order and Up moves back,
' skipping TextBoxX1 and TextBoxX4 whenever ComboBox1 has disabled them. F1 on an account box
' opens a modal lookup after setting the public noe tag or a filter string on the lookup form, and
' resets them once the lookup closes. The range boxes are prefilled with min/max queries on
' sanad1, filtered by the shared values id_salmali, code_a, code_sh, code_b, code_da and code_dy.
' Option Compare Text makes every Trim(...) = Trim(Items(n)) test below case-insensitive.
Option Compare Text
Imports System.Data.OleDb
Imports Janus.Data
Imports DevComponents.DotNetBar

Public Class Form_Taraze_Tafzili
    ''' <summary>
    ''' Code parts for the first account row (TextBox11, TextBox13, TextBoxX1). Reset and
    ''' ComboBox1's change set them to zero, and each F1 lookup below opens only once the part it
    ''' needs is above zero.
    ''' </summary>
    Public g1, k1, m1, t1 As Integer
    ''' <summary>
    ''' The same parts for the second account row (TextBox12, TextBox14, TextBoxX4), used the same
    ''' way in that row's F1 filters.
    ''' </summary>
    Public g2, k2, m2, t2 As Integer
    ''' <summary>
    ''' Set just before a modal lookup opens and put back to 0 after it closes: 1 from TextBox5, 2
    ''' from TextBox7, 3 from TextBox11, 4 from TextBox12, 5 from TextBox13, 6 from TextBox14.
    ''' Because ShowDialog blocks, the nonzero value lasts exactly as long as the lookup is open.
    ''' </summary>
    Public noe As Integer
    Public t12, t22 As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' TextBox6 and TextBox8 never keep focus: entering either one passes it to BindingNavigator1,
    ''' so only code fills them.
    ''' </summary>
    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.Enter, TextBox8.Enter
        Me.ActiveControl = Me.BindingNavigator1
    End Sub

    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox9.KeyPress, TextBox10.KeyPress
        ' Only digit keys and Backspace get through in the number and amount boxes. Any other
        ' character is replaced by Chr(0), which cancels the keystroke.
        If Not IsNumeric(e.KeyChar) And Not e.KeyChar = vbBack Then e.KeyChar = Chr(0)
    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        ' Mirrors the start date into the end date, so a one-day range needs a single entry; the
        ' end box can still be edited afterwards.
        TextBox4.Text = TextBox3.Text
    End Sub
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged

    End Sub

    ''' <summary>
    ''' Choosing the number range enables the number boxes, clears the date boxes and prefills both
    ''' ranges from the data.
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

                    ' These are the lowest and highest document numbers for the current filter.
                    ' TextBox2 must be set after TextBox1, because TextBox1's TextChanged copies
                    ' its value into TextBox2.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

                Catch ex As Exception

                End Try
                Try

                    ' Takes the earliest date of the first document and the latest date of the
                    ' last one. Val turns an empty or non-numeric box into 0: "12" gives
                    ' code_s='12', while "" gives code_s='0'.
                    TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  code_s='" & Val(TextBox1.Text) & "'  and    salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where    code_s='" & Val(TextBox2.Text) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

                Catch ex As Exception

                End Try

                ' Focuses the start number with its text selected, so typing replaces it.
                Me.ActiveControl = TextBox1
                TextBox1.SelectAll()

            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' In date mode the number boxes are disabled and cleared. The date boxes get the earliest and
    ''' latest date over all matching documents, with no number filter.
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

                ' TextBox3 goes before TextBox4 because TextBox3's TextChanged would overwrite
                ' TextBox4.
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.Int16)

            Catch ex As Exception

            End Try
            Me.ActiveControl = TextBox3
            TextBox3.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state. It runs on every Shown and from ToolStripButton4.
    ''' </summary>
    Private Sub reset()
        TextBox12.Clear()
        TextBox13.Clear()
        TextBox11.Clear()
        TextBox14.Clear()
        ' With these at zero, the F1 lookups on TextBox11 through TextBoxX4 do nothing until codes
        ' are filled again.
        g1 = 0
        g2 = 0
        k1 = 0
        k2 = 0
        m1 = 0
        m2 = 0
        t1 = 0
        t2 = 0
        ' Setting RadioButton2, then RadioButton1, then RadioButton2 makes each CheckedChanged
        ' handler run even if a button was already checked, because assigning an unchanged Checked
        ' value raises no event. The number range is queried first, then cleared as the date range
        ' loads.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox5.Focus()
        ' Item 3 is the last of the four entries that ComboBox4_SelectedIndexChanged loads into
        ' ComboBox2.
        ComboBox2.Text = Trim(ComboBox2.Items(3))
        ComboBox4.Text = Trim(ComboBox4.Items(0))
        ComboBox29.Text = Trim(ComboBox29.Items(0))
        ' A change of SelectedIndex raises ComboBox4_SelectedIndexChanged, which clears and
        ' refills ComboBox2, so ComboBox2's text is set again right after.
        ComboBox4.SelectedIndex = 0
        ComboBox2.Text = Trim(ComboBox2.Items(3))
        ComboBox1.Focus()
        ' If the index changes, this raises ComboBox1_SelectedIndexChanged, which disables
        ' TextBoxX1 and TextBoxX4 for index 0 and clears the account fields again.
        ComboBox1.SelectedIndex = 0

        TextBoxX4.Clear()
        TextBoxX1.Clear()
        TextBoxX3.Clear()
        TextBoxX2.Clear()
    End Sub
    Private Sub Form_Taraze_Tafzili_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' Despite its name, this handles the form's Shown event, so the form is reset each time it
    ''' appears.
    ''' </summary>
    Private Sub Form_Taraze_Kol_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        reset()
    End Sub

    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Dim amount As Decimal
        ' Strips any commas, then re-formats with thousand separators: typing 1234567 shows
        ' 1,234,567. Text that does not parse stays as typed.
        If Decimal.TryParse(Replace(TextBox9.Text, ",", ""), amount) Then
            TextBox9.Text = Format(amount, "###,###,###,###,###,###,###,###")
        End If
        ' Reassigning Text moves the caret to the start, so it is put back at the end to let
        ' typing continue.
        TextBox9.SelectionStart = Len(TextBox9.Text)  'set cursor at end of the text
        ' Copies the first amount into the second, the same start-to-end mirroring used for
        ' numbers and dates.
        TextBox10.Text = TextBox9.Text
    End Sub

    Private Sub TextBox10_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Dim amount As Decimal
        If Decimal.TryParse(Replace(TextBox10.Text, ",", ""), amount) Then
            ' Same formatting as TextBox9. It also runs when TextBox9 copies its value into this
            ' box.
            TextBox10.Text = Format(amount, "###,###,###,###,###,###,###,###")
        End If
        TextBox10.SelectionStart = Len(TextBox10.Text)  'set cursor at end of the text
    End Sub

    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox4.KeyPress, ComboBox2.KeyPress, ComboBox29.KeyPress, ComboBox1.KeyPress

        ' Blocks every typed character, so these combo boxes change only by selection or by the
        ' Delete handlers below.
        e.KeyChar = Chr(0)
    End Sub

    Private Sub ComboBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyUp


        ' Delete puts the box back to its first item.
        If e.KeyCode = Keys.Delete Then
            ComboBox4.Text = Trim(ComboBox4.Items(0))
        End If
        ' F6 prints through Form_Show_Taraz2, with the method chosen by ComboBox4's item: 0 uses
        ' print_4, 1 print, 2 print_6, 3 print_8. The tests are separate Ifs, so two items with
        ' equal trimmed text would both print.
        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then Form_Show_Taraz2.print()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then Form_Show_Taraz2.print_4()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then Form_Show_Taraz2.print_6()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then Form_Show_Taraz2.print_8()
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
    End Sub
    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp


        ' Delete resets to item 0 here, although reset selects item 3.
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items(0))
        End If
        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then Form_Show_Taraz2.print()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then Form_Show_Taraz2.print_4()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then Form_Show_Taraz2.print_6()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then Form_Show_Taraz2.print_8()
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
    End Sub
    ''' <summary>
    ''' Shows the report form that matches ComboBox4's item, modally: 0 Form_Show_Taraz4, 1
    ''' Form_Show_Taraz2, 2 Form_Show_Taraz6, 3 Form_Show_Taraz8. Text matching none of them shows
    ''' nothing.
    ''' </summary>
    Private Sub nomayash()
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then
            Form_Show_Taraz4.ShowDialog()
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then
            Form_Show_Taraz2.ShowDialog()
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then
            Form_Show_Taraz6.ShowDialog()
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then
            Form_Show_Taraz8.ShowDialog()
        Else
        End If
    End Sub
    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        nomayash()
    End Sub

    ''' <summary>
    ''' Mirrors the start number into the end number. TextChanged fires before KeyUp, so after
    ''' typing in TextBox1 both date queries in TextBox2a_KeyUp use the same number.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub

    Private Sub TextBox5_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.F1 Then
            noe = 1
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If


        ' Enter moves on to TextBox11, passing over TextBox6, which cannot hold focus anyway.
        If e.KeyCode = Keys.Enter Then Me.TextBox11.Focus()
        If e.KeyCode = Keys.Up Then Me.ComboBox1.Focus()

    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F1 Then
            noe = 2
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            ' Up goes back to TextBoxX1 only when ComboBox1 has enabled it; otherwise it goes to
            ' TextBox13.
            If Me.TextBoxX1.Enabled Then
                Me.TextBoxX1.Focus()
            Else
                Me.TextBox13.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Then Me.TextBox12.Focus()
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown

        If e.KeyCode = Keys.Up Then
            ' Up from the start number returns to TextBoxX4 or, when that is disabled, to
            ' TextBox14; the same rule applies from TextBox3.
            If Me.TextBoxX4.Enabled Then
                Me.TextBoxX4.Focus()
            Else
                Me.TextBox14.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Then Me.TextBox2.Focus()
    End Sub
    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then Me.TextBox1.Focus()
        If e.KeyCode = Keys.Enter Then Me.TextBox9.Focus()
    End Sub
    Private Sub TextBox9_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up returns to whichever range end is active in the current radio mode.
            If Me.RadioButton1.Checked Then
                Me.TextBox2.Focus()
            Else
                Me.TextBox4.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Then Me.TextBox10.Focus()
    End Sub
    Private Sub TextBox10_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox10.KeyDown
        If e.KeyCode = Keys.Up Then Me.TextBox9.Focus()
        If e.KeyCode = Keys.Enter Then Me.ComboBox4.Focus()
    End Sub
    Private Sub ComboBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyDown


        If e.KeyCode = Keys.Up Then Me.TextBox10.Focus()

        If e.KeyCode = Keys.Enter Then Me.ComboBox2.Focus()
    End Sub
    Private Sub ComboBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown


        If e.KeyCode = Keys.Up Then Me.ComboBox4.Focus()
        If e.KeyCode = Keys.Enter Then Me.ComboBox29.Focus()
    End Sub
    Private Sub TextBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Up Then

            If Me.TextBoxX4.Enabled Then
                Me.TextBoxX4.Focus()
            Else
                Me.TextBox14.Focus()
            End If
        End If
        If e.KeyCode = Keys.Enter Then Me.TextBox4.Focus()
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then Me.TextBox3.Focus()
        If e.KeyCode = Keys.Enter Then Me.TextBox9.Focus()
    End Sub
    Private Sub TextBox11_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox11.KeyDown
        ' The lookup opens only once g1 is set. The filter limits it to the chosen parts: g1 = 5
        ' and k1 = 12 give " and code_g=5 and code_k=12". code_m_h keeps that value after the
        ' dialog closes, until the next F1 sets it.
        If e.KeyCode = Keys.F1 And g1 > 0 Then
            Form_Entekhabe_Hesab_koli.code_m_h = " and code_g=" & g1 & " and code_k=" & k1
            noe = 3
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If


        If e.KeyCode = Keys.Up Then Me.TextBox5.Focus()
        If e.KeyCode = Keys.Enter Then Me.TextBox13.Focus()
    End Sub
    Private Sub TextBox13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox13.KeyDown
        ' Needs m1 above zero, and adds code_m to the first row's code_g/code_k filter.
        If e.KeyCode = Keys.F1 And m1 > 0 Then
            Form_Entekhabe_Hesab_koli.code_m_h = " and code_g=" & g1 & " and code_k=" & k1 & " and code_m=" & m1
            noe = 5
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then Me.TextBox11.Focus()
        If e.KeyCode = Keys.Enter Then
            If Me.TextBoxX1.Enabled Then
                Me.TextBoxX1.Focus()
            Else
                Me.TextBox7.Focus()
            End If
        End If
    End Sub
    Private Sub TextBoxX1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX1.KeyDown
        ' Opens the second lookup form with a filter down to code_t and a caller name that tells
        ' the two rows apart ("...1" here, "...2" from TextBoxX4). Both values are emptied once
        ' the modal dialog closes.
        If e.KeyCode = Keys.F1 And t1 > 0 Then
            Form_entakhab_hasab_t_2.noe_entakhab = "Form_Taraze_Tafzili1"
            Form_entakhab_hasab_t_2.shart = " and code_g=" & g1 & " and code_k=" & k1 & " and code_m=" & m1 & " and code_t=" & t1
            Form_entakhab_hasab_t_2.ShowDialog()
            Form_entakhab_hasab_t_2.shart = ""
            Form_entakhab_hasab_t_2.noe_entakhab = ""
        End If
        If e.KeyCode = Keys.Up Then Me.TextBox13.Focus()
        If e.KeyCode = Keys.Enter Then Me.TextBox7.Focus()
    End Sub
    Private Sub TextBox12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyDown
        ' Second-row version of TextBox11's F1, using g2 and k2.
        If e.KeyCode = Keys.F1 And g2 > 0 Then
            Form_Entekhabe_Hesab_koli.code_m_h = " and code_g=" & g2 & " and code_k=" & k2
            noe = 4
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If


        If e.KeyCode = Keys.Up Then Me.TextBox7.Focus()
        If e.KeyCode = Keys.Enter Then Me.TextBox14.Focus()
    End Sub
    Private Sub TextBox14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox14.KeyDown
        If e.KeyCode = Keys.F1 And m2 > 0 Then
            Form_Entekhabe_Hesab_koli.code_m_h = " and code_g=" & g2 & " and code_k=" & k2 & " and code_m=" & m2
            noe = 6
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then Me.TextBox12.Focus()
        ' Enter goes to TextBoxX4 when it is enabled. Otherwise it goes straight to the active
        ' range start: TextBox1 in number mode, TextBox3 in date mode.
        If e.KeyCode = Keys.Enter Then
            If Me.TextBoxX4.Enabled Then
                Me.TextBoxX4.Focus()
            Else
                If Me.RadioButton1.Checked = True Then Me.TextBox1.Focus() Else Me.TextBox3.Focus()
            End If
        End If
    End Sub
    Private Sub TextBoxX4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxX4.KeyDown
        ' Second-row version of TextBoxX1's F1, built from g2, k2, m2 and t2.
        If e.KeyCode = Keys.F1 And t2 > 0 Then
            Form_entakhab_hasab_t_2.noe_entakhab = "Form_Taraze_Tafzili2"
            Form_entakhab_hasab_t_2.shart = " and code_g=" & g2 & " and code_k=" & k2 & " and code_m=" & m2 & " and code_t=" & t2
            Form_entakhab_hasab_t_2.ShowDialog()
            Form_entakhab_hasab_t_2.shart = ""
            Form_entakhab_hasab_t_2.noe_entakhab = ""
        End If
        If e.KeyCode = Keys.Up Then Me.TextBox14.Focus()
        If e.KeyCode = Keys.Enter Then
            If Me.RadioButton1.Checked = True Then Me.TextBox1.Focus() Else Me.TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' On each key release in either number box, the date boxes are queried again for the typed
    ''' numbers, so the dates follow the number range. TextBox2_KeyUp also handles both boxes, so F6
    ''' and F9 work from them too.
    ''' </summary>
    Private Sub TextBox2a_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox2.KeyUp
        Try

            TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  code_s='" & Val(TextBox1.Text) & "'  and    salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where    code_s='" & Val(TextBox2.Text) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)

        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Handles F6 and F9 from the text boxes, radio buttons and navigator, with the same item
    ''' mapping as ComboBox4_KeyUp.
    ''' </summary>
    Private Sub TextBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox12.KeyUp, TextBox11.KeyUp, TextBox10.KeyUp, TextBox9.KeyUp, TextBox8.KeyUp, TextBox7.KeyUp, TextBox6.KeyUp, TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, TextBox2.KeyUp, TextBox1.KeyUp, TextBox14.KeyUp, TextBox13.KeyUp, TextBoxX4.KeyUp, TextBoxX1.KeyUp, BindingNavigator1.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp
        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then Form_Show_Taraz2.print()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then Form_Show_Taraz2.print_4()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then Form_Show_Taraz2.print_6()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then Form_Show_Taraz2.print_8()
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
    End Sub

    ''' <summary>
    ''' Toolbar print, using the same item-to-method mapping as F6.
    ''' </summary>
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then Form_Show_Taraz2.print()
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then Form_Show_Taraz2.print_4()
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then Form_Show_Taraz2.print_6()
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then Form_Show_Taraz2.print_8()
    End Sub

    Private Sub ComboBox29_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyDown

        If e.KeyCode = Keys.Up Then Me.ComboBox2.Focus()
        If e.KeyCode = Keys.Enter Then
            ' Enter on the last option leaves the fields and selects ToolStripButton3, whose click
            ' shows the report.
            Me.ActiveControl = Me.BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    Private Sub ComboBox29_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox29.Text = Trim(ComboBox29.Items(0))
        End If
        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then Form_Show_Taraz2.print()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then Form_Show_Taraz2.print_4()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then Form_Show_Taraz2.print_6()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then Form_Show_Taraz2.print_8()
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' Opens a help page under the folder held in buffer; an exception from starting it is
            ' ignored.
            Process.Start(buffer + "\helpSh\Help_Shahrdari_files\Page2777.htm")

        Catch ex As Exception

        End Try
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Index 0 disables TextBoxX1 and TextBoxX4, and the navigation handlers then skip them.
        ' Any index change also clears both account rows and sets their codes to zero.
        If ComboBox1.SelectedIndex = 0 Then
            TextBoxX4.Enabled = False
            TextBoxX1.Enabled = False
        Else
            TextBoxX4.Enabled = True
            TextBoxX1.Enabled = True
        End If
        TextBox12.Clear()
        TextBox13.Clear()
        TextBox11.Clear()
        TextBox14.Clear()
        g1 = 0
        g2 = 0
        k1 = 0
        k2 = 0
        m1 = 0
        m2 = 0
        t1 = 0
        t2 = 0


        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        TextBox9.Clear()
        TextBox10.Clear()
        TextBox5.Focus()
        ' Items(3) throws when ComboBox2 holds fewer than four items; the Try lets the clearing
        ' below still run.
        Try
            ComboBox2.Text = Trim(ComboBox2.Items(3))
        Catch ex As Exception

        End Try
        TextBoxX4.Clear()
        TextBoxX1.Clear()
        TextBoxX3.Clear()
        TextBoxX2.Clear()
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        If e.KeyCode = Keys.Enter Then Me.TextBox5.Focus()

    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = Trim(ComboBox1.Items(0))
        End If
        If e.KeyCode = Keys.F6 Then
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then Form_Show_Taraz2.print()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then Form_Show_Taraz2.print_4()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then Form_Show_Taraz2.print_6()
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then Form_Show_Taraz2.print_8()
        End If
        If e.KeyCode = Keys.F9 Then
            nomayash()
        End If
    End Sub

    Private Sub ComboBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox4.SelectedIndexChanged
        ' Each of the four report choices loads the same four entries in the same order, so item 3
        ' is the same entry whichever report is chosen. Text that matches no item leaves ComboBox2
        ' unchanged.
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("اسناد موقت")
            ComboBox2.Items.Add("اسناد پیش نویس")
            ComboBox2.Items.Add("اسناد دائم")
            ComboBox2.Items.Add("کلیه اسناد")
        Else
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("اسناد موقت")
                ComboBox2.Items.Add("اسناد پیش نویس")
                ComboBox2.Items.Add("اسناد دائم")
                ComboBox2.Items.Add("کلیه اسناد")
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("اسناد موقت")
                ComboBox2.Items.Add("اسناد پیش نویس")
                ComboBox2.Items.Add("اسناد دائم")
                ComboBox2.Items.Add("کلیه اسناد")
            End If
            If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then
                ComboBox2.Items.Clear()
                ComboBox2.Items.Add("اسناد موقت")
                ComboBox2.Items.Add("اسناد پیش نویس")
                ComboBox2.Items.Add("اسناد دائم")
                ComboBox2.Items.Add("کلیه اسناد")
            End If
        End If

    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' For the Excel export, the matching report form's db_show fills its grid first, using the
        ' same item mapping as nomayash. The export runs only when that grid has rows, so an empty
        ' result exports nothing.
        If Trim(ComboBox4.Text) = Trim(ComboBox4.Items(0)) Then
            Form_Show_Taraz4.db_show()
            If Form_Show_Taraz4.DataGridView1.Rows.Count > 0 Then ClsFunction.ExportToExcelKoli(Form_Show_Taraz4.DataGridView1, "")
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items(1)) Then
            Form_Show_Taraz2.db_show()
            If Form_Show_Taraz2.DataGridView1.Rows.Count > 0 Then ClsFunction.ExportToExcelKoli(Form_Show_Taraz2.DataGridView1, "")
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items(2)) Then
            Form_Show_Taraz6.db_show()
            If Form_Show_Taraz6.DataGridView1.Rows.Count > 0 Then ClsFunction.ExportToExcelKoli(Form_Show_Taraz6.DataGridView1, "")
        ElseIf Trim(ComboBox4.Text) = Trim(ComboBox4.Items(3)) Then
            Form_Show_Taraz8.db_show()
            If Form_Show_Taraz8.DataGridView1.Rows.Count > 0 Then ClsFunction.ExportToExcelKoli(Form_Show_Taraz8.DataGridView1, "")
        Else
        End If
    End Sub
End Class
