' Validates a request to swap one account code for another on this form, and picks which kind of
' swap applies. The single function reads the source code fields (t1–t4) and target code fields
' (t8–t13) into form-level integers. It checks the entered names and a few fixed codes that are
' refused. It then queries the account tables through objDbfunctions.FunQry and, for the first
' failing check, shows a Pmsgbox message and moves focus. On success, number_halat holds a mode
' from "1" to "6" and the function returns True.
Option Compare Text
Imports DevComponents.DotNetBar
Imports DevComponents

Partial Public Class Form_Ep_Taviz_Cod_V2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reused for the result of each lookup query; each check needs only its Rows.Count.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' Holds the chosen swap mode as a string ("1" to "6"), or "" when no mode applies. It is a
    ''' form field, so it keeps its value after erorr returns.
    ''' </summary>
    Dim number_halat As String
    ''' <summary>
    ''' Source group, kol, moein and tafsili codes parsed from t1–t4; they are spliced into the
    ''' lookup queries.
    ''' </summary>
    Dim g1, k1, m1, t1_1 As Integer
    ''' <summary>
    ''' Target codes parsed from t8–t13. Only g2, k2, m2 and t1_2 are used by the queries in erorr.
    ''' </summary>
    Dim g2, k2, m2, t1_2, t2_2, v1_2 As Integer

    Friend WithEvents t9 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t10 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents t8 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents n8 As DevComponents.DotNetBar.Controls.TextBoxX
    Friend WithEvents Button1 As System.Windows.Forms.Button

    ''' <summary>
    ''' Returns True only when every check passes and a mode has been set. Every early Exit Function
    ''' returns the Boolean default, False, so callers see the same result for any failure.
    ''' </summary>
    Private Function erorr() As Boolean
        Dim etelaat_sahih As Boolean = False
        ' Val turns empty or non-numeric text into 0 and reads only a leading number, so "12ab"
        ' gives 12. The Double is then converted to Integer on assignment.
        g1 = Val(t1.Text)
        k1 = Val(t2.Text)
        m1 = Val(t3.Text)
        t1_1 = Val(t4.Text)
        g2 = Val(t8.Text)
        k2 = Val(t9.Text)
        m2 = Val(t10.Text)
        t1_2 = Val(t11.Text)
        t2_2 = Val(t12.Text)
        v1_2 = Val(t13.Text)

        ' With r1, the source must have a name in n3. With any other option, it needs a name in n2
        ' and none in n4. These checks exit before any target check runs.
        If r1.Checked = True Then
            If Trim(n3.Text) = "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مبدا را سطح معین یا تفصیلی1 انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Function
            End If
        Else
            If Trim(n2.Text) = "" Or Trim(n4.Text) <> "" Then
                Pmsgbox.ShowMessage(1, "لطفا حساب مبدا را سطح کل یا معین انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
                Exit Function
            End If
        End If

        ' The target needs names in both n8 and n13. These ElseIf checks run in order, so only the
        ' first failure is reported; they then fall through to Return etelaat_sahih with etelaat_sahih still False.
        If Trim(n8.Text) = "" Or Trim(n13.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مقصد را در سطح گروه وابسته انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus()
        ElseIf Trim(n14.Text) = "" And Val(t14.Text) > 0 Then
            Pmsgbox.ShowMessage(1, "حساب مقصد نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t14.Focus()
        ElseIf Val(t1.Text) = 7 Or Val(t1.Text) = 8 Or Val(t8.Text) = 7 Or Val(t8.Text) = 8 Then
            Pmsgbox.ShowMessage(1, "کد های بودجه ای قابل تعویض نمی باشند", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        ElseIf (Val(t1.Text) = 1 And Val(t2.Text) = 11 And Val(t3.Text) = 2) Or (Val(t1.Text) = 1 And Val(t2.Text) = 11 And Val(t3.Text) = 0) Then
            Pmsgbox.ShowMessage(1, "حساب بانک قابل تعویض نمی باشد", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        ElseIf Trim(n14.Text) <> "" And (r2.Checked = True Or r3.Checked = True) Then
            Pmsgbox.ShowMessage(1, "تعویض کد در این حالت امکان پذیر  نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
        Else
            ' The mode blocks below are separate Ifs, not ElseIfs. When two of them match, the
            ' later block overwrites number_halat.
            number_halat = ""
            ' Mode "1": under r2, a source named at the kol level with moein 0.
            If r2.Checked = True And Trim(n2.Text) <> "" And Val(t3.Text) = 0 Then
                ' Finds moein rows under source g1/k1 flagged noe_vabaste='1' whose "g/k/m" key is
                ' not the target's key. For example, if the target is 4/5/6, a flagged row 1/2/3
                ' is found and rejected, while a flagged row 4/5/6 is excluded by the NOT IN. Only
                ' the inner query filters on salmali.
                dt = objDbfunctions.FunQry(" SELECT code_k from moein_hasab where  code_g='" & g1 & "'and code_k='" & k1 & "'  and noe_vabaste='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10)))   not in (SELECT (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10))) from moein_hasab where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "'    and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا وابسته انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                End If
                ' Any tafsili row under the source kol blocks mode "1", whatever its flag.
                dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab where  code_g='" & g1 & "'and code_k='" & k1 & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا تفصیلی 1 تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                End If
                number_halat = "1"
            End If
            ' Modes "2" and "5": under r1, a moein-level source whose t4 reads as 0.
            If r1.Checked = True And Trim(n3.Text) <> "" And Val(t4.Text) = 0 Then
                ' Same dependency test as for mode "1", narrowed to source moein m1 and compared
                ' by the three-part key.
                dt = objDbfunctions.FunQry(" SELECT code_k from moein_hasab where  code_g='" & g1 & "'and code_k='" & k1 & "' and code_m='" & m1 & "' and noe_vabaste='1'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10)))   not in (SELECT (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10))) from moein_hasab where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "'    and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا وابسته انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                End If
                ' If the source moein has tafsili rows, the swap is refused. Otherwise n14 selects
                ' the mode: "2" when empty, "5" when it holds a name.
                dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab where  code_g='" & g1 & "'and code_k='" & k1 & "' and code_m='" & m1 & "'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا تفصیلی 1 تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                ElseIf Trim(n14.Text) = "" Then
                    number_halat = "2"
                Else
                    number_halat = "5"
                End If
            End If


            ' Mode "3": under r2, a moein-level source with tafsili 0. The checks here move one
            ' level down, to tafsili_hasab and tafsili_hasab2.
            If r2.Checked = True And Trim(n3.Text) <> "" And Val(t4.Text) = 0 Then
                ' Compares four-part "g/k/m/t" keys against the target g2/k2/m2/t1_2. Flagged
                ' tafsili rows under source moein m1, other than the target's own row, are
                ' rejected.
                dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab where  code_g='" & g1 & "'and code_k='" & k1 & "' and code_m='" & m1 & "' and noe_vabaste='1'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10))+'/'+ cast(code_t as nvarchar(10))) not in (SELECT (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10))+'/'+ cast(code_t as nvarchar(10))) from tafsili_hasab where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "'  and code_t='" & t1_2 & "'  and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا وابسته انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                End If
                ' Any tafsili_hasab2 row under the source moein blocks mode "3".
                dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab2 where  code_g='" & g1 & "'and code_k='" & k1 & "' and code_m='" & m1 & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا تفصیلی 2 تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                End If
                number_halat = "3"
            End If
            ' Modes "4" and "6": under r1, a source named at the tafsili level. Because it runs
            ' last, it overrides mode "2" or "5" if both conditions hold.
            If r1.Checked = True And Trim(n4.Text) <> "" Then
                ' Same four-part dependency test as for mode "3", narrowed to the single source
                ' tafsili t1_1.
                dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab where  code_g='" & g1 & "'and code_k='" & k1 & "' and code_m='" & m1 & "' and code_t='" & t1_1 & "' and noe_vabaste='1'    and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10))+'/'+ cast(code_t as nvarchar(10))) not in (SELECT (cast(code_g as nvarchar(10))+'/'+ cast(code_k as nvarchar(10))+'/'+cast(code_m as nvarchar(10))+'/'+ cast(code_t as nvarchar(10))) from tafsili_hasab where  code_g='" & g2 & "' and code_k='" & k2 & "' and code_m='" & m2 & "'  and code_t='" & t1_2 & "'  and salmali='" & id_salmali & "' and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' )", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا وابسته انتخاب شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                End If
                ' Any tafsili_hasab2 row under the source tafsili blocks the swap. Otherwise n14
                ' selects the mode: "4" when empty, "6" when it holds a name.
                dt = objDbfunctions.FunQry(" SELECT code_k from tafsili_hasab2 where  code_g='" & g1 & "'and code_k='" & k1 & "' and code_m='" & m1 & "' and code_t='" & t1_1 & "'   and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' ", ClsFunction.DataType.DataTable)
                If dt.Rows.Count > 0 Then
                    Pmsgbox.ShowMessage(1, "برای حساب مبدا تفصیلی 2 تعریف شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    t1.Focus()
                    Exit Function
                ElseIf Trim(n14.Text) = "" Then
                    number_halat = "4"
                Else
                    number_halat = "6"
                End If
            End If
            ' Reached only when no ElseIf check failed and no query check exited early. A mode
            ' must also have been set by one of the blocks above.
            If number_halat = "" Then
                Pmsgbox.ShowMessage(1, "تعویض کد در این حالت امکان پذیر  نمی باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t1.Focus()
            Else
                etelaat_sahih = True
            End If
        End If
        ' Reached after any ElseIf message or after the final mode check. In both cases the value
        ' is True only when a mode was set.
        Return etelaat_sahih
    End Function

End Class
