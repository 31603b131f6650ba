' Checks which code boxes on the copy form are filled, and whether r5 is ticked, for the copy type
' "D". It picks a case code for number_halat from that pattern, or shows an error and refuses. It
' works on form-level state: it reads the text boxes t1 to t14, r5, the fields g1, k1, m1,
' id_salmali and code_a to code_dy, and it writes noe_taviz_copy, number_halat and dt. A True
' result means no error branch ran.
Imports MiriTor
Imports System.Data.SqlClient
Imports calriro.clsDatabase
Imports Fensaro
Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when no rejecting pattern is found. Every check uses VB's
    ''' non-short-circuit And, so each Val call runs. Val turns blank or non-numeric text into 0, so
    ''' an empty box counts as "= 0".
    ''' </summary>
    Private Function D_groh_kol_moein_t1() As Boolean
        ' ret stays False on every error path and on Exit Function. It becomes True in just one
        ' place, the final Else.
        Dim ret As Boolean = False
        ' This is set before any check, so a rejected call still leaves noe_taviz_copy as "D".
        noe_taviz_copy = "D"
        'groh,kol,moein be subject1
        If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
            ' If this pattern matches, the whole Else below is skipped and the function returns
            ' False.
            PMsgBox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
            t1.Focus()
        Else
            'groh,kol,moein be tafasil 1
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) = 0 Then
                number_halat = "D_2"
            End If
            'groh,kol,moein AND tafsili1  AND bedehkar to tafsili1 AND bestankar to tafsili1
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = True Then
                number_halat = "D_3"
            End If
            'groh,kol,moein AND tafsili1  AND bedehkar to tafsili1 AND bestankar to tafsili1
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) = 0 And r5.Checked = False Then
                ' This is the D_3 pattern with r5 unticked.
                number_halat = "D_4"
            End If
            'groh,kol,moein AND tafsili1 ND Tafsili1 AND bedehkar to tafsili1 bestankar  to tafsili2 
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
                number_halat = "D_5"
            End If
            'groh,kol,moein AND tafsili1 ND Tafsili1 AND bedehkar to tafsili1 bestankar  to tafsili2 
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
                number_halat = "D_6"

            End If
            'groh,kol,moein AND tafsili1 ND Tafsili1-Tafsili2 AND bedehkar to tafsili1 bestankar  to tafsili2 
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = True Then
                number_halat = "D_7"
            End If
            'groh,kol,moein AND tafsili1 ND Tafsili1-Tafsili2 AND bedehkar to tafsili1 bestankar  to tafsili2 
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) = 0 And Val(t13.Text) = 0 And r5.Checked = False Then
                number_halat = "D_8"
            End If

            'groh,kol,moein AND tafsili1 ND Tafsili1-Tafsili2-tafsili3 AND bedehkar to tafsili1 bestankar  to tafsili2 
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = True Then
                'groh,kol,moein to tafsili2 to tafsili3
                With Me
                    ' Looks in tafsili_hasab2 for rows with the same g1, k1 and m1 and the same
                    ' year and code fields that have a code_t2 above '0'. The test is a string
                    ' comparison. The string values are joined straight into the SQL text.
                    dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab2 where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m='" & m1 & "'   and code_t2>'0' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                    ' Any matching row rejects the copy. Exit Function returns ret, which is still
                    ' False. number_halat keeps whatever the earlier Ifs in this call assigned.
                    If dt.Rows.Count > 0 Then
                        PMsgBox.ShowMessage(1, "حساب مبدا باید در سطح تفصیلی1 باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                        t1.Focus()
                        Exit Function
                    End If
                    ' This is reached only when the lookup returned no rows.
                    number_halat = "D_9"
                End With


            End If
            'groh,kol,moein AND tafsili1 ND Tafsili1-Tafsili2 AND bedehkar to tafsili1 bestankar  to tafsili2 
            If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t8.Text) > 0 And Val(t9.Text) > 0 And Val(t10.Text) > 0 And Val(t11.Text) > 0 And Val(t12.Text) > 0 And Val(t13.Text) = 0 And r5.Checked = False Then
                ' All of t8 to t12 filled with r5 unticked has no case code. The Else block is
                ' skipped and False is returned.
                PMsgBox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                t1.Focus()
            Else
                'groh,kol,moein To Tafsili2 AND bedehkar to tafsili2 bestankar  to tafsili1 
                If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = True Then
                    ' This group keys on t13 and t14 and does not constrain t8 to t12. It can
                    ' therefore overwrite a value set above.
                    number_halat = "D_11"
                End If
                'groh,kol,moein To Tafsili2 AND bedehkar to tafsili2 bestankar  to tafsili1 
                If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) = 0 And r5.Checked = False Then
                    number_halat = "D_12"
                End If

                'groh,kol,moein To Tafsili2 AND bedehkar to tafsili2 bestankar  to tafsili2 
                If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = True Then
                    With Me
                        ' This is the same lookup as in the D_9 branch. A row with code_t2 above
                        ' '0' stops the copy before D_13 is set.
                        dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab2 where  code_g='" & g1 & "' and code_k='" & k1 & "' and code_m='" & m1 & "'   and code_t2>'0' and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                        If dt.Rows.Count > 0 Then
                            PMsgBox.ShowMessage(1, "حساب مبدا باید در سطح تفصیلی1 باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                            t1.Focus()
                            Exit Function
                        End If
                        number_halat = "D_13"
                    End With
                End If
                'groh,kol,moein To Tafsili2 AND bedehkar to tafsili2 bestankar  to tafsili2 
                If Val(t1.Text) > 0 And Val(t2.Text) > 0 And Val(t3.Text) > 0 And Val(t4.Text) > 0 And Val(t5.Text) = 0 And Val(t6.Text) = 0 And Val(t13.Text) > 0 And Val(t14.Text) > 0 And r5.Checked = False Then
                    ' t13 and t14 both filled with r5 unticked is rejected. This is the last error
                    ' test, and it decides whether ret becomes True.
                    PMsgBox.ShowMessage(1, "شرایط کپی موجود نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, 0)
                    t1.Focus()
                Else
                    ' This is also reached when no pattern matched at all. In that case
                    ' number_halat is not reset here and keeps its value from before the call.
                    ret = True

                End If
            End If
        End If
        ' False means an error box was shown and focus was moved to t1. True means number_halat
        ' holds this call's case code, or its earlier value if nothing matched.
        Return ret
    End Function
End Class
