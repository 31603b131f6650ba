' Looks up and validates check numbers in moror_dasta_chek, fills the form from earlier sanad2
' rows when t3 is typed, and deletes the record numbered by t1. Every query is scoped to
' id_salmali and the set_data code_a, code_sh, code_b, code_da and code_dy values. The check
' functions also match the account fields code_g through code_t2. Both check functions do nothing
' when c2 has index 1 or control_shomare_chek is False, and t3_TextChanged can set c2 to index 1.
Imports fensaro
Partial Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Despite its name, returns the smallest sh_chek among rows whose vazeat is 0 or null. It
    ''' returns 0 when check control is off, and also when the query throws, because the Catch is
    ''' empty.
    ''' </summary>
    Private Function max_sh_chek() As Decimal
        max_sh_chek = 0

        If c2.SelectedIndex = 1 Or control_shomare_chek = False Then
            Exit Function
        End If
        Try

            ' Val turns an empty or non-numeric query result into 0.
            max_sh_chek = Val(objDbfunctions.FunQry(" SELECT min(sh_chek)  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "'  and  salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and (vazeat=0 or vazeat is null)", ClsFunction.DataType.Int64).ToString)
        Catch ex As Exception

        End Try
    End Function
    Private Sub t3_TextChanged(sender As Object, e As EventArgs) Handles t3.TextChanged
        ' A typed "0" is treated as empty. Clearing raises TextChanged again, but Val("") is 0, so
        ' no query runs.
        If Trim(t3.Text) = "0" Then t3.Clear()
        If Val(t3.Text) > 0 Then
            ' The key is "sph_", t6, "_", set_mah of the month position, "_", t1. For example, t6
            ' "5", c1 index 2 and t1 "10" give "sph_5_" & set_mah(3) & "_10".
            noe_atf = Trim("sph_" & Trim(t6.Text) & "_" & set_mah((c1.SelectedIndex + 1)).ToString & "_" & Trim(t1.Text))
            Dim dt As New DataTable
            ' A correlated subquery fetches date_s from the matching sanad1 row. Only rows with
            ' mab_bas > 0 are read, newest shomare first, so row 0 is the latest. Quotes in
            ' noe_atf are doubled before the key is embedded in the SQL.
            dt = objDbfunctions.FunQry(" SELECT    (select  date_s from  sanad1 where  salmali=a.salmali and code_dy=a.code_dy and a.code_da=code_da and a.code_b=code_b and a.code_sh=code_sh and a.code_s=code_s  and a.code_a=code_a), sharh_articl, code_h, shomare, dae_ch, vagh,adres,Nazadebank,Telephone,ShomareSheba   FROM sanad2  as a  WHERE     mab_bas > 0  and noe_atf='" & Replace(noe_atf, "'", "''") & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  order by  shomare DESC ", ClsFunction.DataType.DataTable)
            If dt.Rows.Count > 0 Then
                t9.Text = Trim(dt.Rows(0).Item(2).ToString())
                c2.SelectedIndex = 0
                ' Index 0 stays only when the row's shomare is positive and the account is code_g
                ' 1, code_k 11, code_m 2 with NoeMali not 3, or NoeMali 3 with code_g 1, code_k
                ' 12. Otherwise index 1 is chosen, which also turns off the check-number
                ' functions.
                If Val(dt.Rows(0).Item(3).ToString()) > 0 And ((code_g = 1 And code_k = 11 And code_m = 2 And NoeMali <> 3) Or (NoeMali = 3 And code_g = 1 And code_k = 12)) Then
                    c2.SelectedIndex = 0
                Else
                    c2.SelectedIndex = 1
                End If
                ' Column order follows the SELECT: 0 date_s, 1 sharh_articl, 2 code_h, 3 shomare,
                ' 4 dae_ch, 5 vagh, 6 to 9 the address and bank columns.
                t2.Text = Trim(dt.Rows(0).Item(0).ToString())
                t7.Text = Trim(dt.Rows(0).Item(1).ToString())
                t9.Text = Trim(dt.Rows(0).Item(2).ToString())
                t11.Text = Trim(dt.Rows(0).Item(3).ToString())
                t12.Text = Trim(dt.Rows(0).Item(4).ToString())
                t15.Text = Trim(dt.Rows(0).Item(5).ToString())
                tt1.Text = Trim(dt.Rows(0).Item(6).ToString())
                tt2.Text = Trim(dt.Rows(0).Item(7).ToString())
                tt3.Text = Trim(dt.Rows(0).Item(8).ToString())
                tt4.Text = Trim(dt.Rows(0).Item(9).ToString())


            End If
        End If
    End Sub
    ''' <summary>
    ''' Runs only while ToolStripButton2 is enabled and the user answers Yes.
    ''' </summary>
    Private Sub delete()
        If ToolStripButton2.Enabled = False Then Exit Sub
        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق حذف شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = DialogResult.No Then Exit Sub
        Try
            ' If any delete throws, the later deletes and reset are skipped and the error text is
            ' shown.
            objDbfunctions.FunQry(" delete from p_As_Pardakht_Hogog where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_As_Pardakht_mazaya where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            objDbfunctions.FunQry(" delete from p_As_Pardakht_Hogog_sarbarg where code='" & Val(t1.Text) & "' and salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' The FrmFlag row is removed through FunQry_sys and matched on this form's Name and
            ' the current code_karbar.
            objDbfunctions.FunQry_sys(" delete from FrmFlag where FrmName='" & Name.Trim & "'  and   CodeKarbar =" & code_karbar & " and code =" & Val(t1.Text) & " and salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)

            ToolStripButton15.Enabled = True
            reset()
        Catch ex As Exception
            Pmsgbox.ShowMessage(1, ex.Message, "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
        End Try
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click

        delete()
    End Sub
    ''' <summary>
    ''' Returns True when check control does not apply. Otherwise it returns True only if t11's
    ''' number exists for the current account with vazeat '0', null or empty.
    ''' </summary>
    Private Function test_sh_chek() As Boolean
        test_sh_chek = True
        If c2.SelectedIndex = 1 Then Exit Function
        If control_shomare_chek = False Then Exit Function
        Dim dt As DataTable
        dt = objDbfunctions.FunQry(" SELECT sh_chek  FROM moror_dasta_chek where  code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "'  and   salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and sh_chek='" & Val(t11.Text) & "' and (vazeat='0'  or  vazeat is null or vazeat='')", ClsFunction.DataType.DataTable)
        If dt.Rows.Count < 1 Then
            ' On failure it shows the error, moves focus back to t11 and returns False.
            Pmsgbox.ShowMessage(1, "شماره چک قابل استفاده نیست  ", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
            t11.Focus()

            test_sh_chek = False
            Exit Function
        End If
    End Function
End Class
