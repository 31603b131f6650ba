' Reopens a saved bonus calculation for editing. Edite, run from the edit toolbar button, passes a
' chain of guards and only then sets the Sabt flag to '0' on the header row whose Id is in t0,
' then calls RRefresh. Each guard either returns silently (disabled button) or shows an error
' through PMsgbox and returns. No update runs if t0 is blank, the grid is empty, or a tax payment
' or sanad2 document already exists for the chosen month.
Partial Public Class F_Frm_Ev_Etelaate_Eide
    Inherits System.Windows.Forms.Form

    Private Sub Edite()
        If EditToolStripButton.Enabled = False Then
            Return
        End If
        If t0.Text.Trim = "" Then
            PMsgbox.ShowMessage(1, "لطفا شماره مورد نظر را وارد نمایید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t0.Focus()
            Return
        End If
        If DataGridView1.Rows.Count < 1 Then
            PMsgbox.ShowMessage(1, "فرم فوق خالی می باشد", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t0.Focus()
            Return
        End If

        Dim dt As New DataTable
        ' The month is one-based, so SelectedIndex 2 is queried as mah '3'. t3 is matched against
        ' Sal.
        dt = objDbfunctions.FunQry("select Sal from P_SanadPardakhtMaliyat where Sal='" & Replace(t3.Text, "'", "''") & "' and mah='" & (c1.SelectedIndex + 1).ToString & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            PMsgbox.ShowMessage(1, "برای ماه فوق سند مالیات ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        Dim cod As String
        ' SelectedIndex 2 passes "3" to set_mah. Its result sits between the trimmed t3 and t1
        ' values, joined by underscores, giving the noe_atf key checked below.
        cod = Trim("shrEidi_" & Trim(t3.Text) & "_" & DateFunction.set_mah(CStr(c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text))

        ' Scoped to the current set_data codes, so a matching document under other codes does not
        ' block the edit.
        dt = objDbfunctions.FunQry("select noe_atf from sanad2 where noe_atf = '" & Replace(cod, "'", "''") & "' and code_a='" & Replace(set_data.code_a, "'", "''") & "'  and code_sh='" & Replace(set_data.code_sh, "'", "''") & "' and code_b='" & Replace(set_data.code_b, "'", "''") & "' and code_da='" & Replace(set_data.code_da, "'", "''") & "' and code_dy='" & Replace(set_data.code_dy, "'", "''") & "'   ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            PMsgbox.ShowMessage(1, "برای ماه فوق سند ثبت شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If
        objDbfunctions.FunQry("update p_M_Mohasebe_EydiSarbarg set Sabt='0'  where Id='" & Replace(t0.Text, "'", "''") & "' ", ClsFunction.DataType.DataTable)
        RRefresh()
    End Sub

    Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        Edite()
    End Sub

End Class
