' Classifies a copy request into a numbered case for the copy form, based on which of the numeric
' text boxes t1 to t14 hold values above zero and whether r5 is checked. The chosen case is
' written to the shared field number_halat, and noe_taviz_copy is set to "C"; code elsewhere in
' the form presumably reads both. Some field combinations are rejected with an error message. Two
' cases also query tafsili_hasab to confirm that the source account has no detail-level rows
' before they are accepted.
Imports System.Runtime.Serialization.Formatters.Binary
Imports DevComponents.AdvTree
Imports Janus.Windows.GridEX

Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True when the inputs are accepted and False when a message was shown and focus was
    ''' returned to t1.
    ''' </summary>
    Private Function C_groh_kol_moein() As Boolean
        ' The default is False, so every Exit Function below reports a rejection to the caller.
        C_groh_kol_moein = False
        ' This is set before any check, so it stays "C" even when the function returns False.
        noe_taviz_copy = "C"
        ' Val returns 0 for empty or non-numeric text, so a blank box counts as zero in every test
        ' here. VB's And does not short-circuit, so every Val call in a condition runs.
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            number_halat = "C_2"
        End If
        ' For example, t1=1, t2=1, t3=1, t4 and t6 blank, t8=5, t9=2, t10 blank and r5 checked
        ' gives C_3. The same fields with r5 unchecked give C_4.
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = True Then
            number_halat = "C_3"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = False Then
            number_halat = "C_4"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "C_5"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            number_halat = "C_6"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "C_7"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            number_halat = "C_8"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            ' This looks for rows under the source group, kol and moein (g1, k1, m1) that have a
            ' code_t above '0', filtered by fiscal year and the other code_* fields.
            dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m='" & m1 & "'  and code_t>'0' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            ' Any matching row means the source goes below moein level, so the case is refused
            ' before number_halat is set.
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "حساب مبدا باید در سطح معین باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Function
            End If
            number_halat = "C_9"
        End If
        ' This matches C_9's fields with r5 unchecked, which is a rejected combination.
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' This group is keyed on t13 instead of t8. Because it runs after the t8 blocks, a match
        ' here overwrites any case chosen above; for example, C_3's fields plus t13>0 end as C_11.
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = True Then
            number_halat = "C_11"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = False Then
            number_halat = "C_12"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = True Then
            ' This is the same source-level check as for C_9, applied to the t14 case.
            dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m='" & m1 & "'  and code_t>'0' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                ShowMessage(1, "حساب مبدا باید در سطح معین باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Function
            End If
            number_halat = "C_13"
        End If
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = False Then
            ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' The function reaches this line even when no condition matched; number_halat then keeps
        ' whatever value it held before the call.
        C_groh_kol_moein = True
    End Function

End Class
