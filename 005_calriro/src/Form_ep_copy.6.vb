' Checks the entries of the copy form in Form_Ep_Copy before a copy goes ahead.
' E_groh_kol_moein_t1_t2 sets noe_taviz_copy, then tests a nested chain of patterns over which of
' t1 through t14 hold a value above zero or equal to zero, together with r5.Checked. In each pair
' of patterns the r5.Checked True variant records a case label in number_halat, and the False
' variant rejects the input and stops the chain. The function returns True only when no rejecting
' pattern matched.
Imports Fensaro
Imports Fensaro.Commen.UI
Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

#Region "E_groh_kol_moein_t1_t2"
    ''' <summary>
    ''' Returns False after the first rejecting pattern shows its error box. Otherwise it returns
    ''' True, with number_halat holding the last label that matched, if any.
    ''' </summary>
    Private Function E_groh_kol_moein_t1_t2() As Boolean
        ' Starts False, so each rejecting branch returns False without assigning anything.
        Dim ok As Boolean = False
        Dim sharayet As Boolean
        ' Set before any test, so noe_taviz_copy is "E" even when the checks fail.
        noe_taviz_copy = "E"
        'E_1
        sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 _
        And Val(t3.Text) > 0 And Val(t4.Text) > 0 _
        And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
        And Val(t8.Text) > 0 And Val(t9.Text) = 0
        ' This pattern does not look at r5. Val reads the leading number of the text, so an empty
        ' box or "abc" gives 0 and "12abc" gives 12; an empty box therefore counts as zero in
        ' every test here.
        If sharayet = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            ' Moves focus to t1 after the error; the function then falls through to return False.
            t1.Focus()
        Else
            'E_2
            sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
            And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
            And Val(t8.Text) > 0 And Val(t9.Text) = 0
            If sharayet = True Then
                Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            Else
                'E_3
                sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 _
                And r5.Checked = True
                ' Assigning a label does not leave the chain, so the later tests still run. E_3
                ' ignores t13, so with t13 above zero and t14 zero, E_11 also matches and
                ' number_halat ends as "E_11".
                If sharayet = True Then number_halat = "E_3"
                'E_4
                sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 _
                And r5.Checked = False
                ' Same entries as E_3, but with r5 unchecked. Because r5.Checked is either True or
                ' False, at most one pattern of each pair matches.
                If sharayet = True Then
                    Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                Else
                    'E_5
                    sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                    And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                    And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 _
                    And Val(t11.Text) = 0 And Val(t13.Text) = 0 _
                    And r5.Checked = True
                    ' Needs one more filled entry than E_3: t10 above zero, while t11 and t13 are
                    ' zero.
                    If sharayet = True Then number_halat = "E_5"
                    'E_6
                    sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                    And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                    And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 _
                    And Val(t11.Text) = 0 And Val(t13.Text) = 0 _
                    And r5.Checked = False
                    ' Rejection mirror of E_5: the same entries with r5 unchecked.
                    If sharayet = True Then
                        Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        t1.Focus()
                    Else
                        'E_7
                        sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                        And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                        And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 _
                        And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 _
                        And r5.Checked = True
                        ' Each label in this run adds one more filled entry. E_7 needs t11 above
                        ' zero with t12 and t13 zero, and E_9 then needs t12 above zero too.
                        If sharayet = True Then number_halat = "E_7"
                        'E_8
                        sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                        And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                        And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 _
                        And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 _
                        And r5.Checked = False
                        If sharayet = True Then
                            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                            t1.Focus()
                        Else
                            'E_9
                            sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                            And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                            And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 _
                            And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 _
                            And r5.Checked = True
                            ' E_9 still requires t13 to be zero; once t13 is filled, only the E_11
                            ' and E_13 patterns below can apply.
                            If sharayet = True Then number_halat = "E_9"
                            'E_10
                            sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                            And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                            And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 _
                            And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 _
                            And r5.Checked = False
                            If sharayet = True Then
                                Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                t1.Focus()
                            Else
                                'E_11
                                sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                                And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                                And Val(t13.Text) > 0 And Val(t14.Text) = 0 _
                                And r5.Checked = True
                                ' E_11 and E_13 skip t8 through t12 and depend on t13 and t14
                                ' alone, after t1 to t5 are filled and t6 is zero.
                                If sharayet = True Then number_halat = "E_11"
                                'E_12
                                sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                                And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                                And Val(t13.Text) > 0 And Val(t14.Text) = 0 _
                                And r5.Checked = False
                                If sharayet = True Then
                                    Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                    t1.Focus()
                                Else
                                    'E_13
                                    sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                                    And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                                    And Val(t13.Text) > 0 And Val(t14.Text) > 0 _
                                    And r5.Checked = True
                                    ' E_13 differs from E_11 only in needing t14 above zero.
                                    If sharayet = True Then number_halat = "E_13"
                                    'E_14
                                    sharayet = Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 _
                                    And Val(t4.Text) > 0 And Val(t5.Text) > 0 And Val(t6.Text) = 0 _
                                    And Val(t13.Text) > 0 And Val(t14.Text) > 0 _
                                    And r5.Checked = False
                                    ' Last rejecting pattern; passing it is the only way to reach
                                    ' ok = True.
                                    If sharayet = True Then
                                        Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                                        t1.Focus()
                                    Else
                                        ' Also reached when the entries match no pattern at all,
                                        ' for example when every box is empty, since each pattern
                                        ' needs t1 above zero. In that case this call assigns
                                        ' nothing to number_halat, and it keeps its earlier value.
                                        ok = True
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        End If
        ' Every path that set a label returns True. Each later rejecting pattern needs r5.Checked
        ' False, and the label branches are only reached after the E_1 test has already failed.
        Return ok
    End Function
#End Region

End Class
