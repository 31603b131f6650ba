' Handles editing of a payment header stored in p_As_Pardakht_HogogMazya_sarbarg and the
' accounting voucher linked to it, and opens that header's detail form. The edit path first checks
' FrmFlagShow for another user holding the same form and code. It refuses when the voucher in
' sanad1 is marked final, then asks for confirmation and records this user in FrmFlag. Next it
' removes the voucher lines this header produced, blanks any linked cheque, and resets the header
' before calling set_sabt. ButtonX1 creates a header when none is loaded, then shows the detail
' form modally and calls dg2_show on M_Frm_As_Pardakht_Hogog_Per1. Two date boxes rewrite typed
' digits as yyyy/mm/dd.
Imports Miritor.Pmsgbox
Imports System
Imports System.Runtime.CompilerServices
Imports System.Data.OleDb
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class M_Frm_As_Pardakht_Hogog1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The Enabled check means a direct call cannot act while the edit button is disabled. An empty
    ''' t1 stops with an error because the later queries key on Val(t1.Text).
    ''' </summary>
    Private Sub edit()
        If ToolStripButton11.Enabled = False Then Exit Sub
        If Trim(t1.Text) = "" Then

            Dim res As MsgBoxResult = Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If
        Dim Dtbl As New DataTable
        ' A FrmFlagShow row with this form name and code but a different CodeKarbar means another
        ' user holds the record. The first such row's NameKarbar is shown and nothing is changed.
        Dtbl = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim() & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t1.Text) & " and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
        If Dtbl.Rows.Count > 0 Then
            Dim res As MsgBoxResult = Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(Dtbl.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        End If

        ' This tag marks the sanad2 lines the header produced. With 1402 in t6, 15 in t1 and the
        ' third month selected in c1, it is "sphm_1402_" & set_mah(3) & "_15". The delete below
        ' removes only lines that carry this exact tag.
        Me.noe_atf = Trim("sphm_" & Trim(t6.Text) & "_" & DateFunction.set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
        '---------------------------------آیا سند زده شده است  
        Dim Dtb As DataTable = objDbfunctions.FunQry("select code_s from sanad1 where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and sabt_m='1'", ClsFunction.DataType.DataTable)
        ' A voucher t3 with sabt_m='1' counts as final, so the edit is refused. An empty t3 is
        ' read by Val as 0 and looks up voucher 0.
        If Dtb.Rows.Count > 0 Then

            Pmsgbox.ShowMessage(1, "سند فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            Exit Sub
        Else ' -------------------------------------------------------------------
            ' Confirmation comes before any write, so answering No leaves every table untouched.
            If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly) = System.Windows.Forms.DialogResult.No Then Exit Sub

            Dim Dtbl1 As New DataTable
            ' The hold check is repeated after the dialog because another user may have opened the
            ' same code while the question was showing.
            Dtbl1 = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim() & "'  and   CodeKarbar <>" & set_data.code_karbar & " and code =" & Val(t1.Text) & " and salmali='" & set_data.id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", ClsFunction.DataType.DataTable)
            If Dtbl1.Rows.Count > 0 Then
                Dim res As MsgBoxResult = Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(Dtbl1.Rows(0)("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)
                Exit Sub
            End If
            ' Records this user against the form name, code and company keys in FrmFlag, using the
            ' same FunQry_sys route as the check above.
            objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & set_data.code_karbar & "','" & Me.Name.Trim & "','" & Val(t1.Text) & "','" & set_data.id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", ClsFunction.DataType.DataTable)

            ' Only lines tagged with noe_atf are removed, so other lines sharing voucher t3
            ' survive. Single quotes in the tag are doubled to keep the SQL literal intact.
            objDbfunctions.FunQry(" delete from sanad2 where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and  noe_atf='" & Replace(noe_atf, "'", "''") & "'", ClsFunction.DataType.DataTable)
            ' The sanad1 header for t3 is deleted only when no sanad2 line is left for that
            ' voucher. If other lines remain, the header stays.
            objDbfunctions.FunQry(" delete from sanad1  where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and code_s not in (select code_s from sanad2  where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)
            ' zamayem rows follow the same rule, but they are matched on code_s and salmali alone,
            ' without the company keys.
            objDbfunctions.FunQry("delete  from zamayem where code_s =" & Val(t3.Text) & " and salmali=" & Val(set_data.id_salmali) & " and code_s not in (select code_s from sanad2  where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)
            ' sanad2markazhazine rows of voucher t3 are removed when their r no longer appears
            ' among the remaining sanad2 lines of that voucher.
            objDbfunctions.FunQry("delete  from      sanad2markazhazine where code_s =" & Val(t3.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali=" & Val(set_data.id_salmali) & " and r not in (select r from sanad2  where salmali='" & set_data.id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", ClsFunction.DataType.DataTable)


            ' A number above 0 in t11 points to a cheque row in moror_dasta_chek. That row is
            ' matched on code_g, code_k, code_m, code_t, code_t2 and the cheque number. It is
            ' blanked: amount and all _dar codes become 0, date and name become empty, and vazeat
            ' becomes "0".
            If Val(t11.Text) > 0 Then
                Dim cmd As New SqlClient.SqlCommand
                cmd.Connection = ClsFunction.setcon

                cmd.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat ,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "' and sh_chek='" & Val(t11.Text) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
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
            ' t3 is cleared so the form no longer shows the removed voucher. The header row then
            ' gets flag='1' and sh_sanad='0'.
            t3.Clear()

            objDbfunctions.FunQry("update  p_As_Pardakht_HogogMazya_sarbarg set flag='1',sh_sanad='0' where    code='" & Val(t1.Text) & "' and  salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", ClsFunction.DataType.DataTable)
            ' edit_mod is set to True before set_sabt runs, so set_sabt is called with the form in
            ' edit mode.
            edit_mod = True
            set_sabt()
        End If
    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click

        edit()

    End Sub

    ''' <summary>
    ''' Strips the slashes, reads the digits with Val and applies the pattern. For example, 14020115
    ''' becomes 1402/01/15. Because slashes are stripped first, already formatted text produces the
    ''' same string again. Deleting all digits makes Val return 0, which the pattern renders as
    ''' "//". That case, like blank text, clears the box. The caret is moved to the end because
    ''' assigning Text resets it.
    ''' </summary>
    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        If Trim(t2.Text) = "//" = False And Trim(t2.Text) = "" = False Then
            t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
            t2.SelectionStart = Len(t2.Text)
        Else
            t2.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same slash-stripping and yyyy/mm/dd formatting as t2, applied to t12.
    ''' </summary>
    Private Sub t12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t12.TextChanged
        If Trim(t12.Text) = "//" = False And Trim(t12.Text) = "" = False Then
            t12.Text = Format(Val(Replace(t12.Text, "/", "")), "####/##/##")
            t12.SelectionStart = Len(t12.Text)
        Else
            t12.Clear()
        End If
    End Sub

    ''' <summary>
    ''' The Form_Tarife_Daste_Chek form opens only when the first samat row for this company holds
    ''' True in the column at index 11. If there is no row, or the value is False, nothing happens.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim DtblSamat As New DataTable
        DtblSamat = objDbfunctions.FunQry(" select * from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", ClsFunction.DataType.DataTable)
        If DtblSamat.Rows.Count > 0 Then
            If DtblSamat.Rows(0)(11) = True Then
                set_data.set_data_mali_shardari()
                calriro.Form_show.Form_Tarife_Daste_Chek_show()
            End If
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonX1.Click
        ' A year below 1300 in t6 stops here with a message and puts focus back on t6. An empty
        ' box also stops here, because Val reads it as 0.
        If Val(t6.Text) < 1300 Then

            Dim res As MsgBoxResult = Pmsgbox.ShowMessage(1, "لطفا سال را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign, MsgBoxStyle.OkOnly)

            t6.Focus()

            Exit Sub
        End If
        ' With no code in t1, a header row is created first, so the detail form always opens
        ' against a stored header. max_code supplies the code. Months are stored as SelectedIndex
        ' + 1, so the first item is month 1, while noe_mande keeps c3's zero-based index.
        If Trim(t1.Text) = "" Then
            Dim cod As Integer = Me.max_code()
            Dim cmd As New SqlClient.SqlCommand
            cmd.CommandType = CommandType.Text
            cmd.Connection = ClsFunction.setcon

            cmd.CommandText = "insert into p_As_Pardakht_HogogMazya_sarbarg (salAs,mahAs,salmali,code,sal,mah,noe_mande    ,  code_a, code_sh, code_b, code_da, code_dy)values (@salAs,@mahAs,@salmali,@code,@sal,@mah,@noe_mande ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"
            cmd.Parameters.AddWithValue("@salAs", Val(TextboxX_fensaroAll1.Text))
            cmd.Parameters.AddWithValue("@mahAs", Combobox_fensaro1.SelectedIndex + 1)
            cmd.Parameters.AddWithValue("@salmali", set_data.id_salmali)
            cmd.Parameters.AddWithValue("@code", cod)
            cmd.Parameters.AddWithValue("@sal", Val(t6.Text))
            cmd.Parameters.AddWithValue("@mah", c1.SelectedIndex + 1)
            cmd.Parameters.AddWithValue("@noe_mande", c3.SelectedIndex)
            cmd.Parameters.AddWithValue("@code_a", set_data.code_a)
            cmd.Parameters.AddWithValue("@code_sh", set_data.code_sh)
            cmd.Parameters.AddWithValue("@code_b", set_data.code_b)
            cmd.Parameters.AddWithValue("@code_da", set_data.code_da)
            cmd.Parameters.AddWithValue("@code_dy", set_data.code_dy)

            cmd.ExecuteNonQuery()
            ' Writing the new code back to t1 lets the following flag update, and any later edit,
            ' find this row.
            t1.Text = cod
            objDbfunctions.FunQry(" update  p_As_Pardakht_HogogMazya_sarbarg set flag='1' where salmali='" & set_data.id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code='" & Val(t1.Text) & "'  ", ClsFunction.DataType.DataTable)
            edit_mod = True
            set_sabt()

        End If
        ' The detail form is shown modally and disposed when it closes. Only after that is
        ' dg2_show called on M_Frm_As_Pardakht_Hogog_Per1. This step runs whether the header was
        ' just created or already existed.
        M_Frm_As_Pardakht_Hogog_mazaya.ShowDialog()
        M_Frm_As_Pardakht_Hogog_mazaya.Dispose()
        M_Frm_As_Pardakht_Hogog_Per1.dg2_show()
    End Sub
End Class
