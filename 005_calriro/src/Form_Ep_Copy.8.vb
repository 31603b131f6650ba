' Copies one account code onto another after a chain of checks. Clicking ButtonX1 calls shoro,
' which reads the fourteen code boxes into shared fields, then has erorr validate them, asks the
' user to confirm, and only then calls copy. erorr reads those shared fields in its query, so they
' must be filled before it runs. The Leave handlers are a separate path: they offer to define a
' missing code when focus leaves a box. Option Compare Text makes the VB string comparisons here,
' such as Trim(...) = "", case-insensitive; it has no effect on the SQL text.
Option Compare Text
Partial Public Class Form_Ep_Copy
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes Val(t14.Text) in shoro. Assigning the Double from Val to an Integer rounds it, so
    ''' "3.6" is stored as 4.
    ''' </summary>
    Dim v2_2 As Integer

    ''' <summary>
    ''' Name display paired with the t7 code box; erorr treats a blank n7 with a positive t7 as an
    ''' invalid source code.
    ''' </summary>
    Friend WithEvents n7 As DevComponents.DotNetBar.Controls.TextBoxX

    ''' <summary>
    ''' Returns True only when every check passes. It starts as False and each failing check shows a
    ''' message, moves focus to the relevant box and exits, so the caller sees False. The return
    ''' type is undeclared, so the result is an Object that shoro compares with False.
    ''' </summary>
    Private Function erorr()
        erorr = False
        ' The source counts as missing only when both n1 and n6 are blank. A name in either one is
        ' enough to pass this check.
        If Trim(n1.Text) = "" And Trim(n6.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مبدا را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' The destination counts as missing only when both n8 and n13 are blank.
        If Trim(n8.Text) = "" And Trim(n13.Text) = "" Then
            Pmsgbox.ShowMessage(1, "لطفا حساب مقصد را انتخاب نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus()
            Exit Function
        End If


        ' Any source level whose code is positive must have a name showing in its paired n box.
        ' Because Val reads leading digits, "12x" counts as 12 and is still checked, while an
        ' empty or zero box skips its pair.
        If (Val(t1.Text) > 0 And Trim(n1.Text) = "") Or (Val(t2.Text) > 0 And Trim(n2.Text) = "") Or _
            (Val(t3.Text) > 0 And Trim(n3.Text) = "") Or (Val(t4.Text) > 0 And Trim(n4.Text) = "") Or _
            (Val(t5.Text) > 0 And Trim(n5.Text) = "") Or _
            (Val(t6.Text) > 0 And Trim(n6.Text) = "") Or (Val(t7.Text) > 0 And Trim(n7.Text) = "") Then
            Pmsgbox.ShowMessage(1, "حساب مبدا نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If
        ' Only the top destination level, t8 with n8, is checked for a name here; the lower
        ' destination boxes get no such check in this method.
        If Val(t8.Text) > 0 And Trim(n8.Text) = "" Then
            Pmsgbox.ShowMessage(1, "حساب مقصد نامعتبر می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus()
            Exit Function
        End If


        ' Rejects a top-level code of exactly 7 or 8 on either side. For example, t1 = "7" stops
        ' here with an information message, while t1 = "70" passes.
        If Val(t1.Text) = 7 Or Val(t1.Text) = 8 Or Val(t8.Text) = 7 Or Val(t8.Text) = 8 Then
            Pmsgbox.ShowMessage(1, "کد های بودجه ای قابل کپی نمی باشند", "پیغام", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t1.Focus()
            Exit Function
        End If

        ' Looks for posted rows on the destination account, within the current salmali and the
        ' set_data codes. Those codes have their quotes doubled so they fit inside SQL literals.
        ' The destination values come from the fields shoro set, so calling erorr before shoro
        ' would query stale values. The comparisons with '0' are string comparisons done by the
        ' database.
        dt = objDbfunctions.FunQry(" SELECT code_k from sanad2 where  (mab_bad>'0' or mab_bas>'0') and code_g='" & g2 & "'" & _
                     "and code_k='" & k2 & "' and   code_m='" & m2 & "' and   code_t='" & t1_2 & "'  and   code_t2='" & _
                     t2_2 & "'  and salmali='" & set_data.id_salmali & "' and code_a='" & Replace(set_data.code_a, "'", "''") & _
                     "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & _
                     "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "' ", ClsFunction.DataType.DataTable)

        ' A single matching row is enough to block the copy, so the destination must have no
        ' amounts recorded on it.
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "حساب مقصد دارای گردش می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t8.Focus()
            Exit Function
        End If

        ' VB's And does not short-circuit, so all seven checks are called every time. The method
        ' exits with False only when every one of them returns False; if any returns True,
        ' validation continues.
        If A_groh() = False And B_groh_kol() = False And _
       C_groh_kol_moein() = False And D_groh_kol_moein_t1() = False And _
       E_groh_kol_moein_t1_t2() = False And F_v1() = False And G_v1_v2() = False Then Exit Function

        ' Reached only after every earlier check has passed.
        Return True

    End Function

    ''' <summary>
    ''' Runs the whole copy: it loads the fields, validates, confirms, copies and reports. Nothing
    ''' is copied unless erorr returns True and the user answers Yes.
    ''' </summary>
    Private Sub shoro()
        ' t1 to t7 feed the source fields g1 to v2_1. Val turns an empty or non-numeric box into
        ' 0.
        g1 = Val(t1.Text)
        k1 = Val(t2.Text)
        m1 = Val(t3.Text)
        t1_1 = Val(t4.Text)
        t2_1 = Val(t5.Text)
        v1_1 = Val(t6.Text)
        v2_1 = Val(t7.Text)
        ' t8 to t14 feed the destination fields, which erorr's query and copy both read.
        g2 = Val(t8.Text)
        k2 = Val(t9.Text)
        m2 = Val(t10.Text)
        t1_2 = Val(t11.Text)
        t2_2 = Val(t12.Text)
        v1_2 = Val(t13.Text)
        v2_2 = Val(t14.Text)

        ' A failed check has already shown its own message and set focus, so the method simply
        ' stops here.
        If erorr() = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آيا مي خواهيد کپی کد انجام شود؟", "پيغام ", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' copy runs only after a Yes answer. The success message that follows is shown
        ' unconditionally once copy returns.
        copy()
        Pmsgbox.ShowMessage(1, "کپی کد انجام شد", "پيغام ", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        ' Only the first source box is cleared; every other box keeps its value for the next copy.
        t1.Clear()


    End Sub
    ''' <summary>
    ''' The only entry point to the copy in this file.
    ''' </summary>
    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        shoro()
    End Sub
    ''' <summary>
    ''' When a positive code has no name showing in n1, asks whether to define a new code. Yes opens
    ''' Form_tarif_hasab modally; No clears t1. Either way focus returns to t1, so the user cannot
    ''' move on with an unnamed code.
    ''' </summary>
    Private Sub t1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t1.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                ' Captures the code before clearing, so it can be written back after the dialog
                ' closes. Converting Val to Integer rounds it, so "5.5" is written back as "6".
                Dim k As Integer = Val(t1.Text)
                ' Clearing and then re-setting the text raises the text-change event twice, which
                ' lets any handler tied to t1's text run again after the new code is defined.
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else

        End If
    End Sub
    ''' <summary>
    ''' Runs the same test on t1 and n1 as t1_Leave, not on t2, and acts only on t1.
    ''' </summary>
    Private Sub t2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t2.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else

        End If
    End Sub
    ''' <summary>
    ''' Like the handler above, this one tests t1 and n1 and clears or refocuses t1.
    ''' </summary>
    Private Sub t3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t3.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If
    End Sub
    Private Sub t4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t4.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    Private Sub t5_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t5.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    Private Sub t6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t6.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    Private Sub t7_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t7.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    ''' <summary>
    ''' Leaving the first destination box still tests and refocuses the first source box, t1, not
    ''' t8.
    ''' </summary>
    Private Sub t8_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t8.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If
    End Sub
    Private Sub t9_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t9.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    Private Sub t10_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t10.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    Private Sub t11_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t11.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub
    ''' <summary>
    ''' Like the other Leave handlers, this tests t1 and n1 only, and the empty Else branch means
    ''' nothing happens when n1 already shows a name.
    ''' </summary>
    Private Sub t12_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles t12.Leave
        If Trim(n1.Text) = "" And Val(t1.Text) > 0 Then
            If Pmsgbox.ShowMessage(1, "کد مورد نظر موجود نمی باشد آیا کد جدید تعریف شود", "خطا", MessageBoxButtons.YesNo, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.Yes Then
                Form_tarif_hasab.ShowDialog()
                Dim k As Integer = Val(t1.Text)
                t1.Clear()
                t1.Text = k
            Else
                t1.Clear()
            End If
            t1.Focus()
            Exit Sub
        Else
        End If

    End Sub

End Class
