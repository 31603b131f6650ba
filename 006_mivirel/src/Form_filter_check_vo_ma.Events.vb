' Handlers of Form_filter_check_vo_ma that nothing joined.
Partial Public Class Form_filter_check_vo_ma

    ''' <summary>بازگشت -Esc.</summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click
        Me.Close()
    End Sub

    ''' <summary>حذف فیلتر: empties every range.</summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        hasf()
    End Sub

    ''' <summary>The keys the toolbar names: F9 shows (f_show), Esc goes back.</summary>
    Private Sub BindingNavigator1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles BindingNavigator1.KeyUp, TextBox15.KeyUp
        If e.KeyCode = Keys.F9 Then f_show()
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>The fund range, in f_show's order of the ranges (as the other boxes step): from the
    ''' payer's "to" (TextBox25) to the fund's "to" (TextBox21).</summary>
    Private Sub TextBox15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox15.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Or e.KeyCode = Windows.Forms.Keys.Down Then
            Me.ActiveControl = TextBox21
            TextBox21.SelectAll()
        End If
        If e.KeyCode = Windows.Forms.Keys.Up Then
            Me.ActiveControl = TextBox25
            TextBox25.SelectAll()
        End If
    End Sub
End Class
