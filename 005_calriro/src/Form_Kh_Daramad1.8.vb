' Keyboard navigation out of t57, live formatting of three date boxes as ####/##/## while typing,
' and a menu item that opens a modal dialog; Option Compare Text makes string comparisons here
' case-insensitive.
Option Compare Text

Partial Public Class Form_Kh_Daramad1
    Inherits System.Windows.Forms.Form

    Private Sub t57_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t57.KeyDown
        If e.KeyCode = Keys.Up Then
            t56.Focus()
        End If
        ' Enter or Down leaves the last field by focusing the navigator's Save button, so the
        ' record can be saved next.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If
    End Sub

    Private Sub t52_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t52.TextChanged

        ' Once every digit is deleted, Format yields just "//" (zero prints no digits), which this
        ' test catches so the box is cleared instead.
        If Trim(t52.Text) <> "//" And Trim(t52.Text) <> "" Then
            ' Slashes are stripped and the digits re-masked each keystroke, e.g. "1402/01/011" →
            ' 14020101 → "1402/01/01".
            t52.Text = Format(Val(Replace(t52.Text, "/", "")), "####/##/##")
            ' Reassigning Text moves the caret, so it is put back at the end for typing to
            ' continue.
            t52.SelectionStart = Len(t52.Text)
        Else
            t52.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same masking as t52.
    ''' </summary>
    Private Sub t54_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t54.TextChanged
        If Trim(t54.Text) <> "//" And Trim(t54.Text) <> "" Then
            t54.Text = Format(Val(Replace(t54.Text, "/", "")), "####/##/##")
            t54.SelectionStart = Len(t54.Text)
        Else
            t54.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same masking as t52.
    ''' </summary>
    Private Sub t56_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t56.TextChanged
        If Trim(t56.Text) <> "//" And Trim(t56.Text) <> "" Then
            t56.Text = Format(Val(Replace(t56.Text, "/", "")), "####/##/##")
            t56.SelectionStart = Len(t56.Text)
        Else
            t56.Text = ""
        End If
    End Sub

    Private Sub DataGridView1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles DataGridView1.KeyPress

    End Sub

    Private Sub t15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t15.TextChanged

    End Sub

    Private Sub مروردرآمدToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles مروردرآمدToolStripMenuItem.Click
        Try
            Form_Kh_moro_Daramad1.ShowDialog()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        Finally
            ' Disposed in Finally whether the dialog closed normally or threw.
            Form_Kh_moro_Daramad1.Dispose()
        End Try

    End Sub

    Private Sub Tab2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tab2.Click

    End Sub
End Class
