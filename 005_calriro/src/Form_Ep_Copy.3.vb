' Decides whether a type "B" copy can go ahead, based on the numbers in text boxes t1 to t14 and
' the r5 check box. It records the matching case in number_halat. B_groh_kol rejects combinations
' that have no case by showing an error, focusing t1 and returning False. Otherwise it returns
' True. In two cases it also queries moein_hasab through objDbfunctions.FunQry into the shared dt
' field, and refuses the copy when the source g1/k1 account has entries below that level.
Option Compare Text

Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the most recent query result. It is overwritten by each moein_hasab lookup.
    ''' </summary>
    Dim dt As DataTable

    ''' <summary>
    ''' Exit Function leaves the implicit return value at False, so only reaching the end yields
    ''' True. Rejecting paths leave number_halat at whatever value it had before the call.
    ''' </summary>
    Private Function B_groh_kol() As Boolean
        Dim ret As Boolean = False
        ' Set before any check, so it changes even when the copy is then rejected.
        noe_taviz_copy = "B"
        ' VB's And does not short-circuit, so every Val is evaluated. Val of empty or non-numeric
        ' text gives 0, which counts as "empty" in these tests.
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        '******groh kol
        '======1
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            number_halat = "B_2"
        End If
        '=====2
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = True Then
            number_halat = "B_3"
        End If
        '=====3
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = False Then
            number_halat = "B_4"
        End If
        '=====4
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "B_5"
        End If
        '=====5
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            number_halat = "B_6"
        End If
        '=====6
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            number_halat = "B_7"
        End If
        '=====7
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            number_halat = "B_8"
        End If
        '=====8
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = True Then
            ' Looks for any account row under g1 and k1 with code_m above '0' in the current
            ' set_data scope, meaning the source is not at the kol level.
            dt = objDbfunctions.FunQry(" SELECT code_k from moein_hasab where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m>'0' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' A single matching row is enough to reject the copy before B_9 is assigned.
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب مبدا باید در سطح کل باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus() : Exit Function
            End If
            number_halat = "B_9"
        End If
        '=====9
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = False Then
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If

        '**********groh kol 2
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = True Then
            number_halat = "B_11"
        End If
        '=====11
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = False Then
            number_halat = "B_12"
        End If
        '=====12
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = True Then
            ' Same source-level check as for B_9, applied before B_13 is assigned.
            dt = objDbfunctions.FunQry(" SELECT code_k from moein_hasab where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m>'0' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "حساب مبدا باید در سطح کل باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus() : Exit Function
            End If
            number_halat = "B_13"
        End If
        '=====13
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = False Then
            ' With both t13 and t14 filled, only the r5-checked variant is allowed.
            Pmsgbox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus() : Exit Function
        End If
        ' Reached only when no rejecting branch fired.
        ret = True
        Return ret
    End Function

End Class
