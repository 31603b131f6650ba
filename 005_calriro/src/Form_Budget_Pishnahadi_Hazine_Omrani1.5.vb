' Removes a selected operation entry from the budje_pishnahadi_hazineomrani_amaliatproge table,
' limited to the form's year and classification code fields. The delete routine first checks that
' the entry exists under the column set named by the noe_filde prefix and asks for confirmation.
' It then either deletes the row or blanks that prefix's columns, along with the columns of the
' prefixes that follow it. add_filter_parameters binds the shared form state to each command, and
' a final sweep deletes rows whose four operation columns are all empty; the grid is then
' refreshed and the inputs reset. Option Compare Text makes the prefix comparisons
' case-insensitive.
Option Compare Text

Imports System.Data.SqlClient


Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only hands off to sabt_amaliat_proge; all the work happens there.
    ''' </summary>
    Private Sub ToolStripButton5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButton5.Click
        sabt_amaliat_proge()

    End Sub
    ''' <summary>
    ''' Returns at once while the delete button is disabled, so a direct call cannot get past the
    ''' button state.
    ''' </summary>
    Private Sub delete_amaliat_proge()
        If ToolStripButton7.Enabled = False Then Exit Sub

        ' Both codes must be nonzero because they become the @amaliat and @vahed filters; they are
        ' set back to 0 after a delete, which marks that nothing is selected.
        If code_amaliat = 0 Or code_vahed = 0 Then
            Pmsgbox.ShowMessage(1, "لطفا عملیات پروژه را انتخاب نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t12.Focus()
            Exit Sub
        End If

        Dim dt As New DataTable
        Dim selCmd As New SqlClient.SqlCommand
        selCmd.Connection = ClsFunction.setcon()
        ' The column names are built from the prefix: with noe_filde "ms_" the filter reads
        ' ms_amaliat=@amaliat and ms_vahed=@vahed, while the year and code filters stay fixed.
        ' Only the row count of the result is used.
        selCmd.CommandText = "SELECT     pi_amaliat  FROM     budje_pishnahadi_hazineomrani_amaliatproge where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
        selCmd.CommandType = CommandType.Text
        add_filter_parameters(selCmd)
        Using da As New SqlDataAdapter(selCmd)
            da.Fill(dt)
        End Using
        ' Stops with a message when no row matches, so none of the statements below run against a
        ' missing entry.
        If dt.Rows.Count < 1 Then
            Pmsgbox.ShowMessage(1, "عملیات پروژه فوق موجود نمی باشد", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t12.Focus()
            Exit Sub
        End If


        ' Answering No leaves the data and the form unchanged.
        If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub


        Dim cmd As New SqlClient.SqlCommand
        cmd.Connection = ClsFunction.setcon()
        ' The parameters are bound once and reused by every statement this command runs below.
        add_filter_parameters(cmd)

        ' The prefix picks the branch: "pi_" removes the whole row, and the others only blank
        ' columns. A prefix other than these four runs no targeted statement but still reaches the
        ' sweep below.
        If noe_filde = "pi_" Then
            cmd.CommandText = " delete from budje_pishnahadi_hazineomrani_amaliatproge  where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
            cmd.CommandType = CommandType.Text
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try

        End If

        If noe_filde = "ms_" Then
            ' Clearing the ms_ level also resets every mt_ and p_mt_ column of the row, along with
            ' its own columns.
            cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   ms_amaliat='0', ms_vahed='0', ms_magdar=0, ms_hazinevahed=0, ms_dalayel='', mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' , p_mt_amaliat='0',  p_mt_vahed='0', p_mt_magdar='0', p_mt_hazinevahed='0', p_mt_dalayel='' where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
            cmd.CommandType = CommandType.Text
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
        If noe_filde = "p_mt_" Then
            ' Clears p_mt_ together with mt_, but leaves the pi_ and ms_ columns intact.
            cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set    mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' , p_mt_amaliat='0',  p_mt_vahed='0', p_mt_magdar='0', p_mt_hazinevahed='0', p_mt_dalayel='' where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
            cmd.CommandType = CommandType.Text
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If
        If noe_filde = "mt_" Then
            ' Clears only the mt_ columns.
            cmd.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
            cmd.CommandType = CommandType.Text
            Try
                cmd.ExecuteNonQuery()
            Catch ex As Exception
                Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End Try
        End If

        ' Deletes each row in the same year and code scope whose pi_, p_mt_, ms_ and mt_ operation
        ' columns are all null or '0'. Example: a row with only mt_amaliat filled becomes
        ' all-empty after the mt_ branch and is removed here. Only the year and code parameters
        ' are referenced; @amaliat and @vahed stay bound but unused.
        cmd.CommandText = " delete from budje_pishnahadi_hazineomrani_amaliatproge  where ((pi_amaliat is null or pi_amaliat='0') and (p_mt_amaliat is null or p_mt_amaliat='0') and  (ms_amaliat is null or ms_amaliat='0') and (mt_amaliat is null or mt_amaliat='0')  ) and  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
        cmd.CommandType = CommandType.Text
        Try
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End Try
        ' Reached only when every statement above succeeded, since any failure exits before the
        ' refresh.
        dg_show2()

        ' Resetting to 0 makes the next delete attempt fail the selection check until a new entry
        ' is chosen.
        code_amaliat = 0
        code_vahed = 0

        t12.Clear()
        t13.Clear()
        t14.Clear()
        t15.Clear()
        t16.Clear()
        t17.Clear()
        t18.Clear()
        t19.Clear()


        t12.Focus()

    End Sub

    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        delete_amaliat_proge()
    End Sub

    ''' <summary>
    ''' Binds the thirteen filter parameters from form fields and must be called on each new command
    ''' before it runs. The numeric codes go through CStr, so AddWithValue sends them as strings;
    ''' code_amaliat 12 becomes "12". id_salmali is trimmed, and code_a through code_dy pass with
    ''' their own types.
    ''' </summary>
    Private Sub add_filter_parameters(ByVal cmd As SqlClient.SqlCommand)
        cmd.Parameters.AddWithValue("@amaliat", CStr(code_amaliat))
        cmd.Parameters.AddWithValue("@vahed", CStr(code_vahed))
        cmd.Parameters.AddWithValue("@salmali", Trim(id_salmali))
        cmd.Parameters.AddWithValue("@code_a", code_a)
        cmd.Parameters.AddWithValue("@code_sh", code_sh)
        cmd.Parameters.AddWithValue("@code_b", code_b)
        cmd.Parameters.AddWithValue("@code_da", code_da)
        cmd.Parameters.AddWithValue("@code_dy", code_dy)
        cmd.Parameters.AddWithValue("@code_g", CStr(code_g))
        cmd.Parameters.AddWithValue("@code_k", CStr(code_k))
        cmd.Parameters.AddWithValue("@code_m", CStr(code_m))
        cmd.Parameters.AddWithValue("@code_t", CStr(code_t))
        cmd.Parameters.AddWithValue("@code_t2", CStr(code_t2))
    End Sub
End Class
