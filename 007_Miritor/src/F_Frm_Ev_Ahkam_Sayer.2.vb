' Guards the closing of the form and drives keyboard entry through six groups of fields, each
' switched on by a checkbox. On close, it queries p_Ev_Ahkam_Sayer_show for the current sh_hokm
' and set_data codes. It cancels the close while the record's sabt value is false and
' ToolStripButton2 is disabled. Each of c1 to c6 enables its group's entry boxes only while
' ToolStripButton4 is also enabled, and unchecking clears the group and resets its stored code.
' The KeyDown handlers chain Return, Down and Up between checkboxes and boxes, refuse to advance
' past an empty required box, and open a lookup dialog when a selection is missing.
Imports fensaro
Imports DevComponents.DotNetBar.Controls
Imports combobox_chekad
Imports DevComponents.DotNetBar
Imports Janus.Windows
Partial Public Class F_Frm_Ev_Ahkam_Sayer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting e.Cancel keeps the form open. The close always proceeds when no row matches or when
    ''' ToolStripButton2 is enabled.
    ''' </summary>
    Private Sub Frm_Ev_Ahkam_SayerClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Each value has its single quotes doubled so it stays inside its quoted literal, e.g.
        ' ab'c is sent as ab''c. sh_hokm goes in as an N-prefixed Unicode literal, while the
        ' set_data codes are plain literals.
        dt = objDbfunctions.FunQry("select sabt from p_Ev_Ahkam_Sayer_show where sh_hokm=N'" & Replace(sh_hokm, "'", "''") & "'     and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  ", ClsFunction.DataType.DataTable)
        ' And evaluates both sides, so the query has already run whatever the button state. Only
        ' the first row is consulted.
        If dt.Rows.Count > 0 And ToolStripButton2.Enabled = False Then
            ' A false first column blocks the close after an error message, and the handler exits
            ' at once.
            If dt.Rows(0).Item(0) = False Then
                Pmsgbox.ShowMessage(1, "اطلاعات فوق ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                e.Cancel = True
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enabling needs both the check and ToolStripButton4, so while the button is disabled the
    ''' group stays read-only even when checked. t4 and t6 are never enabled here; t3_KeyDown and
    ''' t5_KeyDown read them to tell whether a lookup has filled them.
    ''' </summary>
    Private Sub c1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c1.CheckedChanged
        If c1.Checked = True And ToolStripButton4.Enabled = True Then
            t3.Enabled = True
            t5.Enabled = True
        Else
            t3.Enabled = False
            t5.Enabled = False
        End If
        ' Clearing happens only on uncheck; checking never clears, so values survive a check with
        ' no prior uncheck.
        If c1.Checked = False Then
            sh_parvande = ""
            t3.Clear()
            t4.Clear()
            t5.Clear()
            t6.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same gating as c1, but here the stored code_kargah is reset to an empty string rather than
    ''' zero.
    ''' </summary>
    Private Sub c2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c2.CheckedChanged
        If c2.Checked = True And ToolStripButton4.Enabled = True Then
            t7.Enabled = True
            t9.Enabled = True
        Else
            t7.Enabled = False
            t9.Enabled = False
        End If
        If c2.Checked = False Then
            t7.Clear()
            t8.Clear()
            t9.Clear()
            code_kargah = ""
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the third group, whose stored code is numeric and resets to 0.
    ''' </summary>
    Private Sub c3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c3.CheckedChanged
        If c3.Checked = True And ToolStripButton4.Enabled = True Then
            t10.Enabled = True
            t12.Enabled = True
        Else
            t10.Enabled = False
            t12.Enabled = False
        End If
        If c3.Checked = False Then
            t10.Clear()
            t11.Clear()
            t12.Clear()
            code_sazman_bimedarmani = 0
        End If
    End Sub
    ''' <summary>
    ''' t14 is cleared on uncheck but never enabled, like t4, t8 and t11.
    ''' </summary>
    Private Sub c4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c4.CheckedChanged
        If c4.Checked = True And ToolStripButton4.Enabled = True Then
            t13.Enabled = True
            t15.Enabled = True
        Else
            t13.Enabled = False
            t15.Enabled = False
        End If
        If c4.Checked = False Then
            t13.Clear()
            t14.Clear()
            t15.Clear()
            code_sazman_bimebazneshastagi = 0
        End If
    End Sub
    ''' <summary>
    ''' Co1 is gated together with the boxes. Resetting SelectedIndex to 0 needs Co1 to hold at
    ''' least one item, otherwise the assignment throws.
    ''' </summary>
    Private Sub c5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c5.CheckedChanged
        If c5.Checked = True And ToolStripButton4.Enabled = True Then
            t16.Enabled = True
            t18.Enabled = True
            Co1.Enabled = True
        Else
            t16.Enabled = False
            t18.Enabled = False
            Co1.Enabled = False
        End If
        If c5.Checked = False Then
            t16.Clear()
            t17.Clear()
            t18.Clear()
            code_sazman_bimedana = 0
            Co1.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' Co2 and Co3 both follow c6 and are reset to their first item on uncheck, so each needs at
    ''' least one item.
    ''' </summary>
    Private Sub c6_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles c6.CheckedChanged
        If c6.Checked = True And ToolStripButton4.Enabled = True Then
            t19.Enabled = True
            t21.Enabled = True
            Co2.Enabled = True
            Co3.Enabled = True
        Else
            t19.Enabled = False
            t21.Enabled = False
            Co2.Enabled = False
            Co3.Enabled = False
        End If
        If c6.Checked = False Then
            code_sazman_bimealborz = 0
            t19.Clear()
            t20.Clear()
            t21.Clear()
            Co2.SelectedIndex = 0
            Co3.SelectedIndex = 0
        End If
    End Sub
    ''' <summary>
    ''' When c1 is checked, Return or Down enters its group; otherwise it moves on to the next
    ''' group.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If c1.Checked = True Then
                t3.Focus()
            Else
                ' Focusing c2 first gives a fallback. t7 is disabled unless c2 is checked and
                ' ToolStripButton4 is enabled, and Focus on a disabled control fails, so c2 then
                ' keeps focus.
                c2.Focus()
                t7.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' When c2 is checked, Up goes to t5, c1's last box; otherwise it goes to c1. If t5 is
    ''' disabled, the Focus call fails and c2 keeps focus.
    ''' </summary>
    Private Sub c2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c2.KeyDown
        If e.KeyCode = Keys.Up Then
            If c2.Checked = True Then
                t5.Focus()
            Else
                c1.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If c2.Checked = True Then
                t7.Focus()
            Else
                c3.Focus()
                t10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same layout as c2_KeyDown, one group further on: t9 above, t10 inside, and c4 with t13
    ''' below.
    ''' </summary>
    Private Sub c3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c3.KeyDown
        If e.KeyCode = Keys.Up Then
            If c3.Checked = True Then
                t9.Focus()
            Else
                c2.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If c3.Checked = True Then
                t10.Focus()
            Else
                c4.Focus()
                t13.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Mirrors c3_KeyDown, with t12 above and t13, or c5 then t16, below.
    ''' </summary>
    Private Sub c4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c4.KeyDown
        If e.KeyCode = Keys.Up Then
            If c4.Checked = True Then
                t12.Focus()
            Else
                c3.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If c4.Checked = True Then
                t13.Focus()
            Else
                ' Same fallback: c5 keeps focus if t16 is disabled.
                c5.Focus()
                t16.Focus()
            End If
        End If

    End Sub

    ''' <summary>
    ''' With c5 checked, Down enters at Co1 rather than t16. Unchecked, it moves to c6 and tries
    ''' Co2, which stays disabled unless c6 is checked, leaving c6 focused.
    ''' </summary>
    Private Sub c5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c5.KeyDown
        If e.KeyCode = Keys.Up Then
            If c5.Checked = True Then
                t15.Focus()
            Else
                c4.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If c5.Checked = True Then
                Co1.Focus()
            Else
                c6.Focus()
                Co2.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Left returns to c5, and Return or Right continues to t18, so this path passes over t16.
    ''' </summary>
    Private Sub Co1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Co1.KeyDown
        If e.KeyCode = Keys.Left Then
            c5.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Right Then
            t18.Focus()
        End If
    End Sub
    ''' <summary>
    ''' c6 is the last group, so when it is unchecked Down leaves the groups for the toolbar.
    ''' </summary>
    Private Sub c6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c6.KeyDown
        If e.KeyCode = Keys.Up Then
            If c6.Checked = True Then
                t18.Focus()
            Else
                c5.Focus()
            End If
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If c6.Checked = True Then
                Co2.Focus()
            Else
                ' The navigator is made the active control first so that ToolStripButton4 can take
                ' keyboard selection.
                Me.ActiveControl = BindingNavigator1
                Me.ToolStripButton4.Select()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Mirrors Co1_KeyDown for the sixth group, continuing to t19.
    ''' </summary>
    Private Sub Co2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Co2.KeyDown
        If e.KeyCode = Keys.Left Then
            c6.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Right Then
            t19.Focus()
        End If
    End Sub

    ''' <summary>
    ''' An empty t4 is treated as no selection yet, so the handler refuses to move on and opens
    ''' F1_Frm_maliat modally instead.
    ''' </summary>
    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown
        If e.KeyCode = Keys.Up Then
            c1.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t4.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه مالیاتی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' The dialog is disposed as soon as ShowDialog returns. Focus goes back to t3 so
                ' the check repeats on the next Return.
                F1_Frm_maliat.ShowDialog()
                F1_Frm_maliat.Dispose()
                t3.Focus()
            Else
                t5.Focus()
            End If
        End If
        ' F1 opens the same lookup on demand, without the emptiness check and without moving
        ' focus.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_maliat.ShowDialog()
            F1_Frm_maliat.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Same scheme as t3_KeyDown, checking t6 and using F1_Frm_goroh_maliati.
    ''' </summary>
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown
        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t6.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا گروه مالیاتی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' frm_name is assigned before every showing, on this path and on the F1 path, so
                ' the dialog always receives this form's name.
                F1_Frm_goroh_maliati.frm_name = "F_Frm_Ev_Ahkam_Sayer"
                F1_Frm_goroh_maliati.ShowDialog()
                F1_Frm_goroh_maliati.Dispose()
                t5.Focus()
            Else
                ' Leaving the first group goes through c2, so focus rests on c2 when t7 is
                ' disabled.
                c2.Focus()
                t7.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_goroh_maliati.frm_name = "F_Frm_Ev_Ahkam_Sayer"
            F1_Frm_goroh_maliati.ShowDialog()
            F1_Frm_goroh_maliati.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Checks t8 rather than t7's own text, and opens F1_Frm_taminejtamaiy when t8 is empty.
    ''' </summary>
    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown
        If e.KeyCode = Keys.Up Then
            c2.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t8.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه تامین اجتماعی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_taminejtamaiy.ShowDialog()
                F1_Frm_taminejtamaiy.Dispose()
                t7.Focus()
            Else
                t9.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_taminejtamaiy.ShowDialog()
            F1_Frm_taminejtamaiy.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Unlike t3 and t7, the check is on this box's own text and no lookup dialog is opened; the
    ''' user must type a value.
    ''' </summary>
    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown
        If e.KeyCode = Keys.Up Then
            t7.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t9.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t9.Focus()
            Else
                c3.Focus()
                t10.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' F1_Frm_Sazeman serves both t10 and t13; only the frm_name string passed to it differs
    ''' between the two handlers.
    ''' </summary>
    Private Sub t10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown
        If e.KeyCode = Keys.Up Then
            c3.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t11.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه درمانی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedarmani"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                t10.Focus()
            Else
                t12.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimedarmani"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Requires t12's own text, then moves to c4 and t13, with c4 as the fallback.
    ''' </summary>
    Private Sub t12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t12.KeyDown
        If e.KeyCode = Keys.Up Then
            t10.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t12.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t12.Focus()
            Else
                c4.Focus()
                t13.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as t10_KeyDown, but it checks t14 and passes the other frm_name value.
    ''' </summary>
    Private Sub t13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t13.KeyDown
        If e.KeyCode = Keys.Up Then
            c4.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t14.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شعبه بیمه بازنشستگی را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimebazneshastagi"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                t13.Focus()
            Else
                t15.Focus()
            End If
        End If
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Sazeman.frm_name = "F_Frm_Ev_Ahkam_Sayer_bimebazneshastagi"
            F1_Frm_Sazeman.ShowDialog()
            F1_Frm_Sazeman.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Last handler in the chain: a non-empty t15 hands on to c5 and t16, and when t16 is disabled
    ''' c5 keeps focus.
    ''' </summary>
    Private Sub t15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t15.KeyDown
        If e.KeyCode = Keys.Up Then
            t13.Focus()
        End If
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.Down Then
            If Trim(t15.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا شماره بیمه را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t15.Focus()
            Else
                c5.Focus()
                t16.Focus()
            End If
        End If
    End Sub

End Class
