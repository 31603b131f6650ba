Partial Public Class Form_taraza
    Inherits System.Windows.Forms.Form

    Friend WithEvents ComboBox32 As System.Windows.Forms.ComboBox
    Friend WithEvents TextBox49 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox29 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox30 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox26 As System.Windows.Forms.ComboBox
    Friend WithEvents TabControl1 As DevComponents.DotNetBar.TabControl
    Friend WithEvents TabItem2 As DevComponents.DotNetBar.TabItem
    Friend WithEvents TabItem1 As DevComponents.DotNetBar.TabItem

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        form_show()
    End Sub
    ''' <summary>
    ''' Every tab switch reloads through form_show, the same path as the refresh button.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs)
        form_show()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' One handler serves the listed text boxes and Button4, so F9 lists and F6 prints from
    ''' whichever of them has focus. KeyUp fires on release, after the control has already handled
    ''' the key itself.
    ''' </summary>
    Private Sub TextBox49_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox52.KeyUp, TextBox54.KeyUp, TextBox55.KeyUp, _
        TextBox56.KeyUp, TextBox57.KeyUp, TextBox58.KeyUp, TextBox59.KeyUp, TextBox60.KeyUp, Button4.KeyUp, TextBox62.KeyUp, TextBox63.KeyUp, _
        TextBox64.KeyUp, TextBox65.KeyUp, TextBox46.KeyUp

        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
    End Sub

    Private Sub ComboBox32_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        ' This reset runs on release, after the box's own Delete editing, so it replaces whatever
        ' that edit left.
        If e.KeyCode = Keys.Delete Then
            ' Items must hold at least one entry, since Item(0) throws on an empty list. Trim
            ' turns the first item into text, so " All " becomes "All".
            ComboBox32.Text = Trim((ComboBox32.Items.Item(0)))
        End If
    End Sub
    Private Sub ComboBox29_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ' Same Delete rule as ComboBox32: the list must not be empty when Delete is released.
            ComboBox29.Text = Trim((ComboBox29.Items.Item(0)))
        End If
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If

        If e.KeyCode = Keys.Delete Then
            ComboBox1.Text = Trim((ComboBox1.Items.Item(0)))
        End If
    End Sub
    Private Sub ComboBox30_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox30.Text = Trim((ComboBox30.Items.Item(0)))
        End If
    End Sub

    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox2.Text = Trim((ComboBox2.Items.Item(0)))
        End If
    End Sub

    Private Sub ComboBox23_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox23.KeyUp
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox23.Text = Trim((ComboBox23.Items.Item(0)))
        End If
    End Sub
    Private Sub ComboBox25_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox25.KeyUp
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox25.Text = Trim((ComboBox25.Items.Item(0)))
        End If
    End Sub

    Private Sub ComboBox22_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox22.KeyUp
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox22.Text = Trim((ComboBox22.Items.Item(0)))
        End If
    End Sub
    Private Sub ComboBox24_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox24.Text = Trim((ComboBox24.Items.Item(0)))
        End If
    End Sub

    Private Sub ComboBox26_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox26.Text = Trim((ComboBox26.Items.Item(0)))
        End If
    End Sub
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only a lone zero, surrounding spaces allowed, is cleared; "00" or "0.5" stay. Clear
        ' raises TextChanged again with empty text, which fails this test, so it stops there.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
    End Sub
    Private Sub TextBox54_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox54.TextChanged
        ' Same rule as TextBox1: " 0 " is cleared, "10" stays.
        If Trim(TextBox54.Text) = "0" Then
            TextBox54.Clear()
        End If
    End Sub

    Private Sub TabItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Matches by the tab's Name string, so renaming TabItem1 or TabItem2 stops the focus move
        ' without any error.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            TextBox49.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            TextBox58.Focus()
        End If
    End Sub
End Class
