' Reverses a posted tax-payment voucher and resets the records linked to it, and also handles a
' few small form events. The edit routine first refuses vouchers whose header row has sabt_m = '1'
' and asks the user to confirm. It then deletes the matching detail lines in sanad2, and after
' that the sanad1 header and zamayem rows if no detail lines remain for that code_s. If a cheque
' amount is present, it blanks the cheque record, then unlinks the payment row by setting IdSanad
' to '0'. Every query is scoped by the fiscal year and the five set_data codes.
Imports Fensaro

Partial Public Class Form_P_Pardakhte_Maliat
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless BtnEdite is enabled, so a disabled button also blocks any other caller
    ''' of this routine.
    ''' </summary>
    Private Sub edite()

        If Not BtnEdite.Enabled Then
            Exit Sub
        End If

        ' The voucher number comes from Val(t3.Text), so blank text gives 0 and "12x" gives 12.
        Dim dtb As New DataTable
        dtb = objDbfunctions.FunQry("select code_s from sanad1 where salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and sabt_m='1'", ClsFunction.DataType.DataTable)
        If dtb.Rows.Count > 0 Then
            ShowMessage(1, "سند فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Return
        End If

        If ShowMessage(1, "آیا می خواهید سند فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' Deletes only the detail lines tagged for this payment. For c1 "1402", t1 "15" and
        ' set_mah returning m, noe_atf is "spm_1402/m/3115", because t1 follows "/31" with no
        ' separator.
        objDbfunctions.FunQry(" delete from sanad2 where salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and  noe_atf='spm_" & Replace(Trim(c1.Text), "'", "''") & "/" & Trim(G_Frm_M_gozaresh_Hogog_M0A.set_mah(c2.SelectedIndex + 1).ToString) & "/31" & Replace(Trim(t1.Text), "'", "''") & "' ", ClsFunction.DataType.DataTable)

        ' Runs after the sanad2 delete, so the header is removed only when no detail lines of any
        ' kind remain for this voucher number. If other lines remain, the header stays.
        objDbfunctions.FunQry(" delete from sanad1  where salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and code_s not in (select code_s from sanad2  where salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)

        ' Matches zamayem only on code_s and salmali, but it is guarded by the same "no sanad2
        ' lines left" subquery as the header delete.
        objDbfunctions.FunQry("delete  from zamayem where code_s =" & Val(t3.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_s not in (select code_s from sanad2  where salmali ='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)

        'update dastchek

        If Val(t11.Text) > 0 Then
            Dim fcommand As New SqlClient.SqlCommand
            fcommand.Connection = ClsFunction.setcon()
            fcommand.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d   where code_gb ='" & gMahalPay & "'  and  code_kb ='" & kMahalPay & "'and code_mb ='" & mMahalPay & "' and  code_tb ='" & tMahalPay & "' and  code_t2b ='" & t2MahalPay & "' and sh_chek=@sh_chek   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  "
            fcommand.CommandType = CommandType.Text

            ' Every payee, account and amount field is reset to zero or an empty string, and
            ' vazeat is set to "0". The cheque leaf itself is kept, with its details cleared.
            fcommand.Parameters.AddWithValue("@mablag", 0)
            fcommand.Parameters.AddWithValue("@date_ch", "")
            fcommand.Parameters.AddWithValue("@code_dar", 0)
            fcommand.Parameters.AddWithValue("@name_dar", "")
            fcommand.Parameters.AddWithValue("@code_g_dar", 0)
            fcommand.Parameters.AddWithValue("@code_k_dar", 0)
            fcommand.Parameters.AddWithValue("@code_m_dar", 0)
            fcommand.Parameters.AddWithValue("@code_t_dar", 0)
            fcommand.Parameters.AddWithValue("@vazeat", "0")
            fcommand.Parameters.AddWithValue("@code_t2_dar", 0)
            fcommand.Parameters.AddWithValue("@code_goroh_d", 0)
            fcommand.Parameters.AddWithValue("@code_zirgoroh_d", 0)
            fcommand.Parameters.AddWithValue("@sh_chek", Trim(t10.Text))

            Try
                fcommand.ExecuteNonQuery()
            Catch ex As Exception
                ShowMessage(1, ex.Message, "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            End Try

        End If


        ' Setting IdSanad to '0' is what marks payment Id t1 as no longer having a voucher.
        objDbfunctions.FunQry("update P_SanadPardakhtMaliyat set IdSanad='0' where Id='" & Val(t1.Text) & "' and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

        ' Clears the voucher number so the form no longer points at the deleted voucher, and t1 is
        ' locked until something re-enables it.
        t3.Tag = 0
        t3.Text = " "
        t3.Clear()

        t1.Enabled = False

    End Sub

    Private Sub BtnEdite_Click(sender As System.Object, e As System.EventArgs) Handles BtnEdite.Click
        edite()
    End Sub

    Private Sub t7_TextChanged(sender As System.Object, e As System.EventArgs) Handles t7.TextChanged
        ' The t17 and t18 inputs are editable only while t7 has text and no voucher number is
        ' shown in t3.
        If Trim(t7.Text) <> "" And t3.Text.Trim = "" Then
            t17.Enabled = True
            t18.Enabled = True
        Else
            t17.Enabled = False
            t18.Enabled = False
        End If
    End Sub

    Private Sub DataGridView1_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles DataGridView1.KeyUp
        ' Any failure is swallowed, for example when there is no current row or the first cell is
        ' Nothing.
        Try
            ' Copies the selected row's first column into t1, but only while t1 is editable.
            If t1.Enabled Then
                t1.Clear()
                t1.Text = Trim(DataGridView1.CurrentRow.Cells(0).Value.ToString())
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub ToolStripButton2_Click(sender As System.Object, e As System.EventArgs) Handles ToolStripButton2.Click

        Dim dt As New DataTable
        ' Only the first matching samat row is checked.
        dt = objDbfunctions.FunQry(" select * from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then
            ' Column 11 is read by position from select *, so this depends on the table's column
            ' order. The form opens only when that value is True.
            If dt.Rows(0).Item(11) = True Then
                set_data.set_data_mali_shardari()
                calriro.Form_show.Form_Tarife_Daste_Chek_show()
            End If
        End If


    End Sub


    Private Sub c1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles c1.SelectedIndexChanged

    End Sub

End Class
