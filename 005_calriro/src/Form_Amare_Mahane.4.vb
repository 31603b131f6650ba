' Handles the keyboard, focus and date-entry events of a report form. F9 and F6 on most controls
' call nomayash and print, and Enter, Up and Down move focus through ComboBox3, TextBox1, TextBox2
' and then the print button. The two date boxes keep their text in the ####/##/## pattern and are
' enabled only while ComboBox3 has item 16 selected. ToolStripButton1 checks that selection,
' copies the trimmed range into min_date and max_date, and only then calls print1.
Option Compare Text
Partial Public Class Form_Amare_Mahane
    Inherits System.Windows.Forms.Form
    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        print()
    End Sub

    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TextBoxX2.KeyUp, ButtonX1.KeyUp, TextBoxX3.KeyUp, TextBoxX5.KeyUp, ButtonX5.KeyUp, TextBoxX7.KeyUp, BindingNavigator1.KeyUp, TextBox1.KeyUp, TextBox2.KeyUp
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F9
                nomayash()
            Case Windows.Forms.Keys.F6
                print()
        End Select
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles ComboBox1.KeyUp
        Select Case e.KeyCode
            Case Windows.Forms.Keys.Delete
                ' Delete puts back the trimmed first list item, so ComboBox1 needs at least one
                ' item or the index lookup throws.
                ComboBox1.Text = Trim(ComboBox1.Items(0))
            Case Windows.Forms.Keys.F9
                nomayash()
            Case Windows.Forms.Keys.F6
                print()
        End Select
    End Sub

    Private Sub Button1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Button1.KeyUp
        Select Case e.KeyCode
            Case Windows.Forms.Keys.F9
                nomayash()
            Case Windows.Forms.Keys.F6
                print()
        End Select
    End Sub

    Private Sub ToolStripButton4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton4.Click
        reset()
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help page path is built from set_data.buffer, and any failure to start it is
            ' swallowed, so a missing file gives no message.
            Diagnostics.Process.Start(set_data.buffer & "\helpSh\Help_Shahrdari_files\Page2704.htm")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Slashes are stripped before Val, then the number is formatted again, so typed digits
        ' such as 12345678 become 1234/56/78. Formatting text that is already formatted gives back
        ' the same string.
        TextBox1.Text = Format(Val(Replace(TextBox1.Text, "/", "")), "####/##/##")
        ' Assigning Text moves the caret to the start, so it is put back at the end to let typing
        ' go on.
        TextBox1.SelectionStart = Len(TextBox1.Text)
        ' Copying the start date into TextBox2 makes the end date default to the start date, and
        ' TextBox2's own handler keeps the pattern.
        TextBox2.Text = Trim(TextBox1.Text)
    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged
        TextBox2.Text = Format(Val(Replace(TextBox2.Text, "/", "")), "####/##/##")
        TextBox2.SelectionStart = Len(TextBox2.Text)
    End Sub

    Private Sub ComboBox3_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox3.KeyDown
        If e.KeyCode = Keys.Enter Then

            If TextBox1.Enabled = True Then
                TextBox1.Focus()
            Else
                ' The navigator is made active first so that PrintToolStripButton, which sits on
                ' it, can take the selection.
                Me.ActiveControl = BindingNavigator1
                PrintToolStripButton.Select()
            End If
        End If
    End Sub

    Private Sub TextBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Up
                ComboBox3.Focus()
            Case Is = Keys.Enter, Keys.Down
                TextBox2.Focus()
        End Select
    End Sub

    Private Sub TextBox2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox2.KeyDown
        Select Case e.KeyCode
            Case Is = Keys.Up
                TextBox1.Focus()
            Case Is = Keys.Enter, Keys.Down
                Me.ActiveControl = BindingNavigator1
                PrintToolStripButton.Select()
        End Select
    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged
        ' Item 16 is the only selection that opens the date range, and ToolStripButton1_Click
        ' refuses to run for any other index.
        If ComboBox3.SelectedIndex = 16 Then
            TextBox1.Enabled = True
            TextBox2.Enabled = True
            TextBox1.Clear()
            TextBox1.Clear()
        Else
            TextBox1.Enabled = False
            TextBox2.Enabled = False
            TextBox1.Clear()
            TextBox1.Clear()
        End If
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If ComboBox3.SelectedIndex <> 16 Then
            Pmsgbox.ShowMessage(1, "لطفا نوع گزارش را بر اساس تاریخ انتخاب نمایید ", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ComboBox3.Focus()
            Exit Sub
        End If
        ' The range is stored before print1 is called, so the values are set when it runs.
        min_date = Trim(TextBox1.Text)
        max_date = Trim(TextBox2.Text)
        print1()
    End Sub

End Class
