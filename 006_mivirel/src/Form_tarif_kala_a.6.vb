' Drives a two-tab editing form in which TabItem1 works with TextBox1 to TextBox3 and
' DataGridView1, while the other tab works with TextBox4 to TextBox7 and ComboBox1. The toolbar
' handlers route each command by the active tab's Name: sabt1, ne1, del1 and print1 on TabItem1,
' and sabt2, ne2, del2 and print on any other tab. On several controls, the keys F4, F5, F6 and F2
' give the same save, delete, print and new commands, and F11 moves focus. Clicking or moving
' through the grid copies the current row into the first tab's text boxes, and double-clicking a
' row opens the second tab with that row's first two cells.
Partial Public Class Form_tarif_kala_a
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These keys always call the second-tab routines (F4 sabt2, F5 del2, F6 print, F2 ne2),
    ''' whichever tab is active, and F11 puts focus on TextBox18.
    ''' </summary>
    Private Sub ComboBox1_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp

        If e.KeyCode = Windows.Forms.Keys.F4 Then sabt2()
        If e.KeyCode = Windows.Forms.Keys.F5 Then del2()
        If e.KeyCode = Windows.Forms.Keys.F6 Then print()
        If e.KeyCode = Windows.Forms.Keys.F2 Then ne2()
        If e.KeyCode = Windows.Forms.Keys.F11 Then Me.ActiveControl = TextBox18
        If e.KeyCode = Windows.Forms.Keys.Delete Then
            ' This puts the first list entry back as the text. It does nothing if the combo has no
            ' items.
            If ComboBox1.Items.Count > 0 Then ComboBox1.Text = Trim(ComboBox1.Items(0))

        End If

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

 
    Private Sub SaveToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveToolStripButton.Click
        ' The check compares the tab's Name string, so any tab not named exactly "TabItem1" goes
        ' to the second-tab routine. The New, Delete and Print buttons below follow the same rule.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            sabt1()
        Else
            sabt2()
        End If
    End Sub

    Private Sub NewToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewToolStripButton.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne1()
        Else
            ne2()
        End If
    End Sub

   
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            del1()
        Else
            del2()
        End If

    End Sub

    Private Sub PrintToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PrintToolStripButton.Click
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            print1()
        Else
            print()
        End If

    End Sub


    ''' <summary>
    ''' Each time the tab changes, ne1 or ne2 runs first. For TabItem2, the three boxes are then
    ''' cleared after ne2, so they start empty whatever ne2 left in them.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            ne1()
            TextBox1.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            ne2()
            TextBox5.Clear()
            TextBox4.Clear()
            TextBox7.Clear()
            TextBox5.Focus()
        End If
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        If DataGridView1.Rows.Count > 0 Then
            ' The tab is switched before the boxes are filled. If this raises SelectedTabChanged,
            ' that handler clears TextBox5 and TextBox4, so filling them first would lose the
            ' values.
            TabControl1.SelectedTab = Me.TabItem2
            ' Val keeps only the leading number of the text, so "12abc" becomes 12 and text with
            ' no leading digits becomes 0.
            TextBox5.Text = Val(DataGridView1.CurrentRow.Cells(0).Value.ToString)
            TextBox4.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value.ToString)
            ne2()
        End If
    End Sub

    Private Sub CheckBox1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If e.KeyCode = Keys.Up Then
            TextBox2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            TextBox3.Focus()
        End If
    End Sub

    Private Sub TextBox6_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox6.KeyUp
        If e.KeyCode = Windows.Forms.Keys.F4 Then sabt2()
        If e.KeyCode = Windows.Forms.Keys.F5 Then del2()
        If e.KeyCode = Windows.Forms.Keys.F6 Then print()
        If e.KeyCode = Windows.Forms.Keys.F2 Then ne2()
        If e.KeyCode = Windows.Forms.Keys.F11 Then Me.ActiveControl = TextBox18
        ' The search runs on every key release, after any command key has been handled, and it
        ' uses the trimmed text.
        serch_name_kale(Trim(TextBox6.Text))
    End Sub

    Private Sub TextBox2_KeyUp(sender As Object, e As KeyEventArgs) Handles TextBox2.KeyUp

        If e.KeyCode = Windows.Forms.Keys.F4 Then Call sabt1()
        If e.KeyCode = Windows.Forms.Keys.F5 Then Call del1()
        If e.KeyCode = Windows.Forms.Keys.F6 Then Call print1()
        If e.KeyCode = Windows.Forms.Keys.F2 Then Call ne1()
        If e.KeyCode = Windows.Forms.Keys.F11 Then Me.ActiveControl = TextBox16
        ' Like TextBox6, this runs the search on each key release with the trimmed text, and F11
        ' sends focus to TextBox16.
        serch_name_groh(Trim(TextBox2.Text))
    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick
        Try
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            ' Convert.ToString turns a DBNull cell into an empty string before Trim. Column 0 goes
            ' to Trim directly, and if that fails, the empty Catch leaves all three boxes
            ' unchanged.
            TextBox2.Text = Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(1).Value))
            TextBox3.Text = Trim(Convert.ToString(DataGridView1.CurrentRow.Cells(2).Value))
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub DataGridView1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        If e.KeyCode = Windows.Forms.Keys.F4 Then Call sabt1()
        If e.KeyCode = Windows.Forms.Keys.F5 Then Call del1()
        If e.KeyCode = Windows.Forms.Keys.F6 Then Call print1()
        If e.KeyCode = Windows.Forms.Keys.F2 Then Call ne1()
        If e.KeyCode = Windows.Forms.Keys.F11 Then Me.ActiveControl = TextBox16
        ' This copy runs after the command keys on every key release, so TextBox1 to TextBox3 end
        ' up holding the current row even after F2 or F4. If a cell fails, the copy stops at that
        ' box.
        Try
            TextBox1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value)
            TextBox2.Text = Trim(DataGridView1.CurrentRow.Cells(1).Value)
            TextBox3.Text = Trim(DataGridView1.CurrentRow.Cells(2).Value)
            DataGridView1.CurrentRow.Selected = True
        Catch ex As Exception
        End Try
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Try
            ' The help executable path is built from Form_voroda.directory. If starting it fails,
            ' the empty Catch means the button simply does nothing.
            Process.Start(Form_voroda.directory & "\help\Page2052.exe")
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TextBox6_TextChanged(sender As Object, e As EventArgs) Handles TextBox6.TextChanged

    End Sub
End Class
