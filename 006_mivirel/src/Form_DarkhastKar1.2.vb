' Handles keyboard navigation from field t5: Up returns to t3 with its text selected, F1 opens a
' modal lookup dialog, and Enter or Down moves to TextBox15 only when t6 already holds text,
' otherwise showing an error and clearing t5.
Partial Public Class Form_DarkhastKar1
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox

    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            Me.ActiveControl = t3
            t3.SelectAll()
        End If


        If e.KeyCode = Keys.F1 Then
            ' noe is set before ShowDialog so the modal dialog can read it when it opens.
            Form_entakhab_hasab_a.noe = 500002
            Form_entakhab_hasab_a.ShowDialog()
        End If


        ' Trim makes whitespace-only t6 count as empty, and this test excludes the next one.
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t6.Text) <> "" Then
            TextBox15.Focus()
        End If
        If (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down) And Trim(t6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "مصرف کننده موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t5.Clear()
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the same dialog as ButtonX1.
    ''' </summary>
    Private Sub ButtonX2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX2.Click
        Form_tarif_hasab_a.ShowDialog()
    End Sub

    Private Sub Form_DarkhastKar1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
