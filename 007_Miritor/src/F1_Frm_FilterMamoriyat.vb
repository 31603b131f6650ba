''' <summary>
''' Collects up to three date ranges in six text boxes and turns them into a filter string in s.
''' Enter and Down move focus forward through the boxes and Up moves it back; the last box hands
''' focus to the Select button. Typing the start of a range copies it into its end box. Each showing
''' clears everything, and pressing Select builds s from the complete ranges, resets another form
''' and closes this one.
''' </summary>
Public Class F1_Frm_FilterMamoriyat

    ''' <summary>
    ''' Each clause appended to s begins with " and ", so s is either empty or a chain of
    ''' and-clauses.
    ''' </summary>
    Public s As String

    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Enter and Down both advance, so the chain runs t1 through t6 and ends at the Select
        ' button.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t3.Focus()

        End If
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t4.Focus()

        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t5.Focus()

        End If
    End Sub

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            t6.Focus()

        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown
        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            ' From the last box focus leaves the text fields for the navigator strip, and the
            ' Select button is highlighted.
            Me.ActiveControl = BindingNavigator2
            SelectToolStripButton.Select()
        End If
    End Sub
    ''' <summary>
    ''' Also runs on Shown, so every showing starts with empty boxes, focus on t1 and an empty s.
    ''' </summary>
    Public Sub Reset()
        t1.Clear()
        t2.Clear()
        t3.Clear()
        t4.Clear()
        t5.Clear()
        t6.Clear()
        t1.Focus()
        s = ""
    End Sub
    Private Sub F1_Frm_FilterMamoriyat_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Reset()
    End Sub

    ''' <summary>
    ''' Each keystroke in a start box overwrites its end box, so a single typed date becomes a
    ''' one-day range; any different end must be typed after the start.
    ''' </summary>
    Private Sub t1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.TextChanged
        t2.Text = t1.Text
    End Sub

    Private Sub t3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.TextChanged
        t4.Text = t3.Text
    End Sub

    Private Sub t5_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.TextChanged
        t6.Text = t5.Text
    End Sub

    Private Sub SelectToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectToolStripButton.Click
        s = ""
        ' A range counts only when both boxes pass IsDate after tabdil, yet the raw box text goes
        ' into the clause. If only t3 and t4 are valid, s becomes just the DateR BETWEEN clause.
        If IsDate(tabdil(t1.Text)) And IsDate(tabdil(t2.Text)) Then
            s = s & " and p_M_Mamoriyat.DateH BETWEEN  '" & t1.Text & "' and   '" & t2.Text & "' "
        End If
        If IsDate(tabdil(t3.Text)) And IsDate(tabdil(t4.Text)) Then
            s = s & " and p_M_Mamoriyat.DateR BETWEEN  '" & t3.Text & "' and   '" & t4.Text & "' "
        End If
        If IsDate(tabdil(t5.Text)) And IsDate(tabdil(t6.Text)) Then
            s = s & " and p_M_Mamoriyat.DateB BETWEEN  '" & t5.Text & "' and   '" & t6.Text & "' "
        End If
        ' Resets F_Frm_Ev_AhkamMaMoriyat before this form closes.
        My.Forms.F_Frm_Ev_AhkamMaMoriyat.Reset()
        Me.Close()
    End Sub

End Class
