' Handles editing and creating salary-payment header rows for the current fiscal year (id_salmali)
' and the set_data scope (code_a, code_sh, code_b, code_da, code_dy). edit first refuses when
' another user holds the record in FrmFlagShow or when the voucher is marked registered. It then
' removes this record's voucher lines, resets any linked cheque row and flags the header.
' ButtonX1_Click checks that payroll voucher lines exist for the chosen month, creates the header
' row when t1 is empty, and opens the benefits dialog. Both paths share noe_atf, edit_mod and
' set_sabt.
Imports Fensaro

Partial Public Class M_Frm_As_Pardakht_Hogog1A
    Inherits System.Windows.Forms.Form


    Private Sub edit()
        ' Exits at once while the toolbar button is disabled, so a call from code follows the same
        ' rule as a click.
        If ToolStripButton11.Enabled = False Then : Exit Sub : End If

        If Trim(t1.Text) = "" Then Pmsgbox.ShowMessage(1, "لطفا کد را وارد نمایید", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) : Exit Sub

        Dim ds As New DataTable

        ' Looks in FrmFlagShow for this form name and code, limited to the same fiscal year and
        ' scope and to a different user (CodeKarbar <> code_karbar); any row means someone else
        ' has the record open.
        ds = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(t1.Text) & " and salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

        If ds.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(ds.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' Builds the tag "sph_" + year + "_" + set_mah(month index + 1) + "_" + code; for example
        ' t6 "1400", c1 index 2 and t1 "15" give "sph_1400_" & set_mah(3) & "_15". The sanad2
        ' delete below matches on this exact tag.
        noe_atf = Trim("sph_" & Trim(t6.Text) & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
        ' A voucher Val(t3.Text) whose sanad1 row has sabt_m='1' stops the edit before anything is
        ' deleted.
        Dim ds2 As DataTable = objDbfunctions.FunQry("select code_s from sanad1 where salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and sabt_m='1'", DataType.DataTable)
        If ds2.Rows.Count > 0 Then Pmsgbox.ShowMessage(1, "سند فوق ثبت شده است", "خطا ", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) : Exit Sub

        If Pmsgbox.ShowMessage(1, "آیا می خواهید اطلاعات فوق اصلاح شود؟", "پیغام", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign) = Windows.Forms.DialogResult.No Then : Exit Sub : End If

        ' The lock check runs again after the Yes/No prompt, because another user may have opened
        ' the record while the dialog waited.
        ds = objDbfunctions.FunQry_sys(" select * from FrmFlagShow where FrmName='" & Me.Name.Trim & "'  and   CodeKarbar <>" & code_karbar & " and code =" & Val(t1.Text) & " and salmali='" & id_salmali & "' and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  ", DataType.DataTable)

        If ds.Rows.Count > 0 Then
            Pmsgbox.ShowMessage(1, "اطلاعات فوق توسط کاربر " & Trim(ds.Rows(0).Item("NameKarbar").ToString) & " باز شده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            Exit Sub
        End If

        ' Writes a FrmFlag row for this user, form, code and scope before the deletes start.
        objDbfunctions.FunQry_sys(" insert into FrmFlag (  CodeKarbar, FrmName, code, salmali, code_a, code_sh, code_b, code_da, code_dy)values('" & code_karbar & "','" & Me.Name.Trim & "','" & Val(t1.Text) & "','" & id_salmali & "','" & set_data.code_a & "','" & set_data.code_sh & "','" & set_data.code_b & "','" & set_data.code_da & "','" & set_data.code_dy & "')", DataType.DataTable)


        ' Only sanad2 lines of voucher t3 carrying this record's noe_atf tag are removed; lines of
        ' the same voucher with other tags stay.
        objDbfunctions.FunQry(" delete from sanad2 where salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and  noe_atf='" & Replace(noe_atf, "'", "''") & "'", DataType.DataTable)
        ' The sanad1 header is deleted only when the subquery finds no remaining sanad2 lines for
        ' the voucher, so this must run after the sanad2 delete; a voucher still holding other
        ' tagged lines keeps its header.
        objDbfunctions.FunQry(" delete from sanad1  where salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' and code_s not in (select code_s from sanad2  where salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", DataType.DataTable)


        ' zamayem rows of the voucher follow the same rule and are removed only once no sanad2
        ' line of it is left.
        objDbfunctions.FunQry("delete  from zamayem where code_s =" & Val(t3.Text) & " and salmali=" & Val(id_salmali) & " and code_s not in (select code_s from sanad2  where salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", DataType.DataTable)
        ' Removes the voucher's sanad2markazhazine rows whose r no longer matches any remaining
        ' sanad2 line, clearing rows tied to the lines deleted above.
        objDbfunctions.FunQry("delete  from      sanad2markazhazine where code_s =" & Val(t3.Text) & "   and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'   and salmali=" & Val(id_salmali) & " and r not in (select r from sanad2  where salmali='" & id_salmali & "'  and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code_s='" & Val(t3.Text) & "' )", DataType.DataTable)
        ' With a positive number in t11, the moror_dasta_chek row with that sh_chek and the
        ' account codes code_g to code_t2 is reset: mablag and all the _dar codes become 0,
        ' date_ch and name_dar become empty, and vazeat becomes "0".
        If Val(t11.Text) > 0 Then

            Dim cm As New SqlClient.SqlCommand

            With cm
                cm.Connection = setcon()
                cm.CommandText = " update moror_dasta_chek set mablag=@mablag,date_ch=@date_ch,code_dar=@code_dar,name_dar=@name_dar,code_g_dar=@code_g_dar,code_k_dar=@code_k_dar,code_m_dar=@code_m_dar,code_t_dar=@code_t_dar,vazeat=@vazeat ,code_t2_dar=@code_t2_dar,code_goroh_d=@code_goroh_d,code_zirgoroh_d=@code_zirgoroh_d  where code_gb ='" & code_g & "'  and  code_kb ='" & code_k & "'and code_mb ='" & code_m & "' and  code_tb ='" & code_t & "' and  code_t2b ='" & code_t2 & "' and sh_chek='" & Val(t11.Text) & "'       and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' "
                cm.CommandType = CommandType.Text
                cm.Parameters.AddWithValue("@mablag", 0)
                cm.Parameters.AddWithValue("@date_ch", "")
                cm.Parameters.AddWithValue("@code_dar", 0)
                cm.Parameters.AddWithValue("@name_dar", "")
                cm.Parameters.AddWithValue("@code_g_dar", 0)
                cm.Parameters.AddWithValue("@code_k_dar", 0)
                cm.Parameters.AddWithValue("@code_m_dar", 0)
                cm.Parameters.AddWithValue("@code_t_dar", 0)
                cm.Parameters.AddWithValue("@vazeat", "0")
                cm.Parameters.AddWithValue("@code_t2_dar", 0)
                cm.Parameters.AddWithValue("@code_goroh_d", 0)
                cm.Parameters.AddWithValue("@code_zirgoroh_d", 0)
                cm.ExecuteNonQuery()

            End With

        End If
        ' t3 is emptied because the voucher lines it pointed to are gone; the header row then gets
        ' flag '1' and sh_sanad '0'.
        t3.Clear()
        objDbfunctions.FunQry("update  p_As_Pardakht_Hogog_sarbarg set flag='1',sh_sanad='0' where    code='" & Val(t1.Text) & "' and  salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' ", DataType.DataTable)
        ' edit_mod is set before set_sabt runs, the same order ButtonX1_Click uses after inserting
        ' a new header.
        edit_mod = True
        set_sabt()

    End Sub

    Private Sub ToolStripButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton11.Click
        edit()
    End Sub

    ''' <summary>
    ''' Strips the slashes, takes the numeric value and formats it as ####/##/##, so typing 14000101
    ''' shows 1400/01/01. Setting Text fires this handler again, but the second pass yields the same
    ''' string. The caret is moved to the end because assigning Text resets it.
    ''' </summary>
    Private Sub t2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles t2.TextChanged
        If Trim(t2.Text) <> "//" And Trim(t2.Text) <> "" Then
            t2.Text = Format(Val(Replace(t2.Text, "/", "")), "####/##/##")
            t2.SelectionStart = Len(t2.Text)
        Else
            ' Blank text, or "//" (the format result for a value of zero), empties the box;
            ' clearing an already empty box changes nothing, so the handler does not loop.
            t2.Clear()
        End If
    End Sub

    ''' <summary>
    ''' Same formatting and clearing rule as t2_TextChanged, applied to t12.
    ''' </summary>
    Private Sub t12_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles t12.TextChanged
        If Trim(t12.Text) <> "//" And Trim(t12.Text) <> "" Then
            t12.Text = Format(Val(Replace(t12.Text, "/", "")), "####/##/##")
            t12.SelectionStart = Len(t12.Text)
        Else
            t12.Clear()
        End If
    End Sub


    Private Sub ToolStripButton1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        Dim ds As New DataTable
        ds = objDbfunctions.FunQry(" select * from samat where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'", DataType.DataTable)
        If ds.Rows.Count > 0 Then
            ' Only when the column at index 11 of the first samat row for this scope is True does
            ' it load the set_data values and open the cheque tariff form; with no row or a False
            ' value, nothing happens.
            If ds.Rows(0).Item(11) = True Then
                set_data.set_data_mali_shardari()
                calriro.Form_show.Form_Tarife_Daste_Chek_show()

            End If
        End If
    End Sub

    Private Sub ButtonX1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonX1.Click

        Dim nf As String
        Dim ds_n As New DataTable
        Dim er_n As Boolean = True
        ' Builds the month prefix "shr_" + year + "_" + set_mah(month index + 1) + "_", used with
        ' LIKE to find any payroll voucher line for that year and month.
        nf = Trim("shr_" & Trim(t6.Text) & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_")

        ds_n = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like '" & Replace(nf, "'", "''") & "%' ", DataType.DataTable)
        If ds_n.Rows.Count < 1 Then er_n = False

        ' When no "shr_" line is found, the "shrEidi_" prefix is tried next and then "shrMat_";
        ' the first that returns rows sets er_n to True and stops further searches.
        If er_n = False Then
            ds_n = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like 'shrEidi_" & Replace(Trim(t6.Text), "'", "''") & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_%' ", DataType.DataTable)
            If ds_n.Rows.Count > 0 Then er_n = True

        End If

        If er_n = False Then
            ds_n = objDbfunctions.FunQry("select code_s from sanad2 where code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "' and noe_atf like 'shrMat_" & Replace(Trim(t6.Text), "'", "''") & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_%' ", DataType.DataTable)
            If ds_n.Rows.Count > 0 Then er_n = True

        End If

        ' Without a voucher line under any of the three prefixes, the method stops before creating
        ' or opening anything.
        If er_n = False Then
            Pmsgbox.ShowMessage(1, "برای ماه فوق سند ثبت نشده است", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            er_n = False : Exit Sub
        End If

        ' Year values below 1300, including an empty or non-numeric t6 (Val gives 0), are rejected
        ' after the voucher check.
        If Val(t6.Text) < 1300 Then
            Pmsgbox.ShowMessage(1, "لطفا سال را انتخاب نمائید", "خطا", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1, MessageBoxOptions.RightAlign)
            t6.Focus()
            Exit Sub
        End If

        ' An empty t1 means no header row exists yet, so one is inserted under the code returned
        ' by max_code().
        If Trim(t1.Text) = "" Then
            Dim max_c As Integer = max_code()
            Dim cm As New SqlClient.SqlCommand

            With cm
                .CommandType = CommandType.Text
                .Connection = setcon()
                .CommandText = "insert into p_As_Pardakht_Hogog_sarbarg (salAs,mahAs,salmali,code,sal,mah,noe_mande    ,  code_a, code_sh, code_b, code_da, code_dy)values (@salAs,@mahAs,@salmali,@code,@sal,@mah,@noe_mande ,  @code_a, @code_sh, @code_b, @code_da, @code_dy)"

                .Parameters.AddWithValue("@salAs", Val(TextboxX_chekadAll1.Text))
                ' mahAs and mah store the combo index plus one (months counted from 1), while
                ' noe_mande below stores the zero-based index of c3 as it stands.
                .Parameters.AddWithValue("@mahAs", Combobox_fensaro1.SelectedIndex + 1)

                .Parameters.AddWithValue("@salmali", id_salmali)
                .Parameters.AddWithValue("@code", max_c)
                .Parameters.AddWithValue("@sal", Val(t6.Text))
                .Parameters.AddWithValue("@mah", c1.SelectedIndex + 1)
                .Parameters.AddWithValue("@noe_mande", c3.SelectedIndex)
                .Parameters.AddWithValue("@code_a", set_data.code_a)
                .Parameters.AddWithValue("@code_sh", set_data.code_sh)
                .Parameters.AddWithValue("@code_b", set_data.code_b)
                .Parameters.AddWithValue("@code_da", set_data.code_da)
                .Parameters.AddWithValue("@code_dy", set_data.code_dy)


                .ExecuteNonQuery()
            End With

            ' t1 receives the new code so the flag update, the noe_atf tag and later calls of edit
            ' all use it.
            t1.Text = max_c
            objDbfunctions.FunQry(" update  p_As_Pardakht_Hogog_sarbarg set flag='1' where salmali='" & id_salmali & "'      and code_a='" & set_data.code_a & "'  and code_sh='" & set_data.code_sh & "' and code_b='" & set_data.code_b & "' and code_da='" & set_data.code_da & "' and code_dy='" & set_data.code_dy & "'  and code='" & Val(t1.Text) & "'  ", DataType.DataTable)
            edit_mod = True
            set_sabt()

        End If
        ' noe_atf is rebuilt from the current t1 after any insert above, giving the dialog opened
        ' next the tag of this record whether it is new or existing.
        noe_atf = Trim("sph_" & Trim(t6.Text) & "_" & set_mah(c1.SelectedIndex + 1).ToString & "_" & Trim(t1.Text))
        ' ShowDialog blocks until the dialog closes; the default instance is then disposed, and
        ' only afterwards is dg2_show called on M_Frm_As_Pardakht_Hogog_Per1A.
        M_Frm_As_Pardakht_Hogog_mazayaA.ShowDialog()
        M_Frm_As_Pardakht_Hogog_mazayaA.Dispose()

        M_Frm_As_Pardakht_Hogog_Per1A.dg2_show()
    End Sub

End Class
