' Builds filter criteria for a two-tab balance report and hands them to one of two display forms.
' form_show reloads the bounds of both tabs from the sanad1 rows of the current codesalmali,
' clears the other text boxes and puts each list back on its first item. It runs when the form's
' ToolStripButton1 is pressed and on every tab change. F9 opens the report and F6 prints it from
' any wired control, and Delete on a list restores its first item. do_sotun reads the open tab's
' column-count list to choose between the two-column and four-column report forms.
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

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        form_show()
    End Sub
    ''' <summary>
    ''' Every tab switch reloads and clears the filters on both tabs, so values typed on one tab are
    ''' lost when the user moves to the other.
    ''' </summary>
    Private Sub TabControl1_SelectedTabChanged(ByVal sender As System.Object, ByVal e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl1.SelectedTabChanged
        form_show()
    End Sub
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Serves only the controls in this Handles list, which includes Button4 but not TextBox49, so
    ''' F9 and F6 do nothing in boxes left out of it.
    ''' </summary>
    Private Sub TextBox49_KeyUp_1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox52.KeyUp, TextBox54.KeyUp, TextBox55.KeyUp, _
        TextBox56.KeyUp, TextBox57.KeyUp, TextBox58.KeyUp, TextBox59.KeyUp, TextBox60.KeyUp, Button4.KeyUp, TextBox62.KeyUp, TextBox63.KeyUp, _
        TextBox64.KeyUp, TextBox65.KeyUp, TextBox46.KeyUp

        ' The two tests are independent, but one KeyUp carries a single KeyCode, so at most one of
        ' them runs.
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
    End Sub

    ''' <summary>
    ''' Unlike form_show, this reads Items(0) without checking the count, so the list must hold at
    ''' least one item when Delete is pressed.
    ''' </summary>
    Private Sub ComboBox32_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox32.KeyUp

        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ' Trim turns the item object into a string before it is shown.
            ComboBox32.Text = Trim((ComboBox32.Items.Item(0)))
        End If
    End Sub
    ''' <summary>
    ''' Same F9, F6 and Delete handling as ComboBox32, for ComboBox29.
    ''' </summary>
    Private Sub ComboBox29_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox29.KeyUp
        If e.KeyCode = Keys.F9 Then
            show_kol()
        End If
        If e.KeyCode = Keys.F6 Then
            print_k()
        End If
        If e.KeyCode = Keys.Delete Then
            ComboBox29.Text = Trim((ComboBox29.Items.Item(0)))
        End If
    End Sub

    Private Sub ComboBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyUp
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
    Private Sub ComboBox30_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox30.KeyUp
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

    Private Sub ComboBox2_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyUp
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

    ''' <summary>
    ''' ComboBox23 and ComboBox25 are not among the declared fields shown here, but they follow the
    ''' same pattern and form_show also resets them.
    ''' </summary>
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

    ''' <summary>
    ''' ComboBox22 is the second tab's column-count list read by do_sotun, so Delete there also
    ''' changes the report layout.
    ''' </summary>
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
    Private Sub ComboBox24_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox24.KeyUp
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

    Private Sub ComboBox26_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox26.KeyUp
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
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' The Trim means " 0 " is cleared as well. When form_show writes a maximum of 0 here, the
        ' text is cleared at once, before form_show copies it on.
        If Trim(TextBox1.Text) = "0" Then
            TextBox1.Clear()
        End If
    End Sub
    Private Sub TextBox54_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox54.TextChanged
        ' Same rule for the second tab's upper number bound.
        If Trim(TextBox54.Text) = "0" Then
            TextBox54.Clear()
        End If
    End Sub

    Private Sub TabItem1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabItem1.Click
        ' Tabs are matched by their Name strings, so renaming a tab in the designer silently stops
        ' the focus move.
        If TabControl1.SelectedTab.Name = "TabItem1" Then
            TextBox49.Focus()
        End If
        If TabControl1.SelectedTab.Name = "TabItem2" Then
            TextBox58.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Resets the filters of both tabs: voucher numbers and dates span the fiscal year's vouchers,
    ''' account and amount bounds are cleared, and each list shows its first choice.
    ''' </summary>
    Private Sub form_show()
        ' If the query or the connection fails, the exception is swallowed. The bound boxes then
        ' keep their earlier values while the clearing below still runs.
        Try
            Dim da As New SqlClient.SqlDataAdapter("select min(code_s),max(code_s),min(date),max(date) from sanad1 where salmali=@salmali", Form_voroda.con)
            ' If(codesalmali, "") sends an empty string when codesalmali is Nothing.
            da.SelectCommand.Parameters.AddWithValue("@salmali", If(codesalmali, ""))
            Dim dt As New DataTable
            ' An aggregate query without GROUP BY returns one row even when no sanad1 row matches.
            ' Its columns are then DBNull, whose ToString gives "", so the boxes end up empty
            ' instead of Rows(0) failing.
            da.Fill(dt)
            ' The columns come back in SELECT order: 0 is the smallest code_s, 1 the largest, 2
            ' the earliest date and 3 the latest.
            TextBox51.Text = dt.Rows(0)(0).ToString
            TextBox1.Text = dt.Rows(0)(1).ToString
            TextBox53.Text = Trim(dt.Rows(0)(2).ToString)
            TextBox2.Text = Trim(dt.Rows(0)(3).ToString)
            ' The second tab copies from the first tab's boxes, not from dt. So if TextBox1 was
            ' just emptied from "0", TextBox54 receives "" as well.
            TextBox59.Text = TextBox51.Text
            TextBox54.Text = TextBox1.Text
            TextBox60.Text = TextBox53.Text
            TextBox52.Text = TextBox2.Text
        Catch ex As Exception
        End Try
        ' These are the remaining filter boxes of both tabs, such as account and amount bounds,
        ' which start empty.
        For Each t As TextBox In New TextBox() {TextBox49, TextBox4, TextBox61, TextBox46, TextBox58, TextBox56, TextBox65, TextBox63, TextBox66, TextBox67}
            t.Text = ""
        Next
        For Each c As ComboBox In New ComboBox() {ComboBox32, ComboBox29, ComboBox30, ComboBox2, ComboBox1, ComboBox23, ComboBox25, ComboBox24, ComboBox26, ComboBox22}
            ' The Count guard skips an empty list, where Items(0) would throw.
            If c.Items.Count > 0 Then c.Text = Trim(c.Items(0).ToString)
        Next
        ' The tab is compared by object identity here, unlike TabItem1_Click, which compares
        ' names.
        If TabControl1.SelectedTab Is TabItem2 Then
            Me.ActiveControl = TextBox58
        Else
            Me.ActiveControl = TextBox49
        End If
    End Sub

    ' The column-count list of the open tab ("چهار" or "دو") picks the four- or two-column balance.
    Private Function do_sotun() As Boolean
        ' Any other text, including an empty one, returns False and so selects the four-column
        ' form.
        If TabControl1.SelectedTab Is TabItem2 Then Return Trim(ComboBox22.Text) = "دو"
        Return Trim(ComboBox1.Text) = "دو"
    End Function

    ''' <summary>Lists the trial balance of the open tab with its filters (F9).</summary>
    Private Sub show_kol()
        If do_sotun() Then
            ' The forms are used through their default instances, so ShowDialog blocks until the
            ' report is closed and the same instance is reused on the next F9.
            Form_showTaraz2a.ShowDialog()
        Else
            Form_showTaraz4a.ShowDialog()
        End If
    End Sub

    ''' <summary>Prints the trial balance of the open tab with its filters (F6).</summary>
    Private Sub print_k()
        If do_sotun() Then
            ' Printing calls the default instance directly without showing it, so any filter
            ' reading it does happens on a form that may never have been opened.
            Form_showTaraz2a.print2()
        Else
            Form_showTaraz4a.print4()
        End If
    End Sub
End Class
