' Keyboard navigation and per-field checks for a data entry form, chained into one ordered path:
' TextboxX_fensaroAll8, CheckBox1, ComboBox1, ComboBox2 when enabled, TextboxX_fensaroAll25,
' TextboxX_fensaroAll9 when enabled, TextboxX_fensaroAll10 and 11, then t1 and t2, then
' TextboxX_fensaroAll12 through 22, ending at TextboxX_fensaroAll23. Each KeyDown handler goes
' back one stop on Up (Right in the combo boxes) without any check. On Enter or Down (Left in the
' combo boxes) it checks only its own field, then either focuses the next stop or shows a Pmsgbox
' error and refocuses itself. The Enabled flags of ComboBox2 and TextboxX_fensaroAll9 and the
' selected index of ComboBox1 decide the next stop and the message wording. When TextBoxX5 is
' empty, stepping past the combo boxes or failing the TextboxX_fensaroAll25 check opens
' F1_Frm_Sazeman modally, and IsTenDigitCode backs every national code check.
Partial Public Class A_Frm_Etelaate_Maliat
    Inherits System.Windows.Forms.Form

    Private Sub TextboxX_fensaroAll8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll8.KeyDown
        ' Up returns to TextboxX_fensaroAll7 without looking at this field, so an empty field
        ' never blocks moving backwards.
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll7.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Trim makes whitespace-only text count as empty, so "   " gets the file-number
            ' message instead of moving on to CheckBox1.
            If Trim(Me.TextboxX_fensaroAll8.Text) <> "" Then
                CheckBox1.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شماره پرونده را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Refocusing this same box after the message keeps the user here until the field
                ' has text.
                TextboxX_fensaroAll8.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBox1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox1.KeyDown
        ' In both combo boxes the horizontal arrows take the place of Up and Down: Right steps
        ' back and Left steps forward.
        If e.KeyCode = Keys.Right Then
            ' Handled is set before the focus change so the combo box does not also run its own
            ' handling of the arrow key.
            e.Handled = True
            CheckBox1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' Whitespace-only text fails here as well, and the check runs before either forward
            ' target is chosen.
            If Trim(Me.ComboBox1.Text) <> "" Then
                ' The next stop depends on whether ComboBox2 is enabled. The Up branch in
                ' TextboxX_fensaroAll25_KeyDown makes the same choice in reverse, so keep the two
                ' in step.
                If ComboBox2.Enabled = True Then
                    e.Handled = True
                    ComboBox2.Focus()
                Else
                    ' The dialog opens only while TextBoxX5 is still empty. ShowDialog blocks, so
                    ' TextboxX_fensaroAll25 gets focus only after the dialog closes.
                    If Trim(Me.TextBoxX5.Text) = "" Then
                        ' frm_name is assigned before ShowDialog, so it already holds
                        ' "Etelaate_maliati" while the dialog is open.
                        F1_Frm_Sazeman.frm_name = "Etelaate_maliati"
                        F1_Frm_Sazeman.ShowDialog()
                        ' Every place that opens this dialog uses the same three steps: set
                        ' frm_name, ShowDialog, then Dispose once it returns.
                        F1_Frm_Sazeman.Dispose()
                    End If
                    e.Handled = True
                    TextboxX_fensaroAll25.Focus()
                End If
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ' Focus stays on ComboBox1, so neither Enter nor Left can leave an empty combo
                ' box.
                ComboBox1.Focus()
            End If
        End If
    End Sub

    Private Sub ComboBox2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ComboBox2.KeyDown
        ' Right always returns to ComboBox1, which stays the previous stop whether or not
        ' ComboBox2 was skipped on the way forward.
        If e.KeyCode = Keys.Right Then
            e.Handled = True
            ComboBox1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            If Trim(ComboBox2.Text) <> "" Then
                ' This repeats ComboBox1's rule for when ComboBox2 is disabled. Each forward step
                ' therefore opens the dialog only from whichever combo box is last on the path,
                ' and only if TextBoxX5 is empty.
                If Trim(Me.TextBoxX5.Text) = "" Then
                    F1_Frm_Sazeman.frm_name = "Etelaate_maliati"
                    F1_Frm_Sazeman.ShowDialog()
                    F1_Frm_Sazeman.Dispose()
                End If
                e.Handled = True
                TextboxX_fensaroAll25.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا اطلاعات را کامل وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ComboBox2.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll25_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll25.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up has no check and goes back to whichever combo box is the previous stop.
            If ComboBox2.Enabled = True Then
                ComboBox2.Focus()
            Else
                ComboBox1.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The branch step passes if either TextboxX_fensaroAll25 or TextBoxX5 has text, so
            ' text in TextBoxX5 alone lets the user move on.
            If Trim(Me.TextboxX_fensaroAll25.Text) <> "" Or Trim(Me.TextBoxX5.Text) <> "" Then
                ' TextboxX_fensaroAll9 (name) is skipped when disabled. The Up branch of
                ' TextboxX_fensaroAll10_KeyDown mirrors this choice.
                If TextboxX_fensaroAll9.Enabled = True Then
                    TextboxX_fensaroAll9.Focus()
                Else
                    TextboxX_fensaroAll10.Focus()
                End If
            Else
                ' This branch is reached only when TextBoxX5 is also empty, so the dialog opens
                ' with no further test. Focus then returns here, and the check runs again on the
                ' next Enter or Down.
                Pmsgbox.ShowMessage(1, "لطفا شعبه را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                F1_Frm_Sazeman.frm_name = "Etelaate_maliati"
                F1_Frm_Sazeman.ShowDialog()
                F1_Frm_Sazeman.Dispose()
                TextboxX_fensaroAll25.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll9.KeyDown
        ' Up always goes back to TextboxX_fensaroAll25, because this box is only on the path when
        ' it is enabled.
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll25.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' Only non-whitespace text is required here. Its content is not checked in any other
            ' way.
            If Trim(Me.TextboxX_fensaroAll9.Text) <> "" Then
                TextboxX_fensaroAll10.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll9.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll10.KeyDown
        ' Up mirrors the forward step out of TextboxX_fensaroAll25, skipping TextboxX_fensaroAll9
        ' when it is disabled.
        If e.KeyCode = Keys.Up Then
            If TextboxX_fensaroAll9.Enabled = True Then
                TextboxX_fensaroAll9.Focus()
            Else
                TextboxX_fensaroAll25.Focus()
            End If
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll10.Text) <> "" Then
                TextboxX_fensaroAll11.Focus()
            Else
                ' The message wording follows ComboBox1. Index 1 asks for a family name and index
                ' 0 for a company name. With any other index, including -1 for no selection, no
                ' message appears, but focus still stays here.
                If ComboBox1.SelectedIndex = 1 Then
                    Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ElseIf ComboBox1.SelectedIndex = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا نام شرکت را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                TextboxX_fensaroAll10.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll11_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll11.KeyDown
        ' Up always returns to TextboxX_fensaroAll10, which is on the path in every case.
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll10.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll11.Text) <> "" Then
                ' The length check applies only when index 1 is selected; for index 0 any
                ' non-empty text passes. Val reads the leading digits as a number, and anything
                ' below 1,000,000,000 is rejected. For example, "123456789" gives 123,456,789 and
                ' is rejected, while "1234567890" passes. "0123456789" gives 123,456,789 but
                ' passes as a ten-digit code. Text such as "12abc" gives 12. There is no upper
                ' bound or digit check beyond this.
                If ComboBox1.SelectedIndex = 1 And Val(TextboxX_fensaroAll11.Text) < 1000000000 And Not IsTenDigitCode(TextboxX_fensaroAll11.Text) Then
                    ' After the message, focus returns to this box and Exit Sub stops the
                    ' fall-through to t1.Focus.
                    Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_fensaroAll11.Focus()
                    Exit Sub
                End If
                ' When index 0 is selected, or the number check passes, t1 is the next stop.
                t1.Focus()
            Else
                ' The empty-field message follows ComboBox1 again. Index 1 asks for a national
                ' code and index 0 for an economic number, and any other index shows nothing.
                If ComboBox1.SelectedIndex = 1 Then
                    Pmsgbox.ShowMessage(1, "لطفا کد ملی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                ElseIf ComboBox1.SelectedIndex = 0 Then
                    Pmsgbox.ShowMessage(1, "لطفا شماره اقتصادی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                End If
                TextboxX_fensaroAll11.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown
        ' Up from t1 returns to TextboxX_fensaroAll11, so t1 and t2 sit between 11 and 12 on the
        ' path.
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll11.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' t1 only needs non-whitespace text. The message asks for a branch number, but no
            ' numeric or length test applies.
            If Trim(Me.t1.Text) <> "" Then
                t2.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شماره شعبه را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown
        ' Up from t2 goes to t1, matching the forward order t1, t2, TextboxX_fensaroAll12.
        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' t2 has the same non-empty rule. For example, "abc" passes here even though the
            ' message asks for a national identifier.
            If Trim(Me.t2.Text) <> "" Then
                TextboxX_fensaroAll12.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شناسه ملی را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t2.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll12_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll12.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up from TextboxX_fensaroAll12 goes back to t2, not to TextboxX_fensaroAll11.
            t2.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' TextboxX_fensaroAll12 through 16 each need only non-whitespace text. Their messages
            ' ask for a tax unit code, a head office name, a postal code, a phone number and an
            ' address, and none of them checks format.
            If Trim(Me.TextboxX_fensaroAll12.Text) <> "" Then
                TextboxX_fensaroAll13.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد واحد مالیاتی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll12.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll13_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll13.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll12.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll13.Text) <> "" Then
                TextboxX_fensaroAll14.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام اداره کل را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll13.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll14_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll14.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll13.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll14.Text) <> "" Then
                TextboxX_fensaroAll15.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا کد پستی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll14.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll15_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll15.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll14.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll15.Text) <> "" Then
                TextboxX_fensaroAll16.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شماره تلفن را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll15.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll16_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll16.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll15.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll16.Text) <> "" Then
                TextboxX_fensaroAll17.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نشانی را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll16.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll17_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll17.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll16.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' An empty value gets the "enter the first signatory's national code" message. Text
            ' that is present then goes on to the ten-digit test.
            If Trim(Me.TextboxX_fensaroAll17.Text) <> "" Then
                ' The first signatory's national code must be exactly ten digits, and this
                ' applies whatever the entity type. For
                ' example, "987654321" is rejected.
                If Not IsTenDigitCode(TextboxX_fensaroAll17.Text) Then
                    Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    TextboxX_fensaroAll17.Focus()
                    ' Exit Sub keeps focus here instead of letting it fall through to
                    ' TextboxX_fensaroAll18.
                    Exit Sub
                End If
                TextboxX_fensaroAll18.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا شماره ملی صاحب امضاء مجاز(اول) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll17.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll18_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll18.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll17.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' TextboxX_fensaroAll18, 19 and 20 hold the first signatory's name, family name and
            ' position, and each needs only non-whitespace text.
            If Trim(Me.TextboxX_fensaroAll18.Text) <> "" Then
                TextboxX_fensaroAll19.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام صاحب امضاء مجاز(اول) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll18.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll19_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll19.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll18.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll19.Text) <> "" Then
                TextboxX_fensaroAll20.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا نام خانوادگی صاحب امضاء مجاز(اول) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll19.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll20_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll20.KeyDown
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll19.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            If Trim(Me.TextboxX_fensaroAll20.Text) <> "" Then
                TextboxX_fensaroAll21.Focus()
            Else
                Pmsgbox.ShowMessage(1, "لطفا سمت صاحب امضاء مجاز(اول) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll20.Focus()
            End If
        End If
    End Sub

    Private Sub TextboxX_fensaroAll21_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll21.KeyDown
        ' Up needs no check, and the next field's Up returns here, so the user can move back and
        ' forth across the optional second-signatory fields freely.
        If e.KeyCode = Keys.Up Then
            TextboxX_fensaroAll20.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The second signatory is optional. An empty national code moves straight on, and only
            ' a non-empty one must be exactly ten digits. VB's And evaluates both sides, but an
            ' empty field still fails the Trim test and is let through.
            If Trim(Me.TextboxX_fensaroAll21.Text) <> "" And Not IsTenDigitCode(TextboxX_fensaroAll21.Text) Then
                Pmsgbox.ShowMessage(1, "کد ملی نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll21.Focus()
                Exit Sub
            End If
            ' Focus moves on whenever the value is empty or passes the check.
            TextboxX_fensaroAll22.Focus()
        End If
    End Sub

    Private Sub TextboxX_fensaroAll22_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextboxX_fensaroAll22.KeyDown
        If e.KeyCode = Keys.Up Then
            ' Up is never blocked, even when the second signatory's name is missing.
            TextboxX_fensaroAll21.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            ' The second signatory's name is required only when that signatory's national code in
            ' TextboxX_fensaroAll21 has text. With both fields empty, focus moves on.
            If Trim(Me.TextboxX_fensaroAll22.Text) = "" And Trim(Me.TextboxX_fensaroAll21.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا نام صاحب امضاء مجاز(دوم) را وارد نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                TextboxX_fensaroAll22.Focus()
            Else
                ' Text in this box passes whether or not TextboxX_fensaroAll21 is filled, so a
                ' name with no code is let through.
                TextboxX_fensaroAll23.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only for text that, after trimming, is exactly ten characters from '0' to '9'.
    ''' Callers pass raw TextBox text and rely on this function to do the trimming.
    ''' </summary>
    Private Function IsTenDigitCode(ByVal s As String) As Boolean
        ' Surrounding spaces are removed first, so " 1234567890 " passes while "12345 67890" does
        ' not.
        Dim t As String = Trim(s)
        ' The length test runs first, so empty text gives False at once and "123456789" (nine
        ' characters) is rejected without scanning.
        If Len(t) <> 10 Then Return False
        For Each c As Char In t
            ' Each character is compared against the '0' to '9' range, so "123456789a" and
            ' "12345-6789" fail at their first non-digit.
            If c < "0"c Or c > "9"c Then Return False
        Next
        ' Reached only when all ten characters are digits, so "0000000000" and "0123456789" both
        ' return True.
        Return True
    End Function

End Class
