' Runs a user-confirmed copy of codes between hierarchy tables, and checks which input boxes are
' filled to choose a copy case. taviz_copy asks for confirmation, then copy runs A_copy to G_copy
' in a fixed order. G_copy reads one source row from zirgroh_vabaste and, depending on
' number_halat, updates or inserts the matching row in kol_hasab, moein_hasab, tafsili_hasab,
' tafsili_hasab2 or zirgroh_vabaste. A_groh sets number_halat or rejects the input. Because of
' Option Compare Text, the Select Case on number_halat ignores letter case.
Option Compare Text

Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A_groh reads this option: when it is checked, most fill patterns of the input boxes are
    ''' rejected with an error instead of choosing a case.
    ''' </summary>
    Friend WithEvents r5 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' A_groh sets this to "A" before it validates, so it holds "A" even when validation fails.
    ''' </summary>
    Dim noe_taviz_copy As String

    ''''''''''''''''''''''''D
    Private Sub G_copy()
        ' dtab holds the target-level lookup, and dtab1 holds the source row. Every query filters
        ' on salmali and the five scope codes, with apostrophes doubled so the quoted SQL literals
        ' stay well formed.
        Dim dtab As New DataTable
        dtab1 = objDbfunctions.FunQry("SELECT * from zirgroh_vabaste  " _
                                   & " where  code_groh='" & v1_1 & "' and code_m='" & v2_1 & "' " _
                                   & " and salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " _
                                   & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" _
                                   & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
        ' If no source row matches, nothing is copied and no case runs. Only row 0 is used even if
        ' several rows match.
        If dtab1.Rows.Count > 0 Then
            ' number_halat must already hold one of the five D_ cases. Any other value, including
            ' the A_ cases set by A_groh, falls through without any action.
            Select Case number_halat
                ''''''''''''''''''''''''D_3
                Case "D_3"
                    ' The source code_m goes through Val, so a stored "0012" is compared as
                    ' code_k='12', and non-numeric text becomes 0.
                    dtab = objDbfunctions.FunQry(" SELECT * from kol_hasab  " _
                                             & " where  code_g='" & g2 & "' and code_k='" & Val(dtab1.Rows(0)("code_m").ToString) & "' " _
                                             & " and salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " _
                                             & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" _
                                             & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    ' The code updates only when more than one row matches and r4 is checked. With
                    ' zero or exactly one match, or with r4 unchecked, it inserts. And is not
                    ' short-circuited, so both sides are always evaluated.
                    If dtab.Rows.Count > 1 And r4.Checked = True Then
                        ' Only the update branch sets code_insert_k here. The insert branch leaves
                        ' code_insert_k as it was and passes just the trimmed name.
                        code_insert_k = Val(dtab1.Rows(0)("code_m").ToString)
                        update_kol(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    Else
                        insert_kol(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    End If

                    ''''''''''''''''''''''''''''''''''''D_5
                Case "D_5"
                    ' The parent kol code k2 is set before the query on both branches, so
                    ' insert_moein and update_moein see the same parent.
                    code_insert_k = k2
                    dtab = objDbfunctions.FunQry(" SELECT * from moein_hasab  " _
                                               & " where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & Val(dtab1.Rows(0)("code_m").ToString) & "' " _
                                               & " and salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " _
                                               & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" _
                                               & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 1 And r4.Checked = True Then
                        ' The new moein code comes from the source row's code_m, converted by Val.
                        code_insert_m = Val(dtab1.Rows(0)("code_m").ToString)
                        update_moein(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    Else
                        insert_moein(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    End If

                    ''''''''''''''''''''''''D_7
                Case "D_7"
                    ' Both parent codes, k2 and m2, are fixed before the lookup, so the tafsili
                    ' row is matched under the chosen kol and moein.
                    code_insert_k = k2
                    code_insert_m = m2
                    dtab = objDbfunctions.FunQry(" SELECT * from tafsili_hasab  " _
                                               & " where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "' and code_t='" & Val(dtab1.Rows(0)("code_m").ToString) & "' " _
                                               & " and salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " _
                                               & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" _
                                               & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 1 And r4.Checked = True Then
                        code_insert_t1 = Val(dtab1.Rows(0)("code_m").ToString)
                        update_t1(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    Else
                        insert_t1(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    End If

                    ''''''''''''''''''''''''D_9
                Case "D_9"
                    ' Three parent codes are carried down. The lookup adds the existing code_t
                    ' (t1_2) and matches code_t2 against the source code.
                    code_insert_k = k2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    dtab = objDbfunctions.FunQry(" SELECT * from tafsili_hasab2  " _
                                               & " where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "' " _
                                               & " and code_t='" & t1_2 & "' and code_t2='" & Val(dtab1.Rows(0)("code_m").ToString) & "' " _
                                               & " and salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " _
                                               & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" _
                                               & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 1 And r4.Checked = True Then
                        code_insert_t2 = Val(dtab1.Rows(0)("code_m").ToString)
                        update_t2(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    Else
                        insert_t2(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    End If

                    ''''''''''''''''''''''''D_13
                Case "D_13"
                    ' All four parent codes are set. The lookup goes back to zirgroh_vabaste, but
                    ' under the target group v1_2 rather than the source group v1_1.
                    code_insert_k = k2
                    code_insert_m = m2
                    code_insert_t1 = t1_2
                    code_insert_t2 = t2_2
                    dtab = objDbfunctions.FunQry("SELECT *  from zirgroh_vabaste  " _
                                     & " where  code_groh='" & v1_2 & "' " _
                                     & " and code_m='" & Val(dtab1.Rows(0)("code_m").ToString) & "'" _
                                     & " and salmali='" & id_salmali & "' and code_a='" & Replace(code_a, "'", "''") & "' " _
                                     & " and code_sh='" & Replace(code_sh, "'", "''") & "' and code_b='" & Replace(code_b, "'", "''") & "'" _
                                     & " and code_da='" & Replace(code_da, "'", "''") & "' and code_dy='" & Replace(code_dy, "'", "''") & "'", ClsFunction.DataType.DataTable)
                    If dtab.Rows.Count > 1 And r4.Checked = True Then
                        ' The update branch stores the source code in code_insert_t2 before
                        ' calling update_v2.
                        code_insert_t2 = Val(dtab1.Rows(0)("code_m").ToString)
                        update_v2(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    Else
                        insert_v2(0, Trim(dtab1.Rows(0)("name_m").ToString))
                    End If

            End Select
        End If
    End Sub

    ''' <summary>
    ''' The order is fixed: A_copy through G_copy each run once, and nothing here checks their
    ''' results. G_copy therefore sees any shared state that the earlier steps leave behind.
    ''' </summary>
    Private Sub copy()
        A_copy()
        B_copy()
        C_copy()
        D_copy()
        E_copy()
        F_copy()
        G_copy()

    End Sub
    Private Sub taviz_copy()
        ' Answering No stops before any copy. Any other result runs the copy and then shows a
        ' completion message.
        If Pmsgbox.ShowMessage(1, "آيا مي خواهيد کپی کد انجام شود؟", "پيغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        copy()
        Pmsgbox.ShowMessage(1, "کپی کد انجام شد", "پيغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
    End Sub
    '''''''''''''''''''''''''A
    Private Function A_groh() As Boolean
        ' The function returns False unless it reaches the end. Every error branch shows the
        ' message, focuses t1 and exits early.
        A_groh = False
        noe_taviz_copy = "A"
        ' A box counts as filled when Val of its text is above zero. Empty or non-numeric text
        ' gives 0, so it counts as empty. This check and the others like it must come before the
        ' matching assignment, so that a checked r5 exits before a case is set.
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' Pattern t1 filled, t2 empty, t8 filled, t9 empty gives A_2. The condition ignores r5,
        ' but a checked r5 has already exited above.
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then number_halat = "A_2"
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = False Then number_halat = "A_4"
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' For A_6, t13 must be empty. This keeps the t8 chain apart from the t13 chain further
        ' down.
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then number_halat = "A_6"
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then number_halat = "A_8"
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' With t8 through t12 all filled, the input is rejected whether r5 is checked or not. No
        ' case exists for that depth.
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' The checks from here on do not look at t8 to t12. For example, with t8 filled, t9 empty,
        ' t13 filled, t14 empty and r5 unchecked, number_halat is set to A_2 and then overwritten
        ' with A_12.
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = False Then number_halat = "A_12"
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = True Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' When both t13 and t14 are filled, the input is rejected for either state of r5.
        If Val(t1.Text) > 0 And Val(t2.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' True is also returned when no pattern matched, for example when t1 is empty or t2 is
        ' filled. In that case number_halat keeps whatever value it had before.
        A_groh = True
    End Function

End Class
