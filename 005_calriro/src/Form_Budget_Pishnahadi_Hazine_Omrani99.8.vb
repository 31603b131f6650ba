' Removes the selected project operation from budje_pishnahadi_hazineomrani_amaliatproge when the
' delete button is clicked, or clears one group of its columns. The prefix in noe_filde picks
' which group is matched and cleared. The rows in scope are narrowed by code_amaliat and
' code_vahed plus the year and code fields from set_data and code_g through code_t2. The steps run
' in order: a lookup, a confirmation, the delete or clear, a purge of rows left empty, then a grid
' refresh and input reset. The save button passes straight to sabt_amaliat_proge.
Option Compare Text
Imports System.Data.SqlClient
Partial Public Class Form_Budget_Pishnahadi_Hazine_Omrani99
    Inherits System.Windows.Forms.Form

    ' ########################################################################################################
    ' ##########################################################################################
#Region "sabt"
    ' #################################################################################################################
    Private Sub ToolStripButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton5.Click
        sabt_amaliat_proge()
    End Sub
    '  ############### delete_amaliat_proge()
    Private Sub delete_amaliat_proge()
        ' The enabled state of the delete button gates this routine whatever the caller, so
        ' disabling the button blocks deletes silently.
        If ToolStripButton7.Enabled = False Then
            Exit Sub
        End If
        ' A zero in either code means no operation is selected. Both codes are set back to zero
        ' after a successful delete, so pressing delete again lands here.
        If (code_amaliat = 0 Or code_vahed = 0) Then
            Pmsgbox.ShowMessage(1, "لطفا عملیات پروژه را انتخاب نمایید", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t12.Focus()
        Else
            Dim dt_amaliat_proge As New DataTable
            Dim cmd_amaliat_proge As New SqlCommand
            cmd_amaliat_proge.Connection = ClsFunction.setcon()
            ' The operation and unit codes are sent as strings, for example 5 becomes "5". The
            ' same parameter collection is reused by the lookup, the delete or update, and the
            ' final purge.
            cmd_amaliat_proge.Parameters.AddWithValue("@amaliat", CStr(code_amaliat))
            cmd_amaliat_proge.Parameters.AddWithValue("@vahed", CStr(code_vahed))
            cmd_amaliat_proge.Parameters.AddWithValue("@salmali", Trim(set_data.id_salmali))
            ' If(...) turns a Nothing code into an empty string so that every parameter carries a
            ' value. The row must therefore hold '' in that column to match.
            cmd_amaliat_proge.Parameters.AddWithValue("@code_a", If(set_data.code_a, ""))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_sh", If(set_data.code_sh, ""))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_b", If(set_data.code_b, ""))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_da", If(set_data.code_da, ""))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_dy", If(set_data.code_dy, ""))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_g", CStr(code_g))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_k", CStr(code_k))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_m", CStr(code_m))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_t", CStr(code_t))
            cmd_amaliat_proge.Parameters.AddWithValue("@code_t2", CStr(code_t2))
            ' The prefix is pasted into the column names. With noe_filde = "ms_" the filter reads
            ' ms_amaliat=@amaliat and ms_vahed=@vahed. Only the number of rows returned matters,
            ' not the pi_amaliat value.
            cmd_amaliat_proge.CommandText = "SELECT     pi_amaliat  FROM     budje_pishnahadi_hazineomrani_amaliatproge where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
            cmd_amaliat_proge.CommandType = CommandType.Text
            Using da_amaliat_proge As New SqlDataAdapter(cmd_amaliat_proge)
                Try
                    da_amaliat_proge.Fill(dt_amaliat_proge)
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try
            End Using
            ' An exception in Fill is shown and ends the delete. An empty table is reported here
            ' as a missing operation.
            If dt_amaliat_proge.Rows.Count < 1 Then
                Pmsgbox.ShowMessage(1, "عملیات پروژه فوق موجود نمی باشد", "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                t12.Focus()
            Else
                ' Answering No leaves the database untouched, because no statement has run yet.
                If Pmsgbox.ShowMessage(1, "آیا اطلاعات فوق حذف شود؟", "پیغام", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub
                ' For "pi_" the whole matching row is deleted. Exactly one of the four branches
                ' can match, since they compare one prefix against different values. Any other
                ' prefix changes nothing, but the purge below still runs.
                If noe_filde = "pi_" Then
                    cmd_amaliat_proge.CommandText = " delete from budje_pishnahadi_hazineomrani_amaliatproge  where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  " & "salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                    cmd_amaliat_proge.CommandType = CommandType.Text
                    Try
                        ' A failure here is shown, and the cleanup and grid refresh do not run.
                        cmd_amaliat_proge.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If
                ' For "ms_" the ms, mt and p_mt column groups are reset to '0' or an empty reason,
                ' and the pi columns are kept. The quantity columns ms_magdar and ms_hazinevahed
                ' are set to numeric 0, while the others get the string '0'.
                If noe_filde = "ms_" Then
                    cmd_amaliat_proge.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   ms_amaliat='0', ms_vahed='0', ms_magdar=0, ms_hazinevahed=0, ms_dalayel='', mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' , p_mt_amaliat='0',  p_mt_vahed='0', p_mt_magdar='0', p_mt_hazinevahed='0', p_mt_dalayel='' where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  " & "salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                    cmd_amaliat_proge.CommandType = CommandType.Text
                    Try
                        cmd_amaliat_proge.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If
                ' For "p_mt_" both the mt and p_mt groups are reset, and the pi and ms values are
                ' kept.
                If noe_filde = "p_mt_" Then
                    cmd_amaliat_proge.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set    mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' , p_mt_amaliat='0',  p_mt_vahed='0', p_mt_magdar='0', p_mt_hazinevahed='0', p_mt_dalayel='' where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  " & "salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                    cmd_amaliat_proge.CommandType = CommandType.Text
                    Try
                        cmd_amaliat_proge.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If
                ' For "mt_" only the mt group is reset.
                If noe_filde = "mt_" Then
                    cmd_amaliat_proge.CommandText = " update budje_pishnahadi_hazineomrani_amaliatproge set   mt_amaliat='0',  mt_vahed='0', mt_magdar='0', mt_hazinevahed='0', mt_dalayel='' where " & noe_filde & "amaliat=@amaliat and   " & noe_filde & "vahed=@vahed and  " & "salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                    cmd_amaliat_proge.CommandType = CommandType.Text
                    Try
                        cmd_amaliat_proge.ExecuteNonQuery()
                    Catch ex As Exception
                        Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                        Exit Sub
                    End Try
                End If
                ' Deletes every row in this year and code scope whose four operation columns are
                ' all null or '0'. Such rows are left behind by the clearing above. The filter
                ' does not include the chosen operation or unit, so any row in the scope that is
                ' already empty is also removed.
                cmd_amaliat_proge.CommandText = " delete from budje_pishnahadi_hazineomrani_amaliatproge  where " & "((pi_amaliat is null or pi_amaliat='0') and (p_mt_amaliat is null or p_mt_amaliat='0') and " & " (ms_amaliat is null or ms_amaliat='0') and (mt_amaliat is null or mt_amaliat='0')  ) " & "and" & "  salmali=@salmali and code_a=@code_a  and code_sh=@code_sh and code_b=@code_b and code_da=@code_da and code_dy=@code_dy and code_g=@code_g and code_k=@code_k and code_m=@code_m  and code_t=@code_t and code_t2=@code_t2"
                cmd_amaliat_proge.CommandType = CommandType.Text
                Try
                    ' A failure here is shown and skips the refresh and reset. Any delete or
                    ' update above has already run by that point.
                    cmd_amaliat_proge.ExecuteNonQuery()
                Catch ex As Exception
                    Pmsgbox.ShowMessage(1, ex.Message, "خطا ", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error, System.Windows.Forms.MessageBoxDefaultButton.Button1, System.Windows.Forms.MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                    Exit Sub
                End Try

                ' The grid is reloaded only after all statements succeed, so it shows the cleared
                ' or removed row.
                dg_show2()
                ' Resetting both codes forces a fresh selection before the next delete, because of
                ' the zero check at the top.
                code_amaliat = 0
                code_vahed = 0
                ' The entry boxes t12 to t19 are emptied so the removed operation no longer
                ' appears in them, and focus returns to t12 for the next selection.
                t12.Clear()
                t13.Clear()
                t14.Clear()
                t15.Clear()
                t16.Clear()
                t17.Clear()
                t18.Clear()
                t19.Clear()
                t12.Focus()
            End If
        End If
    End Sub
    ' ###################################################################################################################
    Private Sub ToolStripButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton7.Click
        ' The handler only forwards to delete_amaliat_proge, which does its own enabled check, so
        ' the guard there also covers this click.
        delete_amaliat_proge()
    End Sub
#End Region
End Class
