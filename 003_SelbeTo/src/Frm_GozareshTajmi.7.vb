' Handles keyboard navigation and filter state for a report form. Enter or Left moves focus
' forward through c1, c2 and t1 to the print button, while Right or Up moves back, and the print
' button calls Print. A new choice in c2 resets the code_*a fields and, unless index 6 is chosen,
' clears t1 and t2, zeroes the code_* fields and disables t1. F1 in t1 copies one matching row's
' codes into shared fields before opening a dialog.
Imports TextboxX_fensaroAll
Imports Microsoft.Office.Interop
Imports Fensaro

Partial Public Class Frm_GozareshTajmi
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Print()
    End Sub

    Private Sub c2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.SelectedIndexChanged
        ' These five fields are reset on every selection change, whatever index is chosen.
        code_ga = 0
        code_ka = 0
        code_ma = 0
        code_ta = 0
        code_t2a = 0
        ' Only index 6 keeps t1 editable; any other choice discards what t1, t2 and their codes
        ' held, so stale values cannot carry over.
        If Not c2.SelectedIndex = 6 Then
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

    Private Sub cq1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' While c1 has no selection, Enter shows an error and focus stays put, with the key
            ' left unhandled.
            If c1.SelectedItem = Nothing Then
                Pmsgbox.ShowMessage(1, "لطفا نوع بوجه را انتخاب نماييد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                e.Handled = True
                c2.Focus()
            End If
        End If
    End Sub

    Private Sub cq2_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            c1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            e.Handled = True
            ' The disabled t1 is skipped when c2 is not at index 6, so focus goes straight to the
            ' print button.
            If t1.Enabled = True Then
                t1.Focus()
            Else
                Me.ActiveControl = BindingNavigator1
                ToolStripButton9.Select()
            End If
        End If
    End Sub

    Private Sub t1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        If e.KeyCode = Keys.Up Then
            e.Handled = True
            c2.Focus()
        End If
        ' The key is not marked handled here, so t1 still receives Enter and Down.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            Me.ActiveControl = BindingNavigator1
            ToolStripButton9.Select()
        End If

        Dim dt As New DataTable
        If e.KeyCode = Keys.F1 Then
            code_a = CStr(0)
            code_sh = CStr(0)
            code_b = CStr(0)
            code_da = CStr(0)
            code_dy = CStr(0)
            ' Quotes in IdDeh are doubled before concatenation, and rows with an empty, null or
            ' '0' code_dy are excluded.
            dt = objDbfunctions.FunQry_Sys("select code_a, code_sh, code_b, code_da, code_dy from dehyarientekabMaxSath where   code_dy<>'' and code_dy is not null and  Id='" & Replace(IdDeh, "'", "''") & "' and code_dy<>'0' ", ClsFunction.DataType.DataTable)
            ' Zero rows and several rows both fail, leaving every code field at "0" from the reset
            ' above.
            If dt.Rows.Count <> 1 Then
                Pmsgbox.ShowMessage(1, "لطفا فقط یک دهیاری انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            Else
                code_a = dt.Rows(0)(0).ToString.Trim
                code_sh = dt.Rows(0)(1).ToString.Trim
                code_b = dt.Rows(0)(2).ToString.Trim
                code_da = dt.Rows(0)(3).ToString.Trim
                code_dy = dt.Rows(0)(4).ToString.Trim
                ' The five fields are set before ShowDialog, so they hold this row's values while
                ' the dialog is open.
                Form_entakhab_hasab1a.ShowDialog()
            End If
        End If
    End Sub

End Class
