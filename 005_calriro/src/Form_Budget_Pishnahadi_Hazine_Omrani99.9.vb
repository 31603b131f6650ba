' Reverts the registered state of one budget row in budje_pishnahadi_hazineomrani for the stage
' chosen by the prefix in noe_filde (pi_, ms_, p_mt_ or mt_). edit_k first refuses when budje_date
' already marks that stage as registered for the same codes and fiscal year. It also refuses when
' FrmFlag shows another user on the same form and record while flag is True. After confirmation it
' clears the stage's sabt column, sets its flag column, resets the form flags and calls set_sabt.
' Option Compare Text makes the prefix comparisons below case-insensitive.
Option Compare Text
Imports System.Windows.Forms.VisualStyles
Imports Janus.Windows.GridEX
Imports System.Drawing.Printing
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The filter values (salmali and code_a through code_t2) are form fields that must already
    ''' hold the selected row's key. The budje_date checks use only code_a to code_dy with salmali,
    ''' while the updates match the full key.
    ''' </summary>
    Private Sub edit_k()
        ' Returns at once while ToolStripButton1 is disabled, so any caller of edit_k gets the
        ' same gate as the button.
        If ToolStripButton1.Enabled = False Then Exit Sub
        Dim dt As New DataTable
        Dim dt2 As New DataTable

        ' Looks for another user (CodeKarbar other than code) whose FrmFlag row names this form
        ' with the prefix appended, the record number typed in t2 and the same codes. Only the
        ' four prefix blocks below read the result.
        dt2 = objDbfunctions.FunQry_sys(" select *  from FrmFlag where FrmName='" & Me.Name.Trim & noe_filde & "'   and CodeKarbar <>" & code & "  and code =" & Val(t2.Text) & " and salmali=" & Val(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "'  ", ClsFunction.DataType.DataTable)
        ' Each prefix block repeats the same two checks against its own budje_date column, and pi_
        ' uses sabt_pishnahadi. Only the row count matters, and the selected date_pishnahadi is
        ' never read.
        If noe_filde = "pi_" Then
            dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_pishnahadi='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بودجه پیشنهادی ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Another user's FrmFlag row blocks the revert only while flag is True. The message
            ' names that user through NameKarbar from the first matching row.
            If dt2.Rows.Count > 0 And flag = True Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " + dt2.Rows(0)("NameKarbar").ToString.Trim + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' ms_ checks sabt_mosavab in budje_date.
        If noe_filde = "ms_" Then
            dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_mosavab='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "بودجه مصوب ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If dt2.Rows.Count > 0 And flag = True Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " + dt2.Rows(0)("NameKarbar").ToString.Trim + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' p_mt_ checks sabt_motamem_p, and its message text is the same one mt_ shows.
        If noe_filde = "p_mt_" Then
            dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem_p='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "متمم بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If dt2.Rows.Count > 0 And flag = True Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " + dt2.Rows(0)("NameKarbar").ToString.Trim + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If

        ' mt_ checks sabt_motamem. A noe_filde outside the four prefixes skips every check and
        ' goes straight to the confirmation.
        If noe_filde = "mt_" Then
            dt = objDbfunctions.FunQry("select  date_pishnahadi from budje_date where sabt_motamem='1'  and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and salmali=" & Val(id_salmali) & "", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                Pmsgbox.ShowMessage(1, "متمم بودجه ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            If dt2.Rows.Count > 0 And flag = True Then
                Pmsgbox.ShowMessage(1, "فرم فوق توسط کاربر " + dt2.Rows(0)("NameKarbar").ToString.Trim + " باز شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Hand, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
        End If


        ' Only an explicit No cancels, and any other dialog result goes on to the updates.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق برگشت ثبت داده شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub
        ' The column name is built from the prefix, for example pi_ gives pi_sabt and p_mt_ gives
        ' p_mt_sabt. It is set to '0' on the rows matching the full code key.
        objDbfunctions.FunQry("update budje_pishnahadi_hazineomrani set " & noe_filde & "sabt='0' where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "'", ClsFunction.DataType.DataTable)
        ' The same rows then get the stage's own flag column set to '1': flag for pi_,
        ' flag_mosavab for ms_, flag_p_motamem for p_mt_ and flag_motamem for mt_.
        If noe_filde = "pi_" Then
            objDbfunctions.FunQry(" update budje_pishnahadi_hazineomrani set flag='1' where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
        End If
        If noe_filde = "ms_" Then
            objDbfunctions.FunQry(" update budje_pishnahadi_hazineomrani set flag_mosavab='1' where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
        End If
        If noe_filde = "p_mt_" Then
            objDbfunctions.FunQry(" update budje_pishnahadi_hazineomrani set flag_p_motamem='1' where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
        End If
        If noe_filde = "mt_" Then
            objDbfunctions.FunQry(" update budje_pishnahadi_hazineomrani set flag_motamem='1' where salmali=" & Trim(id_salmali) & " and code_a='" & code_a & "'  and code_sh='" & code_sh & "' and code_b='" & code_b & "' and code_da='" & code_da & "' and code_dy='" & code_dy & "' and code_g='" & code_g & "' and code_k='" & code_k & "' and code_m='" & code_m & "'  and code_t='" & code_t & "' and code_t2='" & code_t2 & "' ", ClsFunction.DataType.DataTable)
        End If
        ' Both form flags are reset before set_sabt runs. With flag False, later calls skip the
        ' other-user check until something sets flag again.
        flag = False
        sabt_form = False
        set_sabt()
    End Sub

    ''' <summary>
    ''' Toolbar entry point, and edit_k does its own enabled check.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        edit_k()
    End Sub
End Class
