' Gathers account fields, either a range of document codes or a range of dates, an amount pair and
' three option lists, then hands off to other forms to show, print or export. Choosing a range
' mode fills its boxes from min/max queries on sanad1, filtered by the shared values id_salmali,
' code_a, code_sh, code_b, code_da and code_dy, and clears the other mode. Several TextChanged
' handlers copy a start box into its end box, so the order in which boxes are set matters. The
' selected index of ComboBox4 picks which of Form_Show_Taraz4, 2, 6 or 8 is shown or exported and
' which print method runs. Option Compare Text makes those item comparisons ignore case.
Option Compare Text
Imports System.Data.OleDb
Imports Excel = Microsoft.Office.Interop.Excel
Public Class Form_Taraze_Kol

    ''' <summary>
    ''' Public so other forms can read them. reset sets g1, g2, k1 and k2 back to 0. noe is nonzero
    ''' only while an F1 selection dialog is open.
    ''' </summary>
    Public g1, g2, k1, k2, noe As Integer
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' TextBox6 and TextBox8 never keep focus: entering either one passes it straight on to
    ''' Button1.
    ''' </summary>
    Private Sub TextBoxX1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.Enter, TextBox6.Enter
        Me.ActiveControl = Button1
    End Sub
    ''' <summary>
    ''' Only digits and Backspace get through in the code and amount boxes. Any other key has its
    ''' character blanked so it is not typed. Pasted text is not filtered here.
    ''' </summary>
    Private Sub TextBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress, TextBox10.KeyPress, TextBox9.KeyPress, TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> Chr(Keys.Back) Then
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Keeps the end date equal to the start date while the start is being typed. Anything written
    ''' to TextBox3 afterwards also overwrites TextBox4.
    ''' </summary>
    Private Sub TextBox3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox4.Text = TextBox3.Text
    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
      
    End Sub

    ''' <summary>
    ''' Code-range mode. It enables the code boxes and disables and clears the date boxes. It then
    ''' loads the lowest and highest code_s for the current filter values. Next it loads the
    ''' earliest date of the first code and the latest date of the last code. A failed lookup only
    ''' leaves its boxes unchanged.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        Try

            If RadioButton1.Checked = True Then
                TextBox1.Enabled = True
                TextBox2.Enabled = True

                TextBox3.Enabled = False
                TextBox4.Enabled = False

                ' Clearing TextBox3 already empties TextBox4 through the mirror handler. The
                ' second line makes sure of it.
                TextBox3.Text = ""
                TextBox4.Text = ""
                Try


                    ' TextBox1 must be filled before TextBox2. Its TextChanged copies the minimum
                    ' into TextBox2, which the max query then overwrites. The reverse order would
                    ' leave both boxes holding the minimum.
                    TextBox1.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox2.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try

                Try


                    ' Val turns an empty or non-numeric box into 0. So with no codes found, the
                    ' date lookups run for code_s = 0.
                    TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  code_s='" & Val(TextBox1.Text) & "'  and    salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                    TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where    code_s='" & Val(TextBox2.Text) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                Catch ex As Exception

                End Try
                ' Puts the caret in the start code with its text selected, so typing replaces the
                ' loaded minimum.
                Me.ActiveControl = Me.TextBox1
                TextBox1.SelectAll()
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Re-reads the date range after every key release in either code box. This keeps TextBox3 and
    ''' TextBox4 matched to the codes as typed. TextBox3 is set first, so its mirror into TextBox4
    ''' is then replaced by the max date.
    ''' </summary>
    Private Sub TextBox2a_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyUp, TextBox1.KeyUp
        Try

            TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where  code_s='" & Val(TextBox1.Text) & "'  and    salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where    code_s='" & Val(TextBox2.Text) & "'  and   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Date-range mode, the reverse of code-range mode. It enables the date boxes, clears the code
    ''' boxes, and loads the earliest and latest date_s for the current filter values without a code
    ''' restriction.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then

            TextBox3.Enabled = True
            TextBox4.Enabled = True

            TextBox1.Enabled = False
            TextBox2.Enabled = False

            ' Clearing TextBox1 also empties TextBox2 through TextBox1_TextChanged.
            TextBox1.Text = ""
            TextBox2.Text = ""

            Try


                ' As in code mode, the min is written before the max because TextBox3 mirrors into
                ' TextBox4.
                TextBox3.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
                TextBox4.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try

            Me.ActiveControl = Me.TextBox3
            TextBox3.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Returns the form to its starting state and is run whenever it is shown or the toolbar reset
    ''' button is clicked. Both radio handlers run, and date mode is left selected with its full
    ''' range loaded. All four combo boxes must hold enough items for the fixed indexes used, or
    ''' Items.Item throws.
    ''' </summary>
    Public Sub reset()
        g1 = 0
        g2 = 0
        k1 = 0
        k2 = 0
        ' RadioButton1 takes the check away and RadioButton2 then gets it back. Because of this,
        ' RadioButton2 changes state and its CheckedChanged reloads the dates even if it was
        ' already checked. A single assignment to an already checked button raises no event.
        RadioButton2.Checked = True
        RadioButton1.Checked = True
        RadioButton2.Checked = True
        TextBox5.Clear()
        TextBox6.Clear()
        TextBox7.Clear()
        TextBox8.Clear()
        ' Clearing TextBox9 also empties TextBox10 through TextBox9_TextChanged, but an already
        ' empty TextBox9 raises no TextChanged, so TextBox10 is cleared here as well.
        TextBox9.Clear()
        TextBox10.Clear()


        TextBox5.Focus()
        ' Item 3 is the fourth entry of the list that ComboBox4_SelectedIndexChanged builds.
        ComboBox2.Text = Trim(ComboBox2.Items.Item(3))
        ComboBox4.Text = Trim(ComboBox4.Items.Item(0))
        ComboBox29.Text = Trim(ComboBox29.Items.Item(0))
        ' Selecting index 0 can run ComboBox4_SelectedIndexChanged, which clears and refills
        ' ComboBox2. That can drop its text, so item 3 is set again below.
        ComboBox4.SelectedIndex = 0
        ComboBox2.Text = Trim(ComboBox2.Items.Item(3))
        Me.TextBox5.Focus()
    End Sub
    ''' <summary>
    ''' Shown runs after the form and its controls exist, so the queries and focus calls in reset
    ''' can work.
    ''' </summary>
    Private Sub Form_Taraze_Kol_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()

  
    End Sub

    ''' <summary>
    ''' Adds thousands separators as an amount is typed, e.g. 1234567 becomes 1,234,567. Commas are
    ''' removed first so already formatted text parses again. The pattern has no decimal part, so
    ''' fractions are not shown. Setting Text re-enters this handler, but that second pass yields
    ''' the same string.
    ''' </summary>
    Private Sub TextBox9_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox9.TextChanged
        Dim amount As Decimal
        If Decimal.TryParse(Replace(TextBox9.Text, ",", ""), amount) Then
            TextBox9.Text = Format(amount, "###,###,###,###,###,###,###,###")
            ' Rewriting the text would otherwise put the caret where the added commas moved it.
            ' Sending it to the end lets typing continue.
            TextBox9.SelectionStart = Len(TextBox9.Text)
        End If
        ' The second amount follows the first. Text that does not parse is still copied as is.
        TextBox10.Text = TextBox9.Text

    End Sub

    ''' <summary>
    ''' Same formatting as TextBox9. It handles both direct typing and the copy that TextBox9 pushes
    ''' in.
    ''' </summary>
    Private Sub TextBox10_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox10.TextChanged
        Dim amount As Decimal
        If Decimal.TryParse(Replace(TextBox10.Text, ",", ""), amount) Then
            TextBox10.Text = Format(amount, "###,###,###,###,###,###,###,###")
            TextBox10.SelectionStart = Len(TextBox10.Text)
        End If

    End Sub

    ''' <summary>
    ''' None of the three option lists accept typed characters, so their text can only come from
    ''' their items or from code.
    ''' </summary>
    Private Sub ComboBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox2.KeyPress, ComboBox29.KeyPress, ComboBox4.KeyPress
        e.KeyChar = ""
    End Sub

    ''' <summary>
    ''' Delete puts the report type back to item 0. F6 prints and F9 shows, both for the selected
    ''' type.
    ''' </summary>
    Private Sub ComboBox4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox4.KeyUp

        If e.KeyCode = Keys.Delete Then
            ComboBox4.Text = Trim(ComboBox4.Items.Item(0))
        End If
        If (e.KeyCode = Keys.F6) Then

            ' Item 1 runs print, item 0 print_4, item 2 print_6 and item 3 print_8, all on
            ' Form_Show_Taraz2. The checks are separate Ifs, so text matching no item prints
            ' nothing.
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
    ''' Same keys as ComboBox4_KeyUp, except Delete resets this list to item 0 rather than the item
    ''' 3 that reset chooses.
    ''' </summary>
    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp

        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items.Item(0))
        End If

        If (e.KeyCode = Keys.F6) Then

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
    ''' Opens the form that matches ComboBox4 as a modal dialog: item 0 opens Form_Show_Taraz4, 1
    ''' opens Form_Show_Taraz2, 2 opens Form_Show_Taraz6 and 3 opens Form_Show_Taraz8. Text matching
    ''' none of them opens nothing.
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
    ''' Keeps the end code equal to the start code while it is typed. The user can then widen the
    ''' range in TextBox2.
    ''' </summary>
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        TextBox2.Text = TextBox1.Text
    End Sub

    ''' <summary>
    ''' F1 opens the selection dialog with noe set to 1. ShowDialog blocks until it closes, so noe
    ''' stays 1 for the dialog's whole lifetime and is 0 again afterwards. Enter and Up move through
    ''' the fields in a fixed chain: TextBox5, TextBox7, the active range pair, the amounts,
    ''' ComboBox4, ComboBox2, ComboBox29 and the toolbar.
    ''' </summary>
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        If e.KeyCode = Keys.F1 Then
            noe = 1
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Enter Then
            TextBox7.Focus()
        End If
    End Sub
    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.F1 Then
            ' Same as TextBox5, but noe is 2 while the dialog is open, marking TextBox7 as the
            ' field that opened it.
            noe = 2
            Form_Entekhabe_Hesab_koli.ShowDialog()
            noe = 0
        End If
        If e.KeyCode = Keys.Up Then
            TextBox5.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' Enter goes to whichever range pair is enabled, so focus never lands on a disabled
            ' box.
            If RadioButton1.Checked = True Then
                TextBox1.Focus()
            Else
                TextBox3.Focus()
            End If
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then
            TextBox7.Focus()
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
    Private Sub TextBox9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox9.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up goes back to the end of whichever range is active.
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
            TextBox7.Focus()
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

    ''' <summary>
    ''' One shared F6/F9 handler for all text boxes and both radio buttons. F6 and F9 therefore work
    ''' from anywhere in the form without first moving to the combo boxes. TextBox1 and TextBox2
    ''' also run TextBox2a_KeyUp on the same key release.
    ''' </summary>
    Private Sub TextBox5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyUp, TextBox4.KeyUp, TextBox3.KeyUp, TextBox2.KeyUp, TextBox8.KeyUp, TextBox6.KeyUp, TextBox10.KeyUp, TextBox9.KeyUp, TextBox1.KeyUp, TextBox7.KeyUp, RadioButton2.KeyUp, RadioButton1.KeyUp


        If (e.KeyCode = Keys.F6) Then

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
    ''' The print button uses the same index-to-method mapping as the F6 key.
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

    Private Sub ComboBox29_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyDown
        If e.KeyCode = Keys.Up Then
            ComboBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Then
            ' A ToolStripButton is not a control and cannot be ActiveControl. So the strip is
            ' activated first and the button is then selected, and Enter from the last field lands
            ' on the show button.
            Me.ActiveControl = BindingNavigator1
            ToolStripButton3.Select()
        End If
    End Sub

    ''' <summary>
    ''' Delete resets this list to its first item. F6 and F9 behave as in the other handlers.
    ''' </summary>
    Private Sub ComboBox29_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyUp
        If e.KeyCode = Keys.Delete Then
            ComboBox29.Text = Trim(ComboBox29.Items.Item(0))
        End If

        If (e.KeyCode = Keys.F6) Then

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

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            Dim path As String

            ' The page lies under the folder held in set_data.buffer. Process.Start opens it with
            ' the program the shell associates with .htm files. A missing file or folder is
            ' swallowed by the Catch.
            path = set_data.buffer & "\helpSh\Help_Shahrdari_files\Page591.htm"
            System.Diagnostics.Process.Start(path)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Every one of the four report types refills ComboBox2 with the same four entries. Text
    ''' matching no item leaves the list as it was. Clearing the items can drop ComboBox2's current
    ''' text, so callers set it again afterwards.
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
    ''' Runs db_show on the form that matches ComboBox4 and then exports that form's DataGridView1
    ''' with ExportToExcelKoli. When the grid has no rows, nothing is exported. The mapping of index
    ''' to form is the same as in nomayash.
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
