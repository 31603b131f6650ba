' Closes the form from a toolbar button and checks that the check number in t10 is listed in
' moror_dasta_chek with an open status. test_sh_chek returns True unless c3 is at index 0,
' control_shomare_chek is True and no matching row exists; then it shows an error and refocuses
' t10.
Imports Fensaro
Imports fensaro.modPublic
Imports fensaro.dbfunctions
Partial Public Class Form_P_Pardakhte_Maliat
    Inherits System.Windows.Forms.Form

    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Me.Close()
    End Sub
    Private Function test_sh_chek() As Boolean
        Dim ok As Boolean = True
        ' Only index 0 of c3 triggers the lookup; any other selection returns True.
        If Me.c3.SelectedIndex <> 0 Then

        Else
            If control_shomare_chek = True Then

                ' A row must match the payment-location codes, fiscal year, set_data codes and
                ' trimmed check number, with vazeat '0', empty or null; single quotes in text
                ' values are doubled.
                Dim dt_codh_hesab As DataTable = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & gMahalPay & "'  and  code_kb ='" & kMahalPay & "'and code_mb ='" & mMahalPay & "' and  code_tb ='" & tMahalPay & "' and " & " code_t2b ='" & t2MahalPay & "'  and   salmali='" & set_data.id_salmali & "'      and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'  and sh_chek='" & Replace(Trim(Me.t10.Text), "'", "''") & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)
                If dt_codh_hesab.Rows.Count < 1 Then
                    Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.ApplicationModal)
                    Me.t10.Focus()
                    ok = False
                End If
            End If
        End If
        Return ok
    End Function

End Class
