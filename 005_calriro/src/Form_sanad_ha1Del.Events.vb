Option Compare Text

' Handlers of the deleted-voucher window that nothing joined: the header boxes move on with Enter
' or Down (voucher number, date, narration, then the lines) as the date box does, the print
' preview button runs print(0) (the preview; the print button runs print(1)), and the attachment
' button opens the attachment form as Form_soratvazyat does, for vouchers (its default kind, "0").
Partial Public Class Form_sanad_ha1Del
    Inherits System.Windows.Forms.Form

    Private Sub TextBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then TextBox2.Focus()
    End Sub

    Private Sub TextBox3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox3.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then Me.ActiveControl = DataGridView1
        If e.KeyCode = Keys.Up Then TextBox2.Focus()
    End Sub

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        print(0)
    End Sub

    Private Sub ToolStripButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton10.Click
        If Val(TextBox5.Text) = 0 And Val(TextBox4.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "سند فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Else
            Form_zamayemS1.Noe = "0"
            Form_zamayemS1.code_s = Val(TextBox1.Text)
            Form_zamayemS1.ShowDialog()
            Form_zamayemS1.Dispose()
        End If
    End Sub

    ' The keys the toolbar names: F7 the print preview, F8 taking the posting back.
    Private Sub TextBox1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox1.KeyUp, TextBox2.KeyUp, TextBox3.KeyUp, BindingNavigator1.KeyUp
        If e.KeyCode = Keys.F7 Then print(0)
        If e.KeyCode = Keys.F8 Then b_sabt()
    End Sub

    ''' <summary>As in Form_soratvazyat, the window opens on the date box (Load's own Focus comes before the window shows).</summary>
    Private Sub Form_sanad_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        TextBox2.Focus()
    End Sub

    ''' <summary>The voucher number takes digits and Backspace only, as in Form_soratvazyat.</summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then e.KeyChar = Chr(0)
    End Sub

    ' As Form_soratvazyat does when it moves to the date, the date is selected on entry so typing
    ' replaces it.
    Private Sub TextBox2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox2.Enter
        TextBox2.SelectAll()
    End Sub

End Class
