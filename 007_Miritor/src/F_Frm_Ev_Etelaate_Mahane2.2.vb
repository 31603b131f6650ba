' Checks the employment code and current year typed into a monthly-information form, opens an
' employee lookup dialog from the code box, and builds the first and last date strings of a chosen
' month. The code box t1 opens the lookup with F1, or with Enter or Down while t2 is still blank,
' and otherwise passes focus to the year box t3. set_mah combines t3 with the month picked in c1
' to fill aval_mah, akhar_mah and count_mah.
Partial Public Class F_Frm_Ev_Etelaate_Mahane2
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextboxX_fensaroAll1 As fensaro.TextboxX_fensaroAll
    Friend WithEvents Combobox_fensaro1 As combobox_fensaro.combobox_fensaro
    Friend WithEvents TextboxX_fensaro2 As System.Windows.Forms.TextBox

    Private Sub ButtonX3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX3.Click
        ' Val turns blank or non-numeric text into 0, so an empty code fails this check, and focus
        ' goes back to t1 for correction.
        If Val(t1.Text) < 1 Then
            Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                                MessageBoxOptions.RightAlign, 0)
            t1.Focus()
            Exit Sub
        End If

        ' Only zero is rejected here, so a blank year also stops the click, but focus is not
        ' moved.
        If Val(t3.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا سال جاری را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, _
                               MessageBoxOptions.RightAlign, 0)

            Exit Sub
        End If

    End Sub
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' F1 names this form in frm_name, shows the lookup dialog modally, then disposes it once
        ' it closes.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_estekhdam1.frm_name = "F_Frm_Ev_Etelaate_Mahane"
            F1_Frm_estekhdam1.ShowDialog()
            F1_Frm_estekhdam1.Dispose()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Enter or Down with t2 still blank shows the error and reopens the same lookup;
            ' otherwise focus moves on to the year box.
            If Trim(t2.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا کد استخدام را وارد نمائید", "خطا ", MessageBoxButtons.OK, _
                                MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, _
                                0)
                F1_Frm_estekhdam1.frm_name = "F_Frm_Ev_Etelaate_Mahane"
                F1_Frm_estekhdam1.ShowDialog()
                F1_Frm_estekhdam1.Dispose()
            Else
                t3.Focus()
            End If
        End If
    End Sub

    Private Sub set_mah()
        ' The month number is SelectedIndex+1; months 1–6 get 31 days, 7–11 get 30 and 12 gets 29,
        ' with a leading zero for months below 10. No selection (index -1) gives month 0, which
        ' falls into this first branch.
        If c1.SelectedIndex + 1 < 7 Then
            aval_mah = Trim(t3.Text) & "/0" & Trim(c1.SelectedIndex + 1).ToString & "/01"
            akhar_mah = Trim(t3.Text) & "/0" & Trim(c1.SelectedIndex + 1).ToString & "/31"
            count_mah = 31
        End If
        If (c1.SelectedIndex + 1 > 6) And (c1.SelectedIndex + 1 < 10) Then
            aval_mah = Trim(t3.Text) & "/0" & Trim(c1.SelectedIndex + 1).ToString & "/01"
            akhar_mah = Trim(t3.Text) & "/0" & Trim(c1.SelectedIndex + 1).ToString & "/30"
            count_mah = 30
        End If
        ' Example: year 1399 with index 9 gives month 10, so "1399/10/01" to "1399/10/30" and
        ' count_mah 30.
        If (c1.SelectedIndex + 1 > 9) And (c1.SelectedIndex + 1 < 12) Then
            aval_mah = Trim(t3.Text) & "/" & Trim(c1.SelectedIndex + 1).ToString & "/01"
            akhar_mah = Trim(t3.Text) & "/" & Trim(c1.SelectedIndex + 1).ToString & "/30"
            count_mah = 30
        End If
        If c1.SelectedIndex + 1 = 12 Then
            aval_mah = Trim(t3.Text) & "/" & Trim(c1.SelectedIndex + 1).ToString & "/01"
            akhar_mah = Trim(t3.Text) & "/" & Trim(c1.SelectedIndex + 1).ToString & "/29"
            count_mah = 29
        End If

    End Sub

End Class
