' Dialog that gathers filter bounds for rows of sanad1 and then returns control to
' Form_moro_asnad1.db_show, which is called whenever the dialog closes, whether by Button3, by F3
' or by any other close. Text compare mode makes string comparisons in this class ignore case. The
' two radio buttons choose between a code_s range (TextBox16 to TextBox15) and a date_s range
' (TextBox17 to TextBox3), and each choice pre-fills its pair with the smallest and largest stored
' value for the current set_data context. The other bound pairs work the same way: typing in the
' lower box copies its value into the upper box, so one entry filters on a single value until the
' upper box is edited. KeyDown handlers link Enter, Down and Up into a fixed field order that ends
' at Button3.
Option Compare Text

Imports calriro.modPublic
Imports System.Data.SqlClient

Public Class Form_filter_asnad1
    ''' <summary>
    ''' The connection string is read from the main form's TextBox1 when this form instance is
    ''' constructed, so that text must already be filled in by then.
    ''' </summary>
    Dim con As New SqlConnection(Trim(Form_Main_mali_a1.TextBox1.Text))

   
    ''' <summary>
    ''' Refreshes the browsing form and closes; closing also raises FormClosed below, which calls
    ''' db_show once more.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Form_moro_asnad1.db_show()
        Me.Close()


    End Sub
    
    ''' <summary>
    ''' Returns every field to its starting state: amount, number and text boxes are emptied, check
    ''' boxes are cleared, the combos get their default entries, and the code_s range is made active
    ''' and pre-filled.
    ''' </summary>
    Sub reset()

        Me.TextBox1.Clear()
        Me.TextBox4.Clear()
        Me.TextBox5.Clear()
       
      
        TextBox8.Clear()
        Me.TextBox8.Clear()
        Me.TextBox2.Clear()
        Me.TextBox7.Clear()
        Me.TextBox6.Clear()
        ch1.Checked = False : Ch2.Checked = False
        Me.ComboBox3.Text = "هردو"
        Me.ComboBox2.Text = "همه"

        TextBox16.Enabled = True
        TextBox15.Enabled = True
        TextBox17.Enabled = False
        TextBox3.Enabled = False
        TextBox3.Text = ""
        TextBox17.Text = ""
        ' Any failure in the queries is swallowed, so the code boxes keep whatever was set before
        ' the failing call.
        Try
            ' If RadioButton1 was already checked, no CheckedChanged is raised, which is why the
            ' min and max queries are repeated here instead of relying on
            ' RadioButton1_CheckedChanged; if it was not checked, the handler runs too and the
            ' same queries run twice.
            RadioButton1.Checked = True

            ' The min must be written before the max, because TextBox16_TextChanged copies
            ' TextBox16 into TextBox15; with a min of 5 and a max of 40 the pair ends as 5 and 40,
            ' while the reverse order would leave both at 5.
            TextBox16.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            TextBox15.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
        Catch ex As Exception

        End Try
        ' Focus starts on the lower code bound with its text selected, so typing replaces the
        ' pre-filled minimum.
        Me.ActiveControl = TextBox16
        TextBox16.SelectAll()
    End Sub

    ''' <summary>
    ''' Runs on every close path, so the browsing form is refreshed even when the dialog is closed
    ''' from its title bar.
    ''' </summary>
    Private Sub Form_filter_asnad_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Form_moro_asnad1.db_show()
    End Sub

    ''' <summary>
    ''' Each time the form is shown, its fields are reset and the code range is pre-filled again.
    ''' </summary>
    Private Sub Formجستجو_سند17_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        reset()
    End Sub

    'textbox direction 
    Private Sub TextBox5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox5.KeyDown
        ' Up from the first amount box goes back to the upper bound of whichever range is active,
        ' since only one of TextBox15 and TextBox3 is enabled at a time.
        If e.KeyCode = Keys.Up Then
            If Me.RadioButton1.Checked Then
                TextBox15.Focus()
            End If
            If RadioButton2.Checked Then
                TextBox3.Focus()
            End If

        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = TextBox4
        End If
    End Sub
    Private Sub TextBox4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox4.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox5
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            Me.ActiveControl = TextBox6
        End If
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox4
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            Me.ComboBox2.Focus()

        End If
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Up Then

            TextBox7.Focus()


        End If
        ' Only Enter leaves this combo; Down opens its list instead, so arrow keys can still pick
        ' an item.
        If e.KeyCode = Keys.Return Then

            Me.ComboBox2.Focus()


        End If
        If e.KeyCode = Keys.Down Then

            Me.ComboBox3.DroppedDown = True
        End If
    End Sub
    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Up Then


            Me.ComboBox2.Focus()


        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then


            Me.ActiveControl = Button3

        End If
    End Sub
    'comma 
    Private Sub TextBox5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox5.TextChanged
        ' Commas are stripped before the check and the conversion, so a value already shown as
        ' 1,234 is parsed again as 1234; anything that is still not numeric after stripping
        ' empties the box.
        If Replace(TextBox5.Text, ",", "") <> "" And Not IsNumeric(Replace(TextBox5.Text, ",", "")) Then
            TextBox5.Text = ""
        End If
        If Replace(TextBox5.Text, ",", "") <> "" Then
            ' The pattern inserts group separators, so 1234567 becomes 1,234,567; it has no
            ' decimal part, so fractions are rounded away, and a value of 0 formats as an empty
            ' string. Moving the caret to the end lets further typing append after the reformatted
            ' text.
            TextBox5.Text = Format(CDec(Replace(TextBox5.Text, ",", "")), "###,###,###,###,###,###,###,###,###,###,###,###")
            TextBox5.SelectionStart = Len(TextBox5.Text)
        End If

        ' Copies the formatted lower amount into TextBox4, which then reformats itself through its
        ' own TextChanged handler.
        Me.TextBox4.Text = Me.TextBox5.Text

    End Sub
    ''' <summary>
    ''' Same reformatting as TextBox5, but nothing is copied onward from this box.
    ''' </summary>
    Private Sub TextBox4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        If Replace(TextBox4.Text, ",", "") <> "" And Not IsNumeric(Replace(TextBox4.Text, ",", "")) Then
            TextBox4.Text = ""
        End If
        If Replace(TextBox4.Text, ",", "") <> "" Then
            TextBox4.Text = Format(CDec(Replace(TextBox4.Text, ",", "")), "###,###,###,###,###,###,###,###,###,###,###,###")
            TextBox4.SelectionStart = Len(TextBox4.Text)
        End If

    End Sub

    'numric 
    Private Sub TextBox5_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox5.KeyPress, TextBox2.KeyPress, TextBox6.KeyPress
        ' Digits and backspace pass; any other key is replaced with the null character, which
        ' drops it. TextBox6 and TextBox2 share this rule through the Handles list.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub
    Private Sub TextBox4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox4.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub
    Private Sub TextBox6_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub TextBox7_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub TextBox13_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub TextBox12_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    Private Sub Button4_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F3 Then


        End If
    End Sub

    Private Sub ComboBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' Both code bounds accept only digits and backspace.
    ''' </summary>
    Private Sub TextBox16_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox16.KeyPress, TextBox15.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub
    Private Sub TextBox17_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox17.TextChanged
        ' Slashes are removed and Val reads the remaining digits as a number, which is then laid
        ' out in groups of four, two and two, so typing 12345678 shows 1234/56/78. The caret is
        ' moved to the end because replacing Text resets it.
        TextBox17.Text = Format(Val(Replace(TextBox17.Text, "/", "")), "####/##/##")
        TextBox17.SelectionStart = Len(TextBox17.Text)

        ' Mirrors the lower date into the upper date box, which applies the same layout in its own
        ' handler.
        TextBox3.Text = TextBox17.Text

    End Sub
    Private Sub TextBox3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox3.TextChanged
        TextBox3.Text = Format(Val(Replace(TextBox3.Text, "/", "")), "####/##/##")
        TextBox3.SelectionStart = Len(TextBox3.Text)
    End Sub
    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' CheckedChanged also fires when the button is unchecked, so the work runs only for the
        ' button that became checked. Choosing the code range disables and empties the date boxes,
        ' then fills the code boxes with the min and max code_s, min first for the same copy
        ' reason as in reset.
        If RadioButton1.Checked = True Then
            TextBox16.Enabled = True
            TextBox15.Enabled = True
            TextBox17.Enabled = False
            TextBox3.Enabled = False
            TextBox3.Text = ""
            TextBox17.Text = ""
            Try
                TextBox16.Text = objDbfunctions.FunQry("select min(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                TextBox15.Text = objDbfunctions.FunQry("select max(code_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try
            TextBox16.Focus()
            TextBox16.SelectAll()
        End If
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        ' Mirror of the code range: the code boxes are disabled and emptied, and the date boxes
        ' get the smallest and largest date_s for the same set_data filter. The min goes into
        ' TextBox17 first and is copied into TextBox3 before the max overwrites it.
        If RadioButton2.Checked = True Then
            TextBox17.Enabled = True
            TextBox3.Enabled = True
            TextBox16.Enabled = False
            TextBox15.Enabled = False
            TextBox16.Text = ""
            TextBox15.Text = ""
            Try
                TextBox17.Text = objDbfunctions.FunQry("select min (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
                TextBox3.Text = objDbfunctions.FunQry("select max (date_s) from sanad1 where   salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.Int16)
            Catch ex As Exception

            End Try

            TextBox17.Focus()
            TextBox17.SelectAll()

        End If
    End Sub

    ''' <summary>
    ''' Enter or Down moves through TextBox16, TextBox15, TextBox5, TextBox4, TextBox6, TextBox2,
    ''' TextBox8, TextBox7, ComboBox3, ComboBox2, TextBox1 and Button3; on the date path TextBox17
    ''' and TextBox3 take the place of the code boxes. Up walks the same chain backwards.
    ''' </summary>
    Private Sub TextBox16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox16.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            TextBox15.Focus()
        End If
    End Sub

    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then


            Me.ActiveControl = TextBox5
        End If
        If e.KeyCode = Keys.Up Then

            TextBox16.Focus()
        End If

    End Sub

    Private Sub TextBox17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox17.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then


            TextBox3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' From the upper date bound, Enter or Down joins the shared chain at TextBox5, the same place
    ''' TextBox15 leads to.
    ''' </summary>
    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then


            Me.ActiveControl = TextBox5
        End If
        If e.KeyCode = Keys.Up Then

            TextBox17.Focus()
        End If
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ComboBox3.Focus()


        End If

        ' Enter moves on to TextBox1, while Down opens the list, as in ComboBox3.
        If e.KeyCode = Keys.Return Then

            TextBox1.Focus()
        End If
        If e.KeyCode = Keys.Down Then

            Me.ComboBox2.DroppedDown = True
        End If
    End Sub

    Private Sub TextBox6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyDown
        If e.KeyCode = Keys.Up Then

            TextBox4.Focus()
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            TextBox2.Focus()
        End If
    End Sub

    Private Sub TextBox2_KeyDown_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        If e.KeyCode = Keys.Up Then

            TextBox6.Focus()
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then

            TextBox8.Focus()

        End If
    End Sub

    Private Sub TextBox8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox8.KeyDown
        If e.KeyCode = Keys.Up Then

            Me.ActiveControl = TextBox2
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then


            Me.ActiveControl = TextBox7
        End If

    End Sub

    Private Sub TextBox7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox7.KeyDown
        If e.KeyCode = Keys.Up Then


            Me.ActiveControl = TextBox8
        End If

        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then


            Me.ActiveControl = ComboBox3
        End If
    End Sub

    ''' <summary>
    ''' Same comma formatting as TextBox5, with TextBox2 as the mirrored upper box.
    ''' </summary>
    Private Sub TextBox6_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox6.TextChanged
        If Replace(TextBox6.Text, ",", "") <> "" And Not IsNumeric(Replace(TextBox6.Text, ",", "")) Then
            TextBox6.Text = ""
        End If
        If Replace(TextBox6.Text, ",", "") <> "" Then
            TextBox6.Text = Format(CDec(Replace(TextBox6.Text, ",", "")), "###,###,###,###,###,###,###,###,###,###,###,###")
            TextBox6.SelectionStart = Len(TextBox6.Text)
        End If

        TextBox2.Text = TextBox6.Text
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        If Replace(TextBox2.Text, ",", "") <> "" And Not IsNumeric(Replace(TextBox2.Text, ",", "")) Then
            TextBox2.Text = ""
        End If
        If Replace(TextBox2.Text, ",", "") <> "" Then
            TextBox2.Text = Format(CDec(Replace(TextBox2.Text, ",", "")), "###,###,###,###,###,###,###,###,###,###,###,###")
            TextBox2.SelectionStart = Len(TextBox2.Text)
        End If

    End Sub

    Private Sub TextBox8_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox8.TextChanged
        ' Unlike the amount boxes, this keeps plain numbers without grouping, and a lone minus
        ' sign may stay so that a negative value such as -5 can be typed one key at a time; any
        ' other non-numeric text clears the box.
        If Not IsNumeric(TextBox8.Text) And Not Trim(TextBox8.Text) = "-" Then
            TextBox8.Text = ""
        End If
        ' The lower value is mirrored into TextBox7, which applies the same check.
        TextBox7.Text = TextBox8.Text


    End Sub

    Private Sub TextBox7_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox7.TextChanged
        If Not IsNumeric(TextBox7.Text) And Not Trim(TextBox7.Text) = "-" Then
            TextBox7.Text = ""
        End If

    End Sub

    Private Sub TextBox8_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    ''' <summary>
    ''' Typed keys are discarded, so the combos take values only from their lists or from code.
    ''' </summary>
    Private Sub ComboBox3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles ComboBox3.KeyPress, ComboBox2.KeyPress
        e.KeyChar = Chr(0)
    End Sub

    ''' <summary>
    ''' F3 on any listed field or button acts like Button3: it refreshes the browsing form and
    ''' closes the dialog.
    ''' </summary>
    Private Sub TextBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Button3.KeyUp, Button2.KeyUp, TextBox17.KeyUp, TextBox16.KeyUp, TextBox3.KeyUp, TextBox15.KeyUp, TextBox7.KeyUp, TextBox4.KeyUp, TextBox2.KeyUp, TextBox8.KeyUp, TextBox5.KeyUp, TextBox6.KeyUp, TextBox1.KeyUp
        If e.KeyCode = Keys.F3 Then

            Form_moro_asnad1.db_show()
            Me.Close()
        End If


    End Sub

    ''' <summary>
    ''' Every change to the lower code bound, including the pre-fill from the min query, is copied
    ''' into the upper bound.
    ''' </summary>
    Private Sub TextBox16_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox16.TextChanged
        TextBox15.Text = TextBox16.Text
    End Sub

    Private Sub TextBox8_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 Then
            e.KeyChar = Chr(0)

        End If
    End Sub

    ''' <summary>
    ''' F3 closes as elsewhere, and Delete resets the combo to its first list item, trimmed.
    ''' </summary>
    Private Sub ComboBox3_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyUp
        If e.KeyCode = Keys.F3 Then
            Form_moro_asnad1.db_show()
            Me.Close()
        End If
        If e.KeyCode = Keys.Delete Then
            Me.ComboBox3.Text = Trim(ComboBox3.Items(0))
        End If


    End Sub
    ''' <summary>
    ''' Same keys as ComboBox3_KeyUp, applied to ComboBox2.
    ''' </summary>
    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
        If e.KeyCode = Keys.F3 Then
            Form_moro_asnad1.db_show()
            Me.Close()
        End If

        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim(ComboBox2.Items(0))
        End If


    End Sub

    Private Sub TextBox7_KeyPress_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox7.KeyPress, TextBox8.KeyPress
        ' Asc 8 is backspace; the minus sign is also let through here, and the TextChanged check
        ' accepts it when it stands alone.
        If Not IsNumeric(e.KeyChar) And Asc(e.KeyChar) <> 8 And e.KeyChar <> "-" Then
            e.KeyChar = Chr(0)

        End If
    End Sub

End Class
