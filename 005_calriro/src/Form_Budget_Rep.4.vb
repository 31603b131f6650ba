' Drives keyboard entry for the report's selection controls. Enter or Left moves focus from c1 to
' c2, then to t1 if it is enabled, and finally to ToolStripButton9 on the navigator; Right and Up
' step back. The t1 box is usable only while index 6 of c2 is chosen, and any other choice clears
' t1 and t2 and zeroes the code_ fields. Both combos start at their first item and are reset to it
' by ToolStripButton1.
Option Compare Text

Imports calriro.fensaroTexbox

Partial Public Class Form_Budget_Rep
    Inherits System.Windows.Forms.Form

    Private Sub Form_Budget_Rep_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' When this changes c2's index, c2_SelectedIndexChanged runs, so t1 starts cleared and
        ' disabled.
        c2.SelectedIndex = 0
        c1.SelectedIndex = 0
        c1.Focus()

    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' Leaving index 6 discards the typed values and codes, so no earlier selection survives.
        If c2.SelectedIndex <> 6 Then
            t1.Clear()
            t2.Clear()
            code_g = 0
            code_k = 0
            code_m = 0
            code_t = 0
            code_t2 = 0
            t1.Enabled = False
        Else
            t1.Enabled = True
        End If
    End Sub

    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' Focus stays on c1 until a type is picked, and the key is left unhandled.
            If c1.SelectedItem = Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا نوع بوجه را انتخاب نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If

            e.Handled = True
            c2.Focus()

        End If
    End Sub

    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True

            If t1.Enabled = True Then
                t1.Focus()
            Else
                ' With t1 disabled, focus skips straight to ToolStripButton9 on the navigator.
                Me.ActiveControl = Me.BindingNavigator1
                Me.ToolStripButton9.Select()

            End If

        End If

    End Sub

    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            c2.Focus()
        End If
        If e.KeyCode = Keys.F1 Then
            ' The dialog opens modally and is disposed once it closes.
            Form_entakhab_hasab1a.ShowDialog()
            Form_entakhab_hasab1a.Dispose()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = Me.BindingNavigator1
            Me.ToolStripButton9.Select()
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        ' Moves both combos back to their first item and returns focus to the start.
        c1.SelectedIndex = 0
        c2.SelectedIndex = 0
        c1.Focus()
    End Sub

End Class
