Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Save (F4): checks the payment's date, total, place of payment and cheque, then posts its
    ''' voucher through M_Frm_As_Asnad_Riz_Sabt, which reads this form while it is visible.
    ''' </summary>
    Private Sub sabt() Handles ToolStripButton10.Click
        If ToolStripButton10.Enabled = False Then Exit Sub
        ' The same key is rebuilt in edit() and t3_TextChanged to find this payment's voucher lines.
        noe_atf = Trim("sphm_" & Trim(t6.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
        If IsDate(tabdil(Trim(t2.Text))) = False Then
            Pmsgbox.ShowMessage(1, "لطفا تاریخ را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus() : Exit Sub
        End If
        If test_date_in_salmali.test(Trim(t2.Text)) = False Then
            Pmsgbox.ShowMessage(1, "تاریخ در محدوده سال مالی نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t2.Focus() : Exit Sub
        End If
        If Val(Replace(t8.Text, ",", "")) = 0 Then
            Pmsgbox.ShowMessage(1, "پرسنل مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If
        If Trim(t10.Text) = "" Then
            Pmsgbox.ShowMessage(1, "محل پرداخت مورد نظر انتخاب نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t10.Focus() : Exit Sub
        End If
        ' Cheque number, date and payee are checked only for payment from a bank account.
        If c2.SelectedIndex = 0 Then
            If test_sh_chek() = False Then Exit Sub
            If IsDate(tabdil(Trim(t12.Text))) = False And (control_shomare_chek = True Or Trim(t12.Text) <> "") Then
                Pmsgbox.ShowMessage(1, "لطفا تاریخ چک را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t12.Focus() : Exit Sub
            End If
            If Trim(t15.Text) = "" And control_shomare_chek = True Then
                Pmsgbox.ShowMessage(1, "لطفا در وجه را صحیح وارد نمائید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t15.Focus() : Exit Sub
            End If
        End If
        M_Frm_As_Asnad_Riz_Sabt.ShowDialog()
        M_Frm_As_Asnad_Riz_Sabt.Dispose()
    End Sub
End Class
