' Checks the numbers typed into text boxes t6 through t14, plus the r5 check box, against a fixed
' table of allowed copy patterns. There are two variants: F_v1 for when t7 reads as zero and
' G_v1_v2 for when t7 is positive. Each function first records its variant letter in
' noe_taviz_copy and then runs its If tests in the order written. A rejected pattern shows an
' error box, moves focus to t1 and leaves the function returning False. An accepted pattern writes
' a case code into number_halat and lets the tests continue, so a call that passes every test
' returns True and leaves behind the last code that matched.
Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when no rejecting test fires. Every Exit Function hands back the
    ''' function's own implicit value, which is False, because amali_kpi is returned only at the
    ''' end. Apart from F_2, which is covered below, every accepted F case needs r5 unchecked.
    ''' </summary>
    Private Function F_v1() As Boolean
        Dim amali_kpi As Boolean = False
        ' This is written before any test runs, so even a rejected call leaves noe_taviz_copy set
        ' to "F".
        noe_taviz_copy = "F"
        ' This rejection exits before the F_2 test below runs. Since that test has no r5 term, it
        ' can only be reached with r5 unchecked.
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' The tests are not mutually exclusive, and later matches overwrite earlier ones. For
        ' example, with t6=1, t7=0, t8=1, t9=0, t13=1, t14=0 and r5 unchecked, this sets F_2. The
        ' t13 test further down then also matches and replaces it with F_12, and the call returns
        ' True.
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            number_halat = "F_2"
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = False Then
            number_halat = "F_4"
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            number_halat = "F_6"
        End If

        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            number_halat = "F_8"
        End If

        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' When t12 is positive and t13 reads as zero, the pattern is rejected whatever the state
        ' of r5, so no F code exists for it.
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' The t13/t14 tests ignore t8 to t12, so they can fire after an earlier test has already
        ' set number_halat. A rejection here returns False but does not undo that earlier write.
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' With t13 positive and t14 zero, only the unchecked state of r5 is accepted. Once t14 is
        ' also positive, the pattern is rejected either way.
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = False Then
            number_halat = "F_12"
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' This is reached only when no rejecting test exited. If t6 reads as 0, none of the tests
        ' match, so the function returns True without touching number_halat, which keeps whatever
        ' value it held before.
        amali_kpi = True
        Return amali_kpi

    End Function
    ''' <summary>
    ''' Mirrors F_v1 but with every test requiring t7 positive. Its accepted cases (G_3, G_5, G_7,
    ''' G_9, G_13) all require r5 checked, the reverse of F_v1. As in F_v1, an early exit returns
    ''' False.
    ''' </summary>
    Private Function G_v1_v2() As Boolean
        Dim amali_kpi As Boolean = False
        ' This is set before any test, so noe_taviz_copy reads "G" even after a rejected call.
        noe_taviz_copy = "G"
        ' When t9 reads as zero the pattern is rejected regardless of r5. Every accepted G code
        ' needs t9 positive or t13 positive.
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' Worked example: t6 to t9 all equal to 1, t10=0 and r5 checked set G_3. If t13=1 and
        ' t14=1 as well, the G_13 test further down overwrites the code. If instead t13=1 and
        ' t14=0, the call is rejected with number_halat already holding G_3.
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = True Then
            number_halat = "G_3"
        End If

        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "G_5"
        End If

        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "G_7"
        End If

        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "G_9"
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' When t13 is positive and t14 reads as zero, the pattern is rejected for both states of
        ' r5. The only accepted t13 case is G_13, which needs t14 positive as well.
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = True Then
            number_halat = "G_13"
        End If
        If Val(t6.Text) > 0 And Val(t7.Text) > 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' This is reached when no rejection fired. number_halat then holds the last matching G
        ' code, or its earlier value if no code test matched.
        amali_kpi = True
        Return amali_kpi
    End Function
    Private Sub test_shart_koli()

    End Sub
End Class
