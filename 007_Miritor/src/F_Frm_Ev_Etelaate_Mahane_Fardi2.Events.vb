''' <summary>The employment-type box of the single-employee monthly entry, which had no KeyDown handler (shared/unhandled-events.md).</summary>
Partial Public Class F_Frm_Ev_Etelaate_Mahane_Fardi2

    ''' <summary>F1 picks the employment type (the picker writes this t1); Enter/Down goes on to t6 once the type is known, Up back to the month.</summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "F_Frm_Ev_Etelaate_Mahane"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If e.KeyCode = Keys.Up Then c2.Focus()
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            Else
                t6.Focus()
            End If
        End If
    End Sub
End Class
