' This partial form class drives keyboard entry, F1 lookup dialogs, a derived count and record
' deletion. Focus moves in a fixed chain t1, t2, t3, t4, t9, t10, t5, t6, t7, t8, c1 and then the
' Save button, with Up (Right on c1) stepping back one field. The Shown handler loads
' control_shomare_chek, which max_sh_chek reads later, and removes p_av_vam_fardiATakhsis rows
' that have no p_av_vam_fardiA row. Deletion first checks p_M_Mohasebe_Hogog, then clears related
' rows across several tables, resets a moror_dasta_chek row and finally calls
' newToolStripButton_Click. Most queries are filtered by the code_a, code_sh, code_b, code_da and
' code_dy values of set_data.
Imports System.Data.SqlClient

Partial Public Class D_Frm_Av_Vam_Fardi
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' First field of the chain, so only Enter and Down are handled here and nothing moves focus
    ''' back from t1.
    ''' </summary>
    Private Sub t1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t1.KeyDown

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t2.Focus()
        End If
    End Sub

    Private Sub t2_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t2.KeyDown


        If e.KeyCode = Keys.Up Then
            t1.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t3.Focus()
        End If
    End Sub

    Private Sub t3_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t3.KeyDown

        ' F1 opens F1_Frm_Av_Vam modally. The navigation checks below still run for the same key,
        ' but F1 matches none of them, so focus stays on t3.
        If e.KeyCode = Keys.F1 Then
            F1_Frm_Av_Vam.ShowDialog()

        End If
        If e.KeyCode = Keys.Up Then
            t2.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t4.Focus()
        End If
    End Sub

    Private Sub t4_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t4.KeyDown

        If e.KeyCode = Keys.F1 Then
            ' frm_name is assigned before ShowDialog so that the value is already in place while
            ' the modal dialog runs.
            F1_Frm_Av_persnel_motabar_vam.frm_name = "vam"
            F1_Frm_Av_persnel_motabar_vam.ShowDialog()

        End If

        If e.KeyCode = Keys.Up Then
            t3.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t9.Focus()
        End If
    End Sub

    Private Sub t9_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t9.KeyDown

        If e.KeyCode = Keys.F1 Then
            If e.KeyCode = Keys.F1 Then

                ' t10 opens the same dialog with a different active_form string, so this value is
                ' what separates the two F1 lookups.
                Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_vam1"

                Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' explicitly after the modal call returns.
                Form_entakhab_hasab_asli_vabaste12.Dispose()

            End If


        End If

        If e.KeyCode = Keys.Up Then
            t4.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t10.Focus()
        End If
    End Sub


    ''' <summary>
    ''' Returns 0 when C2.SelectedIndex is 1 or control_shomare_chek is False. Otherwise it queries
    ''' the lowest sh_chek in moror_dasta_chek matching g2, k2, m2, t12, t22, the fiscal id and the
    ''' set_data codes, counting only rows whose vazeat is 0 or null. Any exception leaves the
    ''' result at 0.
    ''' </summary>
    Function max_sh_chek() As Decimal

        max_sh_chek = 0
        ' The empty Then branch is how these two cases skip the query and keep the default of 0.
        If C2.SelectedIndex = 1 Or control_shomare_chek = False Then
        Else

            Try

                ' Val turns the returned text into a number, so an empty text result also yields
                ' 0.
                max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & g2 & "'  and  code_kb ='" & k2 & "'and code_mb ='" & m2 & "' and  code_tb ='" & t12 & "' and  code_t2b ='" & t22 & "'  and  salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString)




            Catch ex As Exception

            End Try
        End If

    End Function

    ''' <summary>
    ''' Mirrors t9_KeyDown, but with the second active_form value and with t5 as the next field.
    ''' </summary>
    Private Sub t10_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t10.KeyDown

        If e.KeyCode = Keys.F1 Then
            If e.KeyCode = Keys.F1 Then
                Form_entakhab_hasab_asli_vabaste12.active_form = "C_Frm_Ep_hesab_vam2"

                Form_entakhab_hasab_asli_vabaste12.ShowDialog()
                Form_entakhab_hasab_asli_vabaste12.Dispose()

            End If


        End If

        If e.KeyCode = Keys.Up Then
            t9.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t5.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The t5, t6, t7 and t8 handlers only move focus; the arithmetic between t5, t6 and t7 happens
    ''' in the KeyUp handlers further down.
    ''' </summary>
    Private Sub t5_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyDown


        If e.KeyCode = Keys.Up Then
            t10.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t6.Focus()
        End If
    End Sub

    Private Sub t6_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyDown

        If e.KeyCode = Keys.Up Then
            t5.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t7.Focus()
        End If

    End Sub

    Private Sub t7_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t7.KeyDown

        If e.KeyCode = Keys.Up Then
            t6.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            t8.Focus()
        End If
    End Sub

    Private Sub t8_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t8.KeyDown

        If e.KeyCode = Keys.Up Then
            t7.Focus()
        End If
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Down Then
            c1.Focus()
        End If

    End Sub

    ''' <summary>
    ''' c1 uses Right rather than Up to go back, and Enter or Left to leave the field chain.
    ''' </summary>
    Private Sub c1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles c1.KeyDown

        If e.KeyCode = Keys.Right Then
            t8.Focus()
        End If

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Left Then
            ' SaveToolStripButton is a ToolStrip item, not a Control, so the navigator strip is
            ' made the active control first and the button is then selected inside it.
            Me.ActiveControl = BindingNavigator1
            SaveToolStripButton.Select()
        End If


    End Sub

    Private Sub D_Frm_Av_Vam_Fardi_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Focus starts at t2 rather than t1.
        t2.Focus()
        Dim style As New DataGridViewCellStyle()
        style.BackColor = Color.WhiteSmoke
        DataGridView3.AlternatingRowsDefaultCellStyle = style
        Dim dt As New DataTable

        ' Reads kotrol_sh_chek from samat for the current set_data codes. When no row comes back,
        ' control_shomare_chek keeps whatever value it already had.
        dt = objDbfunctions.FunQry("select kotrol_sh_chek from samat       where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
        If dt.Rows.Count > 0 Then

            control_shomare_chek = dt.Rows(0).Item(0)
        End If
        ' Removes allocation rows whose shomare has no p_av_vam_fardiA row with the same code_da
        ' and code_dy. This runs every time the form is shown and is not limited to the current
        ' set_data codes.
        objDbfunctions.FunQry("delete from p_av_vam_fardiATakhsis where shomare not in (select shomare from p_av_vam_fardiA where p_av_vam_fardiATakhsis.code_da=code_da and p_av_vam_fardiATakhsis.code_dy=code_dy)", ClsFunction.DataType.DataTable)

    End Sub

    Private Sub GridEX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridEX1.Click
        ' A Row below 0 means no data row is current, so t1 is left unchanged.
        If GridEX1.Row < 0 Then Exit Sub
        Try
            ' If the cell value is Nothing, ToString throws and the empty Catch leaves t1 as it
            ' was.
            t1.Text = Trim(GridEX1.CurrentRow.Cells(0).Value.ToString())


        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Repeats the click logic on KeyUp so that moving through the grid with the keyboard keeps t1
    ''' in step with the current row.
    ''' </summary>
    Private Sub GridEX1_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridEX1.KeyUp

        If GridEX1.Row < 0 Then Exit Sub
        Try
            t1.Text = Trim(GridEX1.CurrentRow.Cells(0).Value.ToString())


        Catch ex As Exception

        End Try

    End Sub

    Private Sub DeleteToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click

        If DeleteToolStripButton.Enabled = False Then Exit Sub
        Dim dt As New DataTable
        ' Looks for payroll rows for the person in t4.Tag at or after the period given by year t8
        ' and month c1.SelectedIndex + 1. For example, with t8 set to 10 and c1 at index 2, it
        ' matches sal_jari 10 with mah_jari 3 or more, or any sal_jari above 10.
        dt = objDbfunctions.FunQry("select sal_jari,mah_jari from p_M_Mohasebe_Hogog where  code_p='" & t4.Tag.ToString.Trim & "'    and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'    AND((sal_jari='" & Val(t8.Text) & "' and mah_jari>='" & Val(c1.SelectedIndex + 1).ToString & "')or sal_jari>'" & Val(t8.Text) & "') and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)

        ' Any match blocks the deletion with an error message before the user is asked to confirm.
        If dt.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, " برای ماه فوق حقوق محاسبه شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            Exit Sub
        End If

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = Windows.Forms.DialogResult.No Then Exit Sub

        ' The main row and its allocation rows are both keyed by the number typed in t1.
        objDbfunctions.FunQry("delete    from  p_av_vam_fardiA where shomare ='" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        objDbfunctions.FunQry("delete    from  p_av_vam_fardiATakhsis where shomare ='" & Val(t1.Text) & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)


        ' Accounting rows are matched through noe_atf, built as code_dy followed by "Vam" and the
        ' number. For example, code_dy 4 and t1 12 give "4Vam12".
        objDbfunctions.FunQry(" delete from   sanad2  where   noe_atf=N'" & set_data.code_dy & "Vam" & Val(t1.Text).ToString & "'  and  salmali=" & Trim(set_data.id_salmali) & "  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'     ", ClsFunction.DataType.DataTable)
        ' Deletes cost-center rows for voucher Val(tt10.Text) whose r no longer appears in sanad2.
        ' This must run after the sanad2 delete; otherwise the rows just removed would still
        ' protect their r values.
        objDbfunctions.FunQry(" delete  from      sanad2markazhazine  where code_s =" & Val(tt10.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali=" & Val(set_data.id_salmali) & " and r not in (select r from sanad2  where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(tt10.Text) & "' )", ClsFunction.DataType.DataTable)
        ' The cheque reset only happens when tt11 holds a positive number.
        If Val(tt11.Text) > 0 Then
            Dim dt2 As New DataTable
            dt2 = objDbfunctions.FunQry(" select mablag from moror_dasta_chek    where code_gb ='" & Val(g2) & "'  and  code_kb ='" & Val(k2) & "'and code_mb ='" & Val(m2) & "' and  code_tb ='" & Val(t12) & "'and  code_t2b ='" & Val(t22) & "'   and sh_chek='" & Val(tt11.Text) & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   ", ClsFunction.DataType.DataTable)
            If dt2.Rows.Count > 0 Then
                Dim cmd As New SqlCommand
                cmd.Connection = ClsFunction.setcon
                ' Clears the amount and recipient columns and sets vazeat to "0". Because
                ' max_sh_chek counts rows whose vazeat is 0, the freed cheque can be picked up
                ' again.
                cmd.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat ,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb ='" & g2 & "'  and  code_kb ='" & k2 & "'and code_mb ='" & m2 & "' and  code_tb ='" & t12 & "' and  code_t2b ='" & t22 & "' and sh_chek='" & Val(tt11.Text) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                cmd.CommandType = CommandType.Text
                cmd.Parameters.AddWithValue("@mablag", 0)
                cmd.Parameters.AddWithValue("@date_ch", "")
                cmd.Parameters.AddWithValue("@code_dar", 0)
                cmd.Parameters.AddWithValue("@name_dar", "")
                cmd.Parameters.AddWithValue("@code_g_dar", 0)
                cmd.Parameters.AddWithValue("@code_k_dar", 0)
                cmd.Parameters.AddWithValue("@code_m_dar", 0)
                cmd.Parameters.AddWithValue("@code_t_dar", 0)
                cmd.Parameters.AddWithValue("@vazeat", "0")
                cmd.Parameters.AddWithValue("@code_t2_dar", 0)
                cmd.Parameters.AddWithValue("@code_goroh_d", 0)
                cmd.Parameters.AddWithValue("@code_zirgoroh_d", 0)
                cmd.ExecuteNonQuery()
            End If
        End If

        ' Called with Nothing for both arguments, so that handler must not rely on sender or e.
        newToolStripButton_Click(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Sets t7 to t5 divided by t6, rounded up, after stripping Latin and Arabic commas. For
    ''' example, 1,000 and 300 give 1000 Mod 300 = 100 &gt; 0, so Int(3.33) + 1 = 4. When t6 is
    ''' larger than t5 it is cleared, and an empty or zero t6 empties t7.
    ''' </summary>
    Private Sub t5_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t5.KeyUp

        If Val(t5.Text.Replace(",", "").Replace("،", "")) < Val(t6.Text.Replace(",", "").Replace("،", "")) Then t6.Clear()
        If Val(t6.Text.Replace(",", "").Replace("،", "")) > 0 Then
            If Val(t5.Text.Replace(",", "").Replace("،", "")) Mod Val(t6.Text.Replace(",", "").Replace("،", "")) > 0 Then
                t7.Text = Int(Val(t5.Text.Replace(",", "").Replace("،", "")) / Val(t6.Text.Replace(",", "").Replace("،", ""))) + 1
            Else
                t7.Text = Int(Val(t5.Text.Replace(",", "").Replace("،", "")) / Val(t6.Text.Replace(",", "").Replace("،", "")))

            End If
        Else : t7.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same calculation as t5_KeyUp, so editing either operand recomputes t7.
    ''' </summary>
    Private Sub t6_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles t6.KeyUp
        If Val(t5.Text.Replace(",", "").Replace("،", "")) < Val(t6.Text.Replace(",", "").Replace("،", "")) Then t6.Clear()
        If Val(t6.Text.Replace(",", "").Replace("،", "")) > 0 Then
            If Val(t5.Text.Replace(",", "").Replace("،", "")) Mod Val(t6.Text.Replace(",", "").Replace("،", "")) > 0 Then
                t7.Text = Int(Val(t5.Text.Replace(",", "").Replace("،", "")) / Val(t6.Text.Replace(",", "").Replace("،", ""))) + 1
            Else
                t7.Text = Int(Val(t5.Text.Replace(",", "").Replace("،", "")) / Val(t6.Text.Replace(",", "").Replace("،", "")))

            End If
        Else : t7.Text = ""
        End If
    End Sub

    Private Sub TabControl2_TabIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabControl2.TabIndexChanged

    End Sub

    ''' <summary>
    ''' Double-clicking a grid row switches to the second tab.
    ''' </summary>
    Private Sub GridEX1_RowDoubleClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowActionEventArgs) Handles GridEX1.RowDoubleClick
        TabControl2.SelectedTabIndex = 1
    End Sub

    ''' <summary>
    ''' Clicking TabItem3 returns to the first tab.
    ''' </summary>
    Private Sub TabItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabItem3.Click
        TabControl2.SelectedTabIndex = 0

    End Sub
End Class
